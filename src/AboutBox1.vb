''' <summary>
''' About dialog: the application's title, version, copyright and description from
''' My.Application.Info, and an OK button that closes it.
''' </summary>
Public Class AboutBox1
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelProductName As System.Windows.Forms.Label
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents LabelCopyright As System.Windows.Forms.Label
    Friend WithEvents TextBoxDescription As System.Windows.Forms.TextBox
    Friend WithEvents OKButton As System.Windows.Forms.Button

    Public Sub New()
        Me.LabelProductName = New System.Windows.Forms.Label()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.LabelCopyright = New System.Windows.Forms.Label()
        Me.TextBoxDescription = New System.Windows.Forms.TextBox()
        Me.OKButton = New System.Windows.Forms.Button()
        ' Layout is held off while the controls are sized and placed. ResumeLayout(False) at the
        ' end lifts the hold without forcing an immediate layout pass.
        Me.SuspendLayout()
        Me.LabelProductName.Location = New System.Drawing.Point(12, 12)
        Me.LabelProductName.Size = New System.Drawing.Size(360, 20)
        Me.LabelVersion.Location = New System.Drawing.Point(12, 36)
        Me.LabelVersion.Size = New System.Drawing.Size(360, 20)
        Me.LabelCopyright.Location = New System.Drawing.Point(12, 60)
        Me.LabelCopyright.Size = New System.Drawing.Size(360, 20)
        Me.TextBoxDescription.Location = New System.Drawing.Point(12, 84)
        Me.TextBoxDescription.Multiline = True
        Me.TextBoxDescription.ReadOnly = True
        Me.TextBoxDescription.Size = New System.Drawing.Size(360, 80)
        ' When the form is shown with ShowDialog, a click on this button sets the form's
        ' DialogResult to Cancel, which ends the modal loop and closes the dialog.
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OKButton.Location = New System.Drawing.Point(297, 172)
        Me.OKButton.Size = New System.Drawing.Size(75, 23)
        Me.OKButton.Text = "&OK"
        ' The one button serves as both accept and cancel button, so Enter and Escape both close
        ' the dialog.
        Me.AcceptButton = Me.OKButton
        Me.CancelButton = Me.OKButton
        Me.ClientSize = New System.Drawing.Size(384, 207)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelProductName, Me.LabelVersion, Me.LabelCopyright, Me.TextBoxDescription, Me.OKButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        ' CenterParent centres the dialog over its owner when one is given.
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        Me.LabelProductName.Text = My.Application.Info.Title
        Me.LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' Close also ends the dialog when it was shown modelessly with Show, where DialogResult
        ' alone has no effect.
        Me.Close()
    End Sub

End Class
