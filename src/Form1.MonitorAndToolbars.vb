' Runs the main form's side of the directory monitor and its quick-rename toolbar, and flattens
' the rename options into a settings list. Timer1 drives each monitor cycle: it refreshes the
' source list and then either runs a rename and resets the countdown on Form2, or tears the
' monitor down when renaming is no longer enabled. Timer2 counts that interval down through the
' Tag of Form2's interval spinner and shows the remaining time in Form2's title. The toolbar
' handlers keep paired options mutually exclusive and rebuild the sample label through
' createquickrenamelabel after every change. buildrenamesettingslist reads the current controls
' into "KEY>value" strings and returns them as an array.
Imports System
Imports System.ServiceProcess
Imports System.Threading
Imports System.Security.Permissions
Imports System.IO
Imports Microsoft.VisualBasic.FileIO


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the app to its idle state: the title goes back to the name and version from
    ''' settings, the Tags on both consecutive-number spinners are cleared, and Form2's button reads
    ''' "Start Monitor" again. Both timers are halted before testrenamer runs.
    ''' </summary>
    Public Sub stopmonitor()
        Me.Text = My.Settings.Item("Name") & " " & My.Settings.Item("Version")
        Me.NumericUpDown_beginconsecwithnum1.Tag = Nothing
        Me.NumericUpDown_beginconsecwithnum2.Tag = Nothing
        Form2.buttonmonitorcontrol.Text = "Start Monitor"

        ' Stopping both timers ends the rename cycle and the Form2 title countdown together, so
        ' neither fires again after the monitor is stopped.
        Timer1.Stop()
        Timer1.Enabled = False
        Timer2.Stop()
        Timer2.Enabled = False
        testrenamer()

    End Sub

    ''' <summary>
    ''' Each cycle refreshes the source list first, so a rename works on the files present at this
    ''' tick. The Enabled state of StartRenameToolStripMenuItem decides whether the monitor keeps
    ''' going.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Populate_listbox1()
        If Me.StartRenameToolStripMenuItem.Enabled Then
            Start_Rename_Process()
            ' Form2's title shows the full interval as text from secondstominstring. Writing the
            ' interval into the Tag restarts Timer2's countdown. For example, with 60 seconds the
            ' Tag becomes 60 and reads 55 after five Timer2 ticks.
            Form2.Text = "< " & Form2.secondstominstring(Convert.ToInt32(Form2.NumericUpDownmonitorsourcedirtick.Value), False) & " > Monitoring ''" & Me.ComboBox_Source_Dir.Text & "''"
            Form2.NumericUpDownmonitorsourcedirtick.Tag = Form2.NumericUpDownmonitorsourcedirtick.Value
            Form2.UpdateMonitorFoldersStatus()
        Else
            ' When renaming is not enabled, the monitor is stopped before Form2 closes. The main
            ' form is then re-enabled and shown so the user can work in it again.
            stopmonitor()
            Form2.Close()
            Me.Enabled = True
            Me.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The button and the menu item share this handler. Focus after Show brings Form2 forward even
    ''' when it is already open.
    ''' </summary>
    Private Sub Button_opendirectorymonitor_Click(sender As Object, e As System.EventArgs) Handles Button_opendirectorymonitor.Click, DirectoryMonitorToolStripMenuItem.Click
        Form2.Show()
        Form2.Focus()
    End Sub

    Private Sub button_toggletabcontrol_Click(sender As Object, e As System.EventArgs) Handles button_toggletabcontrol.Click
        ' The saved PANEL1ON setting, not the panel's current look, decides whether this click
        ' hides or shows the panel.
        If My.Settings.PANEL1ON Then
            Call hidepanel1()
        Else
            Call showpanel1()
        End If
    End Sub

    Private Sub button_quickreplacefilename_CheckedChanged(sender As Object, e As System.EventArgs) Handles button_quickreplacefilename.CheckedChanged
        ' While whole-name replacement is on, the before and after placement choices are greyed
        ' out. They come back when it is turned off.
        If button_quickreplacefilename.Checked Then
            'Called from button_quickreplacefilename_Click
            AfterExistingFilenameToolStripMenuItem.Enabled = False
            BeforeFilenameToolStripMenuItem.Enabled = False
        Else
            AfterExistingFilenameToolStripMenuItem.Enabled = True
            BeforeFilenameToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub button_quickreplacefilename_Click(sender As Object, e As System.EventArgs) Handles button_quickreplacefilename.Click
        If button_quickreplacefilename.Checked Then
            'Deactivate butons
            button_quickreplacefilename.Checked = False
        Else
            'Activate buttons
            button_quickreplacefilename.Checked = True
            ' Turning replacement on clears both case buttons.
            Me.Buttonquickrenamelcase.Checked = False
            Me.Buttonquickrenameucase.Checked = False
            ' DisplayStyle acts as the on/off flag for the two consecutive split buttons:
            ' ImageAndText means selected. If neither is selected, numbers is switched on, so
            ' replacement always starts with a numbering style.
            If Me.SplitButton_consnumbers1.DisplayStyle = ToolStripItemDisplayStyle.Text And SplitButton_consletters1.DisplayStyle = ToolStripItemDisplayStyle.Text Then
                Me.SplitButton_consnumbers1.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            End If
        End If
        Me.Label_quickrenamesample.Text = createquickrenamelabel()
    End Sub


    Private Sub SplitButton_consnumbers1_Click(sender As Object, e As System.EventArgs) Handles SplitButton_consnumbers1.Click
        ' A click on the selected numbers button deselects it. Otherwise letters is deselected
        ' first and numbers selected, so at most one of the pair is ever on.
        If Me.SplitButton_consnumbers1.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText Then
            Me.SplitButton_consnumbers1.DisplayStyle = ToolStripItemDisplayStyle.Text
        Else
            Me.SplitButton_consletters1.DisplayStyle = ToolStripItemDisplayStyle.Text
            Me.SplitButton_consnumbers1.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        End If

        Me.Label_quickrenamesample.Text = createquickrenamelabel()
    End Sub

    Private Sub SplitButton_consletters1_ButtonClick(sender As Object, e As System.EventArgs) Handles SplitButton_consletters1.ButtonClick
        ' This mirrors the numbers handler with the roles swapped. Unlike that handler, it also
        ' sets autopopulatelistbox2.
        If Me.SplitButton_consletters1.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText Then
            Me.SplitButton_consletters1.DisplayStyle = ToolStripItemDisplayStyle.Text
        Else
            Me.SplitButton_consnumbers1.DisplayStyle = ToolStripItemDisplayStyle.Text
            Me.SplitButton_consletters1.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        End If
        autopopulatelistbox2 = True
        Me.Label_quickrenamesample.Text = createquickrenamelabel()
    End Sub

    Private Sub UcaseToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles UcaseToolStripMenuItem.Click
        ' Ucase and Lcase behave as a radio pair: checking one unchecks the other. The sample
        ' label is rebuilt either way.
        If Not UcaseToolStripMenuItem.Checked Then
            Me.LcaseToolStripMenuItem.Checked = False
            Me.UcaseToolStripMenuItem.Checked = True
        End If


        Me.Label_quickrenamesample.Text = createquickrenamelabel()
    End Sub

    Private Sub LcaseToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles LcaseToolStripMenuItem.Click
        If Not LcaseToolStripMenuItem.Checked Then
            Me.UcaseToolStripMenuItem.Checked = False
            Me.LcaseToolStripMenuItem.Checked = True
        End If

        Me.Label_quickrenamesample.Text = createquickrenamelabel()
    End Sub

    Private Sub QuickRenameToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles QuickRenameToolStripMenuItem.Click
        ' False is passed to QuickRename on every call from this menu item.
        Call QuickRename(False)
    End Sub
    Private Sub Timer2_Tick(sender As Object, e As System.EventArgs) Handles Timer2.Tick
        ' Each Timer2 tick takes one off the countdown held in the spinner's Tag. Timer1_Tick
        ' reset that value to the full interval, and Form2's title is redrawn from it.
        Form2.NumericUpDownmonitorsourcedirtick.Tag = Form2.NumericUpDownmonitorsourcedirtick.Tag - 1
        Form2.Text = "< " & Form2.secondstominstring(Form2.NumericUpDownmonitorsourcedirtick.Tag, False) & " > Monitoring ''" & Me.ComboBox_Source_Dir.Text & "''"
    End Sub
    Private Sub ExpertModeToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ExpertModeToolStripMenuItem.Click
        ' The setting and the menu check mark are flipped together so they never disagree. The
        ' setting is changed in memory only; nothing here saves it.
        If Me.ExpertModeToolStripMenuItem.Checked Then
            My.Settings.IMANEXPERT = False
            Me.ExpertModeToolStripMenuItem.Checked = False
        Else
            My.Settings.IMANEXPERT = True
            Me.ExpertModeToolStripMenuItem.Checked = True
        End If

    End Sub

    Private Sub RenameOptionsMenuToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles RenameOptionsMenuToolStripMenuItem.Click
        ' The menu item's check state, not PANEL1ON, decides the direction of the toggle here.
        If RenameOptionsMenuToolStripMenuItem.Checked Then
            Call hidepanel1()
        Else
            Call showpanel1()
        End If
    End Sub


    Private Sub textboxquickrename_TextChanged(sender As Object, e As System.EventArgs) Handles textboxquickrename.TextChanged
        ' The sample label is rebuilt before validation, so the preview reflects the typed text
        ' even when it is rejected below.
        Label_quickrenamesample.Text = createquickrenamelabel()
        ' Rejects the characters Windows forbids in file names (" \ / : * ? | < >) and "=" as
        ' well.
        If Me.textboxquickrename.Text.Contains(ControlChars.Quote) Or Me.textboxquickrename.Text.Contains("\") Or Me.textboxquickrename.Text.Contains("/") Or Me.textboxquickrename.Text.Contains(":") Or Me.textboxquickrename.Text.Contains("*") Or Me.textboxquickrename.Text.Contains("?") Or Me.textboxquickrename.Text.Contains("|") Or Me.textboxquickrename.Text.Contains("=") Or Me.textboxquickrename.Text.Contains(">") Or Me.textboxquickrename.Text.Contains("<") Then
            ' A rejected name gets the error colour from settings and disables quick rename. A
            ' valid one restores the normal window colour and enables quick rename again.
            Me.textboxquickrename.BackColor = My.Settings.ERRORCOLOR
            disablequickrename()
        Else
            textboxquickrename.BackColor = Drawing.Color.FromKnownColor(KnownColor.Window)
            enablequickrename()
        End If
    End Sub

    Private Sub AfterExistingFilenameToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles AfterExistingFilenameToolStripMenuItem.Click
        ' Before and after placement form a radio pair. Checking one unchecks the other, and the
        ' sample is rebuilt afterwards.
        If Not Me.AfterExistingFilenameToolStripMenuItem.Checked Then
            Me.BeforeFilenameToolStripMenuItem.Checked = False
            Me.AfterExistingFilenameToolStripMenuItem.Checked = True
        End If
        Me.Label_quickrenamesample.Text = Me.createquickrenamelabel
    End Sub

    Private Sub BeforeFilenameToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles BeforeFilenameToolStripMenuItem.Click
        If Not Me.BeforeFilenameToolStripMenuItem.Checked Then
            Me.AfterExistingFilenameToolStripMenuItem.Checked = False
            Me.BeforeFilenameToolStripMenuItem.Checked = True
        End If
        Me.Label_quickrenamesample.Text = Me.createquickrenamelabel
    End Sub


    Private Sub button_sourcedirup_Click(sender As Object, e As System.EventArgs) Handles button_sourcedirup.Click
        ' Paths of four characters or fewer are left alone, so a drive root such as "C:\" (three
        ' characters) is never climbed above. For example, "C:\ab" becomes "C:\". The source list
        ' is then refreshed for the new folder.
        If Not ComboBox_Source_Dir.Text = String.Empty And Not Len(ComboBox_Source_Dir.Text) <= 4 Then
            Dim directory As DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(ComboBox_Source_Dir.Text)
            ComboBox_Source_Dir.Text = directory.Parent.FullName
            Populate_listbox1()
        End If
    End Sub

    Private Sub button_destinationdirup_Click(sender As Object, e As System.EventArgs) Handles button_destinationdirup.Click
        ' This keeps the same empty and length rules as the source button. It also skips the climb
        ' while the box holds the text stored in the copysourcedirtextstring setting, which is not
        ' a folder path to walk up from.
        If Not ComboBox_Destination_dir.Text = String.Empty And Not Len(ComboBox_Destination_dir.Text) <= 4 And Not ComboBox_Destination_dir.Text = My.Settings.copysourcedirtextstring Then
            Dim directory As DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(ComboBox_Destination_dir.Text)
            ComboBox_Destination_dir.Text = directory.Parent.FullName
            Populate_listbox2()
        End If
    End Sub

    ''' <summary>
    ''' Left click counts the padding up from 1 to 10 and wraps 10 back to 1. Right click counts
    ''' down and wraps 1 to 10. The text is converted to a number implicitly, so "3" becomes "4" on
    ''' a left click.
    ''' </summary>
    Private Sub textboxquickrenamepadding_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            If textboxquickrenamepadding.Text = 10 Then
                textboxquickrenamepadding.Text = 1
            Else
                textboxquickrenamepadding.Text = (textboxquickrenamepadding.Text + 1).ToString()
            End If
        ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
            If textboxquickrenamepadding.Text = 1 Then
                textboxquickrenamepadding.Text = 10
            Else
                textboxquickrenamepadding.Text = (textboxquickrenamepadding.Text - 1).ToString()
            End If
        End If
        Label_quickrenamesample.Text = createquickrenamelabel()
    End Sub

    Private Sub TextBox_replace_string_with_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_replace_string_with.TextChanged
        ' Every change to either replacement text box re-runs the invalid-character check.
        Call checkforinvalidchars()
    End Sub

    Private Sub TextBox_replace_string_with2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_replace_string_with2.TextChanged
        Call checkforinvalidchars()
    End Sub

    Private Sub TextBox_Beginning_String_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Beginning_String.KeyPress
        ' Enter rebuilds the rename preview without waiting for another trigger.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Populate_listbox2()
        End If
    End Sub

    Private Sub TextBox_Beginning_String_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox_Beginning_String.TextChanged
        Call checkforinvalidchars()
    End Sub

    Private Sub TextBox_End_String_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_End_String.KeyPress
        ' Enter in the end-string box rebuilds the preview, the same as in the beginning-string
        ' box.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Populate_listbox2()
        End If
    End Sub

    Private Sub TextBox_End_String_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox_End_String.TextChanged
        Call checkforinvalidchars()
    End Sub

    Private Sub SplitContainer1_SplitterMoved(sender As Object, e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        ' Every splitter move writes the new distance to settings so the layout can be restored
        ' later.
        My.Settings.SPLITTER1DISTANCE = Me.SplitContainer1.SplitterDistance
    End Sub

    Private Sub buttonsavelogtofile_Click(sender As Object, e As System.EventArgs) Handles buttonsavelogtofile.Click, SendToSeparateLogFileToolStripMenuItem.Click
        savelogtofile()
    End Sub
    Private Sub buttonclearlog_Click(sender As Object, e As System.EventArgs) Handles buttonclearlog.Click, ClearLogFileToolStripMenuItem.Click
        ' Clearing the log also resets the processed-file count label to zero.
        ListBox_log.Items.Clear()
        labelstatuslistboxlog.Text = "0 Files Processed"
    End Sub

    Private Sub buttonexploretreenode_Click(sender As Object, e As System.EventArgs) Handles buttonexploretreenode.Click
        ' The selected node's Tag carries its directory path. Explorer opens only when that path
        ' is non-empty and still exists on disk.
        If TreeView1.SelectedNode IsNot Nothing Then
            Dim directory As String = CStr(TreeView1.SelectedNode.Tag)
            If Not directory = String.Empty And My.Computer.FileSystem.DirectoryExists(directory) Then
                Open_Explorer(directory)
            End If
        End If
    End Sub

    Private Sub buttonlistview2testrenamer_Click(sender As Object, e As System.EventArgs) Handles buttonlistview2testrenamer.Click
        Populate_listbox2()
    End Sub

    Private Sub buttonrefreshsourcefiles_Click(sender As Object, e As System.EventArgs) Handles buttonrefreshsourcefiles.Click
        Populate_listbox1()
    End Sub

    Private Sub buttonclearlogfilename_Click(sender As Object, e As System.EventArgs) Handles buttonclearlogfilename.Click
        ' The log file name is cleared in both the setting and the text box. The browse button
        ' drops back to text-only display.
        My.Settings.LOGFILENAME = Nothing
        Textbox_logfilename.Text = Nothing
        Button_browselogfile.DisplayStyle = ToolStripItemDisplayStyle.Text
    End Sub

    ''' <summary>
    ''' Builds the flat settings list from the controls on this form and Form2. Each entry is a key,
    ''' "&gt;" and a value. Checkbox values are written as "True" or "False", spinner values as
    ''' their decimal text, and list boxes as one entry of items joined with "?".
    ''' </summary>
    Public Function buildrenamesettingslist()

        Dim renamesettingslist As New List(Of String)
        Dim replacecharstring As String = "REPLACECHARS>"
        Dim replaceextstring As String = "REPLACEEXTENSIONS>"

        ' The interval is held in seconds on Form2 and written in milliseconds, so 5 seconds gives
        ' "TIMER>5000".
        renamesettingslist.Add("TIMER>" & Form2.NumericUpDown_ServiceTick.Value * 1000)
        ' The log folder is the path with the file name cut off its end, so "C:\logs\run.txt"
        ' is checked as "C:\logs\". A log path is written only when that folder exists and service
        ' logging is ticked.
        If (Not Form2.TextBox_servicelogfile.Text = String.Empty) And FileIO.FileSystem.DirectoryExists(Mid(Form2.TextBox_servicelogfile.Text, 1, Len(Form2.TextBox_servicelogfile.Text) - Len(FileIO.FileSystem.GetName(Form2.TextBox_servicelogfile.Text)))) And Form2.CheckBox_logservicemontitor.Checked And Not Form2.TextBox_servicelogfile.Text = String.Empty Then
            renamesettingslist.Add("LOGFILE>" & Form2.TextBox_servicelogfile.Text)
        Else
            ' Without a usable log path, the LOGFILE key is still written, with a single space as
            ' its value, so the entry is always present.
            renamesettingslist.Add("LOGFILE> ")
        End If
        renamesettingslist.Add("SOURCEDIR>" & ComboBox_Source_Dir.Text)
        renamesettingslist.Add("WILDCARD>" & ComboBox_SourceDir_Wildcard.Text)
        renamesettingslist.Add("DESTDIR>" & ComboBox_Destination_dir.Text)
        ' Move or copy is chosen from the button caption. Any caption that starts with "move", in
        ' any case, gives MOVE; every other caption gives COPY.
        If UCase(buttoncopyormove.Text) Like "MOVE*" Then
            renamesettingslist.Add("MOVEORCOPY>MOVE")
        Else
            renamesettingslist.Add("MOVEORCOPY>COPY")
        End If
        renamesettingslist.Add("CheckBox_filenamelowercase>" & CheckBox_filenamelowercase.Checked.ToString)
        renamesettingslist.Add("CheckBox_filenameuppercase>" & CheckBox_filenameuppercase.Checked.ToString)
        renamesettingslist.Add("CheckBox_replaceentirefilename>" & CheckBox_replaceentirefilename.Checked.ToString)
        renamesettingslist.Add("CheckBox_removeallletters>" & CheckBox_removeallletters.Checked.ToString)
        renamesettingslist.Add("CheckBox_removeallnumbers>" & CheckBox_removeallnumbers.Checked.ToString)
        renamesettingslist.Add("CheckBox_removeallspaces>" & CheckBox_removeallspaces.Checked.ToString)
        renamesettingslist.Add("CheckBox_removeallsymbols>" & CheckBox_removeallsymbols.Checked.ToString)
        renamesettingslist.Add("CheckBox_conslettercase>" & CheckBox_conslettercase.Checked.ToString)
        renamesettingslist.Add("CheckBox_conslettercase2>" & CheckBox_conslettercase2.Checked.ToString)
        renamesettingslist.Add("CheckBox_addspace1>" & CheckBox_addspace1.Checked.ToString)
        renamesettingslist.Add("CheckBox_addspace2>" & CheckBox_addspace2.Checked.ToString)
        renamesettingslist.Add("Checkbox_filetrimleft>" & Checkbox_filetrimleft.Checked.ToString)
        renamesettingslist.Add("Checkbox_filetrimleft2>" & Checkbox_filetrimleft2.Checked.ToString)
        renamesettingslist.Add("Checkbox_filetrimright>" & Checkbox_filetrimright.Checked.ToString)
        renamesettingslist.Add("Checkbox_filetrimright2>" & Checkbox_filetrimright2.Checked.ToString)
        renamesettingslist.Add("NumericUpDown_trimleft>" & NumericUpDown_trimleft.Value.ToString)
        renamesettingslist.Add("NumericUpDown_trimright>" & NumericUpDown_trimright.Value.ToString)
        renamesettingslist.Add("CheckBox_custombeginningstring>" & CheckBox_custombeginningstring.Checked.ToString)
        renamesettingslist.Add("TextBox_Beginning_String>" & TextBox_Beginning_String.Text)
        renamesettingslist.Add("CheckBox_useconsnumsb4file>" & CheckBox_useconsnumsb4file.Checked.ToString)
        renamesettingslist.Add("CheckBox_useconslettersb4file>" & CheckBox_useconslettersb4file.Checked.ToString)
        renamesettingslist.Add("NumericUpDown_beginconsecwithnum1>" & NumericUpDown_beginconsecwithnum1.Value.ToString)
        renamesettingslist.Add("NumericUpDown_padbeginningnums>" & NumericUpDown_padbeginningnums.Value.ToString)
        ' This key carries the checked state of CheckBox_conslettercase, the same value written
        ' earlier under that checkbox's own name.
        renamesettingslist.Add("Label_conslettercase1>" & CheckBox_conslettercase.Checked.ToString)
        renamesettingslist.Add("CheckBox_customendstring>" & CheckBox_customendstring.Checked.ToString)
        renamesettingslist.Add("TextBox_End_String>" & TextBox_End_String.Text)
        renamesettingslist.Add("CheckBox_useconsnumsafterfile>" & CheckBox_useconsnumsafterfile.Checked.ToString)
        renamesettingslist.Add("CheckBox_useconslettersafterfile>" & CheckBox_useconslettersafterfile.Checked.ToString)
        renamesettingslist.Add("NumericUpDown_beginconsecwithnum2>" & NumericUpDown_beginconsecwithnum2.Value.ToString)
        renamesettingslist.Add("NumericUpDown_padendingnums>" & NumericUpDown_padendingnums.Value.ToString)
        ' This key likewise repeats CheckBox_conslettercase2's checked state.
        renamesettingslist.Add("Label_conslettercase2>" & CheckBox_conslettercase2.Checked.ToString)
        ' Items are appended after the key, each preceded by "?". Items "a" and "b" give
        ' "REPLACECHARS>?a?b", and an empty list gives just "REPLACECHARS>".
        If Not ListBox_Replacechars1.Items.Count <= 0 Then
            For Each replacechar In ListBox_Replacechars1.Items
                replacecharstring = replacecharstring & "?" & replacechar
            Next
        End If
        renamesettingslist.Add(replacecharstring)
        If Not ListBox_replacementextensions.Items.Count <= 0 Then
            For Each replaceext In ListBox_replacementextensions.Items
                replaceextstring = replaceextstring & "?" & replaceext
            Next
        End If
        renamesettingslist.Add(replaceextstring)

        ' The trim checkboxes and trim spinners written earlier are written again here with the
        ' same values, followed by the trim start spinners that appear only in this block.
        renamesettingslist.Add("Checkbox_filetrimleft>" & Checkbox_filetrimleft.Checked.ToString)
        renamesettingslist.Add("Checkbox_filetrimleft2>" & Checkbox_filetrimleft2.Checked.ToString)
        renamesettingslist.Add("Checkbox_filetrimright>" & Checkbox_filetrimright.Checked.ToString)
        renamesettingslist.Add("Checkbox_filetrimright2>" & Checkbox_filetrimright2.Checked.ToString)
        renamesettingslist.Add("NumericUpDown_trimleft>" & NumericUpDown_trimleft.Value.ToString)
        renamesettingslist.Add("NumericUpDown_trimright>" & NumericUpDown_trimright.Value.ToString)
        renamesettingslist.Add("NumericUpDown_trimstart>" & NumericUpDown_trimstart.Value.ToString)
        renamesettingslist.Add("NumericUpDown_trimstart2>" & NumericUpDown_trimstart2.Value.ToString)
        renamesettingslist.Add("CheckBox_applyfileattributes>" & CheckBox_applyfileattributes.Checked.ToString)
        renamesettingslist.Add("CheckBox_fileattributereadonly>" & CheckBox_fileattributereadonly.Checked.ToString)
        renamesettingslist.Add("CheckBox_fileattributehide>" & CheckBox_fileattributehide.Checked.ToString)
        ' Dates are written with DateTime.ToString, so their text follows the current culture's
        ' format.
        renamesettingslist.Add("DateTimePicker_filecreated>" & DateTimePicker_filecreated.Value.ToString)
        renamesettingslist.Add("DateTimePicker_filemodified>" & DateTimePicker_filemodified.Value.ToString)
        renamesettingslist.Add("CheckBox_filecreateddate>" & CheckBox_filecreateddate.Checked.ToString)
        renamesettingslist.Add("CheckBox_filemodifieddate>" & CheckBox_filemodifieddate.Checked.ToString)

        ' The list becomes a String array. Because the function declares no return type, callers
        ' receive it as an Object.
        Return renamesettingslist.ToArray
    End Function
End Class
