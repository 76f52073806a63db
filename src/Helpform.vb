''' <summary>
''' Help window: a read-only text on how the main window is used.
''' </summary>
Public Class Helpform
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The only control in the window; it is docked to fill it, so the help text always takes the
    ''' whole client area.
    ''' </summary>
    Friend WithEvents TextBox_help As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Builds the window in code: the text box is created first, then its properties are set and it
    ''' is added while layout is suspended.
    ''' </summary>
    Public Sub New()
        Me.TextBox_help = New System.Windows.Forms.TextBox()
        ' Paired with the ResumeLayout at the end, so the property changes below do not each
        ' trigger a layout pass.
        Me.SuspendLayout()
        ' With Fill docking, the text area follows the window size, starting from the 520 by 420
        ' client size set below.
        Me.TextBox_help.Dock = System.Windows.Forms.DockStyle.Fill
        ' Multiline is needed for the line breaks between paragraphs to show and for the vertical
        ' scroll bar to have any effect. ReadOnly stops editing, but the text can still be
        ' selected and copied.
        Me.TextBox_help.Multiline = True
        Me.TextBox_help.ReadOnly = True
        Me.TextBox_help.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        ' Each string is one paragraph, and joining with two line breaks leaves a blank line
        ' between the seven of them. Long lines are wrapped by the text box itself.
        Me.TextBox_help.Text = String.Join(vbCrLf & vbCrLf, New String() {
            "Source list: choose a source folder with the browse button, by typing its path and pressing Enter, from the history drop-down, from the directory tree or by dropping files or a folder on the window. The filter box (for example *.jpg) limits the listed files. Folder mode lists the subfolders instead of the files.",
            "Rename options: the tabs under the lists set how the new names are made: replace the entire name, change the case, remove numbers, letters, spaces or symbols, split the name and rejoin pieces, trim from the left or right, find and replace text or extensions, add text at the beginning or end, add consecutive numbers or letters, change the text inside the files, and set attributes and dates.",
            "Preview: the destination list shows the new name of each source file, row for row. Names that already exist, repeat, are empty or use characters not allowed in a file name are coloured and Start stays disabled; the status bar says why.",
            "Start: renames the files in place when source and destination are the same folder, otherwise copies or moves them there (the Copy to / Move to button). Existing files are never overwritten. Every change is written to the program log.",
            "Quick rename: the bar under the lists renames all or the selected source files at once with a new name, a case change and consecutive numbers or letters; the sample label shows the result. A file name can also be changed by editing it in the source list.",
            "Undo: the undo button takes back the newest rename, move or copy; the undo menu lists the recorded changes to choose from.",
            "Monitor: the Directory Monitor renames the files that arrive in the source folder at a set interval with the current settings, until it is stopped."})
        Me.ClientSize = New System.Drawing.Size(520, 420)
        Me.Controls.Add(Me.TextBox_help)
        Me.Text = "Help"
        ' False resumes without forcing an immediate layout, so the pending layout runs when the
        ' form is shown.
        Me.ResumeLayout(False)
    End Sub

End Class
