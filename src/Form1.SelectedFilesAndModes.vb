' Handles the form's actions on the files selected in the source list (ListView1). These are
' deleting them, changing the case of their names and toggling their read-only, hidden and system
' attributes. It also runs the quick-rename panel, the file/folder mode switch and a few toolbar
' buttons. Each file path is the source directory text with the item text appended, so that text
' must already end with a separator. Handlers that change files then reload the selected items and
' refresh the second list, or repopulate the lists, so the display follows the disk. Errors are
' logged when the IMANEXPERT setting is on and shown in a message box otherwise.
Imports System.IO
Imports System.IO.Compression
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Selected source files"
    ''' <summary>
    ''' Deletes each selected source file after a confirmation that depends on IMANEXPERT. Experts
    ''' get a Yes/No box; others get an input box whose answer must contain DELETE in any letter
    ''' case, because UCase plus Like "*DELETE*" accepts it anywhere in the text. A failure on one
    ''' file is reported and the loop moves on to the next. Afterwards the source list is
    ''' repopulated only if some deletion failed, and the second list only if at least one
    ''' succeeded. Declining either prompt leaves both lists untouched.
    ''' </summary>
    Private Sub DeleteSelectedFilesFromMyComputerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSelectedFilesFromMyComputerToolStripMenuItem.Click
        ' Both flags are only ever set inside the loops and decide, after it, which lists get
        ' rebuilt.
        Dim erroroccured As Boolean = False
        Dim deletedany As Boolean = False

        If ListView1.SelectedItems.Count > 0 Then
            If My.Settings.IMANEXPERT = True Then
                If MsgBox("Are you sure you want to delete the " + ListView1.SelectedItems.Count.ToString + " selected file(s)?", MsgBoxStyle.YesNo) = vbYes Then
                    For Each i In ListView1.SelectedItems
                        Try
                            My.Computer.FileSystem.DeleteFile(ComboBox_Source_Dir.Text + i.text)
                            removelistbox1selecteditems(True)
                            deletedany = True
                        Catch ex As Exception
                            If My.Settings.IMANEXPERT = True Then
                                logitem(ex.Message)
                            Else
                                MsgBox(ex.Message)
                            End If
                            ' Set on any failure, together with erroroccured, before
                            ' Populate_listbox1 runs after the loop.
                            usefilesinlistview1 = True
                            erroroccured = True
                        End Try
                    Next
                End If

            Else
                ' Cancelling the input box yields no text containing DELETE, so nothing is deleted
                ' and no list is rebuilt.
                If UCase(InputBox("Are you sure you want to delete" + vbCr + "the " + ListView1.SelectedItems.Count.ToString + " selected file(s)?" + vbCr + "Type DELETE to continue.")) Like "*DELETE*" Then
                    For Each i In ListView1.SelectedItems
                        Try
                            My.Computer.FileSystem.DeleteFile(ComboBox_Source_Dir.Text + i.text)
                            removelistbox1selecteditems(True)
                            deletedany = True
                        Catch ex As Exception
                            If My.Settings.IMANEXPERT = True Then
                                logitem(ex.Message)
                            Else
                                MsgBox(ex.Message)
                            End If
                            usefilesinlistview1 = True
                            erroroccured = True
                        End Try
                    Next
                End If
            End If

            ' A failed deletion leads to a full repopulation of the source list instead of relying
            ' only on the per-item removals done in the loop.
            If erroroccured = True Then
                Populate_listbox1()

            End If

            If deletedany = True Then
                Populate_listbox2()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keeps three controls in step with the attribute options and the source selection. Example:
    ''' with only the created-date option checked and nothing selected, the apply button and the
    ''' source-files button are enabled and the menu item is disabled. Selecting a file then enables
    ''' the menu item as well.
    ''' </summary>
    Private Sub disable_enable_sourceattributebutton()
        button_applyfileattribues.Enabled = CheckBox_applyfileattributes.Checked Or CheckBox_filecreateddate.Checked Or CheckBox_filemodifieddate.Checked
        If (CheckBox_applyfileattributes.Checked = True Or CheckBox_filecreateddate.Checked = True Or CheckBox_filemodifieddate.Checked = True) And ListView1.SelectedIndices.Count > 0 Then
            Button_applyattributestosrcfiles.Enabled = True
            ApplyAttributeSettingsToSourceFilesToolStripMenuItem.Enabled = True
        Else
            ' The button applies to every source file, as the toolbar button does, so only the
            ' options decide it; the menu item works on the selected files.
            Button_applyattributestosrcfiles.Enabled = button_applyfileattribues.Enabled
            ApplyAttributeSettingsToSourceFilesToolStripMenuItem.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Lower-cases the whole item text, extension included, of each selected source file. It
    ''' renames the file first to an intermediate name, built from split_filename's two parts around
    ''' "_RENAME_ERROR_", and then to the lower-cased name. The list text changes only after both
    ''' renames succeed. A failure is reported and the loop continues with the next file.
    ''' </summary>
    Private Sub changeselectedsourcefilestolcase()
        ' Declared As Object, so the concatenations below are late-bound on whatever
        ' split_filename returns.
        Dim basename, parts, extension As Object

        If ListView1.SelectedItems.Count > 0 Then
            For Each i In ListView1.SelectedItems
                parts = split_filename(i.text)
                basename = parts(0)
                extension = parts(1)

                Try
                    My.Computer.FileSystem.RenameFile(ComboBox_Source_Dir.Text + i.text, basename + "_RENAME_ERROR_" + extension)
                    ' RenameFile takes a bare name here, so the file stays in the source folder.
                    ' If this second step throws, the file keeps the intermediate name, the list
                    ' text stays unchanged and the error is reported.
                    My.Computer.FileSystem.RenameFile(ComboBox_Source_Dir.Text + basename + "_RENAME_ERROR_" + extension, LCase(i.text))
                    i.text = LCase(i.text)

                Catch ex As Exception
                    If My.Settings.IMANEXPERT = True Then
                        logitem(ex.Message)
                    Else
                        MsgBox(ex.Message)
                    End If
                End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Upper-case counterpart of the method above; the whole item text, extension included, goes
    ''' through UCase.
    ''' </summary>
    Private Sub changeselectedsourcefilestoucase()
        Dim basename, parts, extension As Object

        If ListView1.SelectedItems.Count > 0 Then
            For Each i In ListView1.SelectedItems
                parts = split_filename(i.text)
                basename = parts(0)
                extension = parts(1)

                Try
                    ' Same two-step rename as the lower-case version, so a case-only change takes
                    ' effect and a failed second step leaves the intermediate name in place and is
                    ' reported.
                    My.Computer.FileSystem.RenameFile(ComboBox_Source_Dir.Text + i.text, basename + "_RENAME_ERROR_" + extension)
                    My.Computer.FileSystem.RenameFile(ComboBox_Source_Dir.Text + basename + "_RENAME_ERROR_" + extension, UCase(i.text))
                    i.text = UCase(i.text)

                Catch ex As Exception
                    If My.Settings.IMANEXPERT = True Then
                        logitem(ex.Message)
                    Else
                        MsgBox(ex.Message)
                    End If
                End Try
            Next
        End If
    End Sub
    ''' <summary>
    ''' The second list is refreshed after the renames so it is rebuilt from the new names; the
    ''' lower-case handler below does the same.
    ''' </summary>
    Private Sub ChangeSelectedSourceFilesToUppercaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeSelectedSourceFilesToUppercaseToolStripMenuItem.Click
        changeselectedsourcefilestoucase()
        refreshlistview2()
    End Sub
    Private Sub ChangeSelectedSourceFilesToLowercaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeSelectedSourceFilesToLowercaseToolStripMenuItem.Click
        changeselectedsourcefilestolcase()
        refreshlistview2()
    End Sub

    ''' <summary>
    ''' The guard checks that the list has items, not that any are selected. With no selection the
    ''' loop does nothing, but the reload and refresh still run.
    ''' </summary>
    Private Sub SelectedFilesReadOnlyONToolStripMenuItem_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) _
    Handles SelectedFilesReadOnlyONToolStripMenuItem.Click
        If ListView1.Items.Count > 0 Then
            For Each i In ListView1.SelectedItems
                ' filereadonly receives the full path and the wanted state; the selected items are
                ' reloaded afterwards so their shown attributes update.
                filereadonly(ComboBox_Source_Dir.Text + i.text, True)
            Next

            reloadlistview1selectedfiles()
            refreshlistview2()
        End If
    End Sub

    Private Sub SelectedFilesReadOnlyOFFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectedFilesReadOnlyOFFToolStripMenuItem.Click
        If ListView1.Items.Count > 0 Then
            For Each i In ListView1.SelectedItems
                filereadonly(ComboBox_Source_Dir.Text + i.text, False)
            Next

            reloadlistview1selectedfiles()
            refreshlistview2()
        End If
    End Sub

    ''' <summary>
    ''' Asks first only when hidden items are not shown, because the files would then drop out of
    ''' the list; answering No leaves every file unchanged. When the setting is on, the empty branch
    ''' skips the prompt.
    ''' </summary>
    Private Sub SelectedFilesHiddenONToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectedFilesHiddenONToolStripMenuItem.Click
        If ListView1.Items.Count > 0 Then
            If My.Settings.showhiddenitems Then

            Else
                If MsgBox("Hidden file view is set to OFF in the advanced settings menu, these files will" + vbCr + "no longer show up once you apply this setting would you like to continue?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If

            End If

            For Each i In ListView1.SelectedItems
                filehidden(ComboBox_Source_Dir.Text + i.text, True)
            Next

            reloadlistview1selectedfiles()
            refreshlistview2()
        End If
    End Sub
    ''' <summary>
    ''' Clearing the attribute needs no prompt, as it cannot make files vanish from the list; the
    ''' system OFF handler follows the same rule.
    ''' </summary>
    Private Sub SelectedFilesHiddenOFFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectedFilesHiddenOFFToolStripMenuItem.Click
        If ListView1.Items.Count > 0 Then
            For Each i In ListView1.SelectedItems
                filehidden(ComboBox_Source_Dir.Text + i.text, False)
            Next

            reloadlistview1selectedfiles()
            refreshlistview2()
        End If
    End Sub

    ''' <summary>
    ''' Same confirmation rule as the hidden ON handler, keyed on the showsystemitems setting.
    ''' </summary>
    Private Sub SelectedFilesSystemONToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectedFilesSystemONToolStripMenuItem.Click
        If ListView1.Items.Count > 0 Then
            If My.Settings.showsystemitems Then

            Else
                If MsgBox("System file view is set to OFF in the advanced settings menu, these files will" + vbCr + "no longer show up once you apply this setting would you like to continue?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If

            End If

            For Each i In ListView1.SelectedItems
                filesystem(ComboBox_Source_Dir.Text + i.text, True)
            Next

            reloadlistview1selectedfiles()
            refreshlistview2()
        End If
    End Sub
    Private Sub SelectedFilesSystemOFFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectedFilesSystemOFFToolStripMenuItem.Click
        If ListView1.Items.Count > 0 Then
            For Each i In ListView1.SelectedItems
                filesystem(ComboBox_Source_Dir.Text + i.text, False)
            Next

            reloadlistview1selectedfiles()
            refreshlistview2()
        End If
    End Sub
#End Region
#Region "Buttons"

    Private Sub LabelCancel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCancel1.Click
        LabelCancel1.Visible = False
    End Sub

    Private Sub ProgramLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramLogToolStripMenuItem.Click
        ' Shows panel1 first if its setting says it is off, then switches the tab control to the
        ' tab at index 3.
        If My.Settings.PANEL1ON = False Then
            showpanel1()
        End If

        TabControl1.SelectedIndex = 3
    End Sub
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ' The tree is emptied before beginexplorer runs, so the rebuild starts from no nodes.
        TreeView1.Nodes.Clear()
        beginexplorer()
    End Sub

#End Region


    ''' <summary>
    ''' Previews which items quick rename will touch by colouring them orange. With Selected Files
    ''' checked only the selected items change; with All Files checked every item changes; if
    ''' neither is checked nothing changes.
    ''' </summary>
    Private Sub buttonquickrename_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonquickrename.MouseHover

        If SelectedFilesToolStripMenuItem.Checked Then
            For Each i As ListViewItem In ListView1.Items
                If i.Selected Then
                    i.BackColor = Color.Orange
                End If
            Next
        ElseIf AllFilesToolStripMenuItem.Checked Then
            For Each i As ListViewItem In ListView1.Items
                i.BackColor = Color.Orange
            Next

        End If
    End Sub

    ''' <summary>
    ''' Resets every item to the window colour whatever mode is checked, so either highlight is
    ''' undone.
    ''' </summary>
    Private Sub buttonquickrename_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonquickrename.MouseLeave
        For Each i As ListViewItem In ListView1.Items
            i.BackColor = Color.FromKnownColor(KnownColor.Window)
        Next
    End Sub
    ''' <summary>
    ''' Saves the panel state in settings and opens the panel to 55 pixels. hidequickrenameoptions
    ''' collapses it to 0. Both also swap the toggle button's border and text, so the setting and
    ''' the look stay consistent.
    ''' </summary>
    Private Sub showquickrenameoptions()
        My.Settings.showquickrenameoptions = True
        Panel_QUICKRENAME.Height = 55
        Button_showquickrenameoptions.BorderStyle = Border3DStyle.Sunken
        Button_showquickrenameoptions.Text = "X"
    End Sub
    Private Sub hidequickrenameoptions()
        My.Settings.showquickrenameoptions = False
        Panel_QUICKRENAME.Height = 0
        Button_showquickrenameoptions.BorderStyle = Border3DStyle.Raised
        Button_showquickrenameoptions.Text = "^"
    End Sub

    ''' <summary>
    ''' The saved setting, not the panel height, decides which way the toggle goes; the sample label
    ''' click uses the same rule.
    ''' </summary>
    Private Sub Button_showquickrenameoptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_showquickrenameoptions.Click
        If My.Settings.showquickrenameoptions = False Then
            showquickrenameoptions()
        Else
            hidequickrenameoptions()
        End If
    End Sub

    ''' <summary>
    ''' Toggles lower-case quick rename. Turning it on clears the upper-case option, so at most one
    ''' case option is on, and does nothing while filename replacement is checked; turning it off is
    ''' always allowed. Example: with upper on and replace off, a click leaves lower on and upper
    ''' off. The sample label is rebuilt after every click, even one that changed nothing.
    ''' </summary>
    Private Sub Buttonquickrenamelcase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonquickrenamelcase.Click
        If Buttonquickrenamelcase.Checked Then
            Buttonquickrenamelcase.Checked = False
        Else
            If button_quickreplacefilename.Checked = False Then
                Buttonquickrenameucase.Checked = False
                Buttonquickrenamelcase.Checked = True
            End If
        End If
        Label_quickrenamesample.Text = createquickrenamelabel()


    End Sub

    ''' <summary>
    ''' Mirror of the lower-case handler with the two case options swapped.
    ''' </summary>
    Private Sub Buttonquickrenameucase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonquickrenameucase.Click
        If Buttonquickrenameucase.Checked Then
            Buttonquickrenameucase.Checked = False
        Else
            If button_quickreplacefilename.Checked = False Then
                Buttonquickrenamelcase.Checked = False
                Buttonquickrenameucase.Checked = True
            End If
        End If
        Label_quickrenamesample.Text = createquickrenamelabel()


    End Sub

    Private Sub Label_quickrenamesample_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_quickrenamesample.MouseEnter

    End Sub



    Private Sub Label_quickrenamesample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_quickrenamesample.Click

        If My.Settings.showquickrenameoptions = False Then
            showquickrenameoptions()
        Else
            hidequickrenameoptions()
        End If

    End Sub

    Private Sub ToolStrip7_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip7.MouseEnter


    End Sub

    Private Sub ToolStrip7_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip7.MouseLeave
    End Sub

    Private Sub ToolStrip8_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip8.MouseEnter
    End Sub

    Private Sub ToolStrip8_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip8.MouseLeave
    End Sub
    ''' <summary>
    ''' Sets FILEMODE and FOLDERMODE to opposite values, so exactly one is true after either method
    ''' runs. It also matches the toggle buttons, both column headers and the source wildcard to the
    ''' mode: "*.*" here and "*" in folder mode.
    ''' </summary>
    Private Sub filemodeon()
        My.Settings.FOLDERMODE = False
        My.Settings.FILEMODE = True
        Button_Folderrenamemode.Checked = False
        Button_filerenamemode.Checked = True
        filenameheader.Text = "File Name"
        Filenameheader2.Text = "File Name"
        ComboBox_SourceDir_Wildcard.Text = "*.*"
    End Sub
    Private Sub foldermodeon()
        My.Settings.FILEMODE = False
        My.Settings.FOLDERMODE = True
        Button_filerenamemode.Checked = False
        Button_Folderrenamemode.Checked = True
        filenameheader.Text = "Folder Name"
        Filenameheader2.Text = "Folder Name"
        ComboBox_SourceDir_Wildcard.Text = "*"
    End Sub
    ''' <summary>
    ''' The mode, and with it the wildcard, is set before the source list is repopulated, so the new
    ''' listing uses them; the folder handler below follows the same order.
    ''' </summary>
    Private Sub Button_filerenamemode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_filerenamemode.Click
        filemodeon()
        Populate_listbox1()
    End Sub

    Private Sub Button_Folderrenamemode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Folderrenamemode.Click
        foldermodeon()
        Populate_listbox1()
    End Sub

    Private Sub Button_Undo_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ButtonUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUndo.Click
        UNDOARENAME(0)
    End Sub

End Class
