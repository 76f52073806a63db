''' <summary>
''' A preferences dialog that shows the application's user settings in its controls and writes each
''' change straight back to My.Settings. Many changes also take effect on Form1 at once, through its
''' loadpreferences, loadallcolors and loadfonts methods, its list views, its directory combo boxes
''' and its Opacity. On load, loadpreferences copies settings into the controls. Setting a checkbox
''' this way fires its CheckedChanged handler, which writes the value back or re-checks it. Colors
''' are edited through ListBox1, whose item text is mapped to a setting name by prefix, so
''' stringtosettingname and defaultcolor must recognise the same prefixes.
''' </summary>
Public Class Form3

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadpreferences()
    End Sub

    Private Sub loadpreferences()
        ' NumericUpDown raises ArgumentOutOfRangeException if DirHL lies outside the control's
        ' Minimum to Maximum range.
        NumericUpDown_directoryhistorylines.Value = My.Settings.DirHL
        ' Each assignment to Checked below raises that checkbox's CheckedChanged handler when the
        ' state differs, so loading writes the same value back to My.Settings, or runs the
        ' handler's checks.
        If My.Settings("LOGFILERENAMES") = True Then
            CheckBox_log_renames.Checked = True
        Else
            CheckBox_log_renames.Checked = False
        End If
        If My.Settings("LOGFILEERRORS") = True Then
            CheckBox_log_filerenamerrors.Checked = True
        Else
            CheckBox_log_filerenamerrors.Checked = False
        End If
        If My.Settings("LOGDRAGDROP") = True Then
            CheckBox_log_Dragdrop.Checked = True
        Else
            CheckBox_log_Dragdrop.Checked = False
        End If
        If My.Settings.LOGATTRIBUTECHANGES = True Then
            CheckBox_log_attributechanges.Checked = True
        Else
            CheckBox_log_attributechanges.Checked = False
        End If
        If My.Settings.showfilelistgridlines = True Then
            CheckBox_showgridlines.Checked = True
        Else
            CheckBox_showgridlines.Checked = False
        End If
        If My.Settings.LOGINTERNALCHANGES = True Then
            CheckBox_loginternalfilechanges.Checked = True
        Else
            CheckBox_loginternalfilechanges.Checked = False
        End If
        If My.Settings.savelistoffileswithrenamesettings = True Then
            CheckBox_savefilelistatsettingsave.Checked = True
        Else
            CheckBox_savefilelistatsettingsave.Checked = False
        End If
        If My.Settings.showsystemitems = True Then
            CheckBox_showsystemitems.Checked = True
        Else
            CheckBox_showsystemitems.Checked = False
        End If
        If My.Settings.showhiddenitems = True Then
            CheckBox_showhiddenitems.Checked = True
        Else
            CheckBox_showhiddenitems.Checked = False
        End If
        ' The path must be in the text box before the checkbox below is set, because the
        ' CheckedChanged handlers for load-at-startup and save-at-shutdown both validate this text
        ' box and clear their option if its folder is missing.
        TextBox_loadsettingsfileatstartup.Text = My.Settings.settingsfiletoloadatstartup
        If My.Settings.loadsettingsfileatstartup = True Then
            CheckBox_loadsettingsfileatstartup.Checked = True
        Else
            CheckBox_loadsettingsfileatstartup.Checked = False
        End If
        If My.Settings.savesettingstofileonshutdown = True Then
            CheckBox_savesettinstofileatshutdown.Checked = True
        Else
            CheckBox_savesettinstofileatshutdown.Checked = False
        End If
    End Sub

    Private Sub restorefactorysettings()
        ' Reset returns every setting to its default, and Save writes those defaults to the user
        ' config before Form1 and this dialog reload them.
        My.Settings.Reset()
        My.Settings.Save()
        ' Form1 is refreshed before this dialog, so the main window shows the defaults even if
        ' reloading the dialog's controls then fires handlers that write settings again.
        Form1.loadpreferences()
        Form1.loadallcolors()
        loadpreferences()
    End Sub

    Private Sub CheckBox_log_renames_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_log_renames.CheckedChanged
        If CheckBox_log_renames.Checked = True Then
            My.Settings("LOGFILERENAMES") = True
        Else
            My.Settings("LOGFILERENAMES") = False
        End If
    End Sub

    Private Sub CheckBox_log_filerenamerrors_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_log_filerenamerrors.CheckedChanged
        If CheckBox_log_filerenamerrors.Checked = True Then
            My.Settings("LOGFILEERRORS") = True
        Else
            My.Settings("LOGFILEERRORS") = False
        End If
    End Sub

    Private Sub CheckBox_log_Dragdrop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_log_Dragdrop.CheckedChanged
        If CheckBox_log_Dragdrop.Checked = True Then
            My.Settings("LOGDRAGDROP") = True
        Else
            My.Settings("LOGDRAGDROP") = False
        End If
    End Sub

    Private Sub Button_clearhistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_clearhistory.Click
        ' Only a Yes answer clears anything; No leaves both histories and both combo boxes as they
        ' were.
        If MsgBox("Are you sure you wan to remove all directory history?", vbYesNo) = vbYes Then
            ' Both the stored source and destination histories and the combo boxes on Form1 are
            ' emptied, so the change shows at once without a reload.
            My.Settings("SDHISTORY") = ""
            My.Settings("DDHISTORY") = ""
            Form1.ComboBox_Source_Dir.Items.Clear()
            Form1.ComboBox_Destination_dir.Items.Clear()
        End If
    End Sub

    Private Sub Button_restorefactorysettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_restorefactorysettings.Click
        If MsgBox("This will reset all your settings back to when you first installed this program" & vbCr & "Are you Sure you want to continue?", vbYesNo, "Reset all original settings?") = MsgBoxResult.Yes Then
            restorefactorysettings()
        End If
    End Sub

    ''' <summary>
    ''' Maps a ListBox1 item's text to the name of the color setting it edits, by leading text only:
    ''' "Source files" gives "Listview1forecolor", "Destination" gives "Listview2forecolor",
    ''' "Errors" gives "ERRORCOLOR". Text matching none of the three gives Nothing. The return type
    ''' is Object, so callers use the result directly as a My.Settings key.
    ''' </summary>
    Function stringtosettingname(ByVal stringname As String)
        If stringname Like "Source*" Then
            Return "Listview1forecolor"
        ElseIf stringname Like "Dest*" Then
            Return "Listview2forecolor"
        ElseIf stringname Like "Error*" Then
            Return "ERRORCOLOR"
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Gives the default color for a ListBox1 item, using the same prefixes as stringtosettingname:
    ''' Source and Dest both give the system WindowText color, Error gives PaleVioletRed, and
    ''' anything else gives Black.
    ''' </summary>
    Private Function defaultcolor(ByVal objectname As String)

        If objectname Like "Source*" Then
            Return(System.Drawing.Color.FromKnownColor(KnownColor.WindowText))
        ElseIf objectname Like "Dest*" Then
            Return(System.Drawing.Color.FromKnownColor(KnownColor.WindowText))
        ElseIf objectname Like "Error*" Then
            Return(Color.PaleVioletRed)
        Else
            Return(Color.Black)
        End If
    End Function

    ''' <summary>
    ''' The stored opacity is a whole-number percent. A value of 80 places the scroll bar at 80 and
    ''' shows "80%".
    ''' </summary>
    Private Sub Form3_LoadOpacity(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        HScrollBar_Form1Opacity.Value = My.Settings("RenamerOpacity")
        Label_Opacity.Text = HScrollBar_Form1Opacity.Value.ToString + "%"
    End Sub

    Private Sub ListBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDoubleClick
        ' A double-click on empty space leaves SelectedIndex at -1, so no dialog opens and no
        ' setting is touched.
        If Me.ListBox1.SelectedIndex > -1 Then
            If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                My.Settings(stringtosettingname(ListBox1.SelectedItem.ToString)) = ColorDialog1.Color
                ' The preview is read back from the setting just written, so it shows what is
                ' stored. Form1.loadallcolors then applies the new color to the main window.
                Button_colorpreview.BackColor = My.Settings(stringtosettingname(ListBox1.SelectedItem.ToString))
                Form1.loadallcolors()

            End If
        Else

        End If
    End Sub


    ''' <summary>
    ''' The edit and restore buttons are enabled only while an item is selected, which is what lets
    ''' their Click handlers read SelectedItem without checking it.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedIndex > -1 Then
            ButtonEditColor.Enabled = True
            Button_restorecurrentcolor.Enabled = True
            Button_colorpreview.BackColor = My.Settings(stringtosettingname(ListBox1.SelectedItem.ToString))
        Else
            ButtonEditColor.Enabled = False
            Button_restorecurrentcolor.Enabled = False
            ' With no selection the preview blends into the dialog background instead of showing a
            ' stale color.
            Button_colorpreview.BackColor = Me.BackColor
        End If
    End Sub

    Private Sub ButtonEditColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditColor.Click
        ' A cancelled dialog leaves the setting, the preview and Form1 unchanged.
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            My.Settings(stringtosettingname(ListBox1.SelectedItem.ToString)) = ColorDialog1.Color
            Button_colorpreview.BackColor = My.Settings(stringtosettingname(ListBox1.SelectedItem.ToString))
            Form1.loadallcolors()
        End If
    End Sub

    Private Sub ButtonRestoredefaultcolors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRestoredefaultcolors.Click
        ' Every color listed in ListBox1 is reset, not only the selected one. Each item's setting
        ' name and default come from the same text, so the two lookups stay paired.
        For Each item In Me.ListBox1.Items
            My.Settings(stringtosettingname(item.ToString)) = defaultcolor(item.ToString)
        Next
        Form1.loadallcolors()
        ' After the reset the preview follows the current selection if there is one, otherwise it
        ' takes the dialog's own background color.
        If Not ListBox1.SelectedItem = Nothing Then
            Button_colorpreview.BackColor = My.Settings(stringtosettingname(ListBox1.SelectedItem.ToString))
        Else
            Button_colorpreview.BackColor = Me.BackColor
        End If


    End Sub

    Private Sub HScrollBar_Form1Opacity_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar_Form1Opacity.Scroll
        ' The setting is stored as a percent, but Form.Opacity takes a fraction from 0 to 1, so a
        ' scroll value of 75 is divided by 100 and gives 0.75 on Form1.
        My.Settings("RenamerOpacity") = HScrollBar_Form1Opacity.Value
        Label_Opacity.Text = HScrollBar_Form1Opacity.Value & "%"
        Form1.Opacity = My.Settings("RenamerOpacity") / 100
    End Sub

    Private Sub Button_restorecurrentcolor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_restorecurrentcolor.Click
        If Me.ListBox1.SelectedIndex > -1 Then
            ' Only the selected item's color returns to its default. Form1 is reloaded below even
            ' when nothing is selected.
            My.Settings(stringtosettingname(ListBox1.SelectedItem.ToString)) = defaultcolor(ListBox1.SelectedItem)
            Button_colorpreview.BackColor = My.Settings(stringtosettingname(ListBox1.SelectedItem.ToString))
        End If
        Form1.loadallcolors()
    End Sub

    Private Sub Button_fonts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_fonts.Click
        ' The font dialog belongs to Form1, so its last chosen font carries over between openings
        ' of this dialog.
        Form1.FontDialog1.ShowDialog()
        ' The setting takes the dialog's Font after it closes, whatever the result, and
        ' Form1.loadfonts runs after the setting is written.
        My.Settings.listviewfont = Form1.FontDialog1.Font
        Form1.loadfonts()
    End Sub

    Private Sub Button_resetfilenamefont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_resetfilenamefont.Click
        ' One setting is copied into another, and Form1.loadfonts runs afterwards.
        My.Settings.listviewfont = My.Settings.listviewdefaultfont
        Form1.loadfonts()
    End Sub

    Private Sub CheckBox_showsystemitems_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_showsystemitems.CheckedChanged
        If CheckBox_showsystemitems.Checked = True Then
            My.Settings.showsystemitems = True
        Else
            My.Settings.showsystemitems = False
        End If
    End Sub

    Private Sub CheckBox_showhiddenitems_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_showhiddenitems.CheckedChanged
        If CheckBox_showhiddenitems.Checked = True Then
            My.Settings.showhiddenitems = True
        Else
            My.Settings.showhiddenitems = False
        End If
    End Sub

    Private Sub CheckBox_log_attributechanges_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_log_attributechanges.CheckedChanged
        If CheckBox_log_attributechanges.Checked = True Then
            My.Settings.LOGATTRIBUTECHANGES = True
        Else
            My.Settings.LOGATTRIBUTECHANGES = False
        End If
    End Sub

    Private Sub CheckBox_loginternalfilechanges_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_loginternalfilechanges.CheckedChanged
        If CheckBox_loginternalfilechanges.Checked = True Then
            My.Settings.LOGINTERNALCHANGES = True
        Else
            My.Settings.LOGINTERNALCHANGES = False
        End If
    End Sub

    ''' <summary>
    ''' The setting is written on Validated, when the control loses focus after validation, not on
    ''' every arrow click; the ValueChanged handler below does nothing.
    ''' </summary>
    Private Sub NumericUpDown_directoryhistorylines_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_directoryhistorylines.Validated
        My.Settings.DirHL = NumericUpDown_directoryhistorylines.Value
    End Sub

    Private Sub NumericUpDown_directoryhistorylines_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_directoryhistorylines.ValueChanged

    End Sub

    ''' <summary>
    ''' The grid-line choice is applied to both list views on Form1 straight away as well as being
    ''' stored.
    ''' </summary>
    Private Sub CheckBox_showgridlines_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_showgridlines.CheckedChanged
        If CheckBox_showgridlines.Checked = True Then
            My.Settings.showfilelistgridlines = True
            Form1.ListView1.GridLines = True
            Form1.ListView2.GridLines = True
        Else
            My.Settings.showfilelistgridlines = False
            Form1.ListView1.GridLines = False
            Form1.ListView2.GridLines = False
        End If
    End Sub

    Private Sub CheckBox_loadsettingsatstartup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_loadsettingsatstartup.CheckedChanged
    End Sub

    ''' <summary>
    ''' Turning the option on is refused when the path is empty or its folder is missing. The
    ''' refusal sets Checked to False, which raises this handler again, and that pass takes the Else
    ''' branch and stores loadsettingsfileatstartup as False.
    ''' </summary>
    Private Sub CheckBox_loadsettingsfileatstartup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_loadsettingsfileatstartup.CheckedChanged
        If CheckBox_loadsettingsfileatstartup.Checked = True Then
            If TextBox_loadsettingsfileatstartup.Text = String.Empty Then
                CheckBox_loadsettingsfileatstartup.Checked = False
                MsgBox("Please set filename before choosing this option.")
            Else
                ' The directory part is the path with the file name cut off its end: "C:\cfg\a.ini"
                ' gives "C:\cfg\". Only the folder has to exist; the file itself may be new.
                If My.Computer.FileSystem.DirectoryExists(Mid(TextBox_loadsettingsfileatstartup.Text, 1, Len(TextBox_loadsettingsfileatstartup.Text) - Len(My.Computer.FileSystem.GetName(TextBox_loadsettingsfileatstartup.Text)))) = True Then
                    My.Settings.loadsettingsfileatstartup = True
                    My.Settings.settingsfiletoloadatstartup = TextBox_loadsettingsfileatstartup.Text
                Else
                    CheckBox_loadsettingsfileatstartup.Checked = False
                    MsgBox("The directory in file textbox does not exist.")
                End If
            End If
        Else
            My.Settings.loadsettingsfileatstartup = False
        End If
    End Sub

    Private Sub Button_browsesettingsfileatstartup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_browsesettingsfileatstartup.Click
        ' The filter offers three choices, .ini, .txt and all files, with .ini as the default.
        Form1.SaveFileDialog1.Filter = "INI files (*.ini)|*.ini|Text files (*.txt)|*.txt|All files (*.*)|*.*"
        ' A save dialog is used so that a new file name can be chosen. With OverwritePrompt off,
        ' picking an existing file asks nothing, since the file is meant to be loaded, not
        ' replaced.
        Form1.SaveFileDialog1.OverwritePrompt = False
        If Form1.SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TextBox_loadsettingsfileatstartup.Text = Form1.SaveFileDialog1.FileName
            ' Browsing stores the path at once, even before either checkbox is ticked.
            My.Settings.settingsfiletoloadatstartup = TextBox_loadsettingsfileatstartup.Text
        End If

    End Sub

    ''' <summary>
    ''' Saving at shutdown shares its path with loading at startup; the path comes from the same
    ''' text box and is written to settingsfiletoloadatstartup.
    ''' </summary>
    Private Sub CheckBox_savesettinstofileatshutdown_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_savesettinstofileatshutdown.CheckedChanged
        If CheckBox_savesettinstofileatshutdown.Checked = True Then
            ' The directory is found by the same cut as in the load-at-startup handler. Here there
            ' is no separate empty-text check before it.
            If My.Computer.FileSystem.DirectoryExists(Mid(TextBox_loadsettingsfileatstartup.Text, 1, Len(TextBox_loadsettingsfileatstartup.Text) - Len(My.Computer.FileSystem.GetName(TextBox_loadsettingsfileatstartup.Text)))) = True Then
                My.Settings.savesettingstofileonshutdown = True
                My.Settings.settingsfiletoloadatstartup = TextBox_loadsettingsfileatstartup.Text
            Else
                MsgBox("The directory in file textbox does not exist.")
                ' Unchecking after the message raises this handler again, and that pass stores
                ' savesettingstofileonshutdown as False.
                CheckBox_savesettinstofileatshutdown.Checked = False
            End If

        Else
            My.Settings.savesettingstofileonshutdown = False
        End If

    End Sub

    Private Sub CheckBox_savefilelistatsettingsave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_savefilelistatsettingsave.CheckedChanged
        ' This flag is only stored here. Nothing else in this dialog reads it.
        If CheckBox_savefilelistatsettingsave.Checked = True Then
            My.Settings.savelistoffileswithrenamesettings = True
        Else
            My.Settings.savelistoffileswithrenamesettings = False
        End If
    End Sub
End Class
