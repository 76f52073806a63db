' Renames the selected source files in bulk and wires up the renamer option controls that rebuild
' the destination preview. QuickRename works through ListView1's selected items. For each one it
' builds a new name from the old base name or the quick-rename text, an optional case change, and
' a counter, letter sequence or duplicate marker, with the original trailing part kept. It then
' renames the file on disk, records an undo entry, and logs or flags any collision. Most of the
' other handlers keep pairs or groups of check boxes mutually exclusive and then call
' Populate_listbox2, so the preview always matches the current settings.
Imports System
Imports System.IO
Imports System.Windows.Forms.ListViewItem


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Quick rename"
    ''' <summary>
    ''' When all is True, every item is selected first, so the rest of the method reads only
    ''' ListView1.SelectedItems. The trailing part that split_filename returns as item 1 is always
    ''' appended last, after any counter, so it survives every mode.
    ''' </summary>
    Private Sub QuickRename(ByVal all As Boolean)
        'does not interact overly intimately with renamer, doesnt want to know the status of the various renamer functions or even if they are checked etc it does not know nor care.
        'only variables it want to know about are the quick rename starting name, the quick rename mode, the file extension stays the same.
        Replace(Replace(createquickrenamelabel, "[", ""), "]", "")

        If all Then
            ' Selecting every item lets one selected-items loop serve both "rename all" and
            ' "rename selected"; the user's previous selection is lost.
            For Each Lvi In ListView1.Items
                Lvi.Selected = True
            Next
        End If

        ' With nothing selected, control falls to the message branch at the end, and in expert
        ' mode that branch does nothing at all.
        If ListView1.SelectedItems.Count > 0 Then

            Dim selectedfilepath As String, newfilenamesuffix As String, newfilename As String, selectedfilenameparts As List(Of String)
            ' selectedfilecount starts at 1 and grows once per file at nextfile and once per
            ' collision retry. For example, the third file gets 3 unless an earlier retry has
            ' already pushed the count higher.
            Dim failedcount As Integer = 0, somefailed As Boolean = False, selectedfilecount As Integer = 1


            ' The prompt appears only when the whole name is being replaced, no replacement text
            ' exists and expert mode is off. If the user leaves it blank, each new name is just
            ' the counter or marker plus the kept trailing part.
            If (textboxquickrename.Text = String.Empty) And button_quickreplacefilename.Checked And (My.Settings.IMANEXPERT = False) Then
                Dim typedname = InputBox("You have removed the filename and have no" & vbCr & "custom/common new name, this is fine but if" & vbCr & "you meant to have one you may do so here.", "Name for new files")
                If typedname <> String.Empty Then
                    textboxquickrename.Text = typedname
                    ' The sample label is rebuilt so that it shows the name just typed.
                    Label_quickrenamesample.Text = createquickrenamelabel()
                End If
            End If


            ToolStripProgressBar1.Visible = True
            ' The bar's maximum is the number of selected files; it advances once per file at
            ' nextfile, and retries do not advance it.
            ToolStripProgressBar1.Maximum = ListView1.SelectedItems.Count


            For Each selecteditem In ListView1.SelectedItems
' A collision retry jumps back here, so the whole name is rebuilt from scratch using the increased
' counter.
retryrename:
                ' The full path is made by plain concatenation, so the source combo text is
                ' expected to end with a directory separator.
                selectedfilepath = ComboBox_Source_Dir.Text & selecteditem.text '<---current i
                ' Item 0 of the result is used as the base name, and item 1 as the trailing part
                ' that is always kept.
                selectedfilenameparts = split_filename(selecteditem.text)
                newfilenamesuffix = selectedfilenameparts.Item(1)
                ' In replace mode the old base name is dropped entirely, so the lower-case and
                ' upper-case buttons have no effect.
                If button_quickreplacefilename.Checked Then
                    newfilename = textboxquickrename.Text
                Else
                    newfilename = selectedfilenameparts.Item(0)
                    ' Lower case is tested before upper case, so if both were checked lower case
                    ' would win.
                    If Buttonquickrenamelcase.Checked Then
                        newfilename = LCase(selectedfilenameparts.Item(0))
                    ElseIf Buttonquickrenameucase.Checked Then
                        newfilename = UCase(selectedfilenameparts.Item(0))
                    End If
                End If

                ' Only enabled and checked menu items count, and After is tested before Before.
                ' For example, the base "img" with the text "Trip" gives "imgTrip" for After and
                ' "Tripimg" for Before.
                If textboxquickrename.Text <> String.Empty Then
                    If AfterExistingFilenameToolStripMenuItem.Enabled And AfterExistingFilenameToolStripMenuItem.Checked Then
                        newfilename += textboxquickrename.Text
                    Else
                        If BeforeFilenameToolStripMenuItem.Enabled And BeforeFilenameToolStripMenuItem.Checked Then
                            newfilename = textboxquickrename.Text + newfilename
                        End If
                    End If
                End If

                ' The active counter mode is detected from whichever split button shows
                ' ImageAndText; numbers are tested before letters.
                If SplitButton_consnumbers1.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText Then
                    ' The padding text must convert with CInt. This conversion sits outside the
                    ' Try further down.
                    Dim padwidth As Integer = CInt(textboxquickrenamepadding.Text)
                    If padwidth > Len(selectedfilecount.ToString) Then
                        ' With a width of 3, counter 7 and ".jpg", this gives "007.jpg". With
                        ' counter 1234 the else branch adds no zeros and gives "1234.jpg".
                        newfilenamesuffix = StrDup(padwidth - Len(selectedfilecount.ToString), "0") + selectedfilecount.ToString + newfilenamesuffix
                    Else
                        newfilenamesuffix = selectedfilecount.ToString() + newfilenamesuffix
                    End If
                ElseIf SplitButton_consletters1.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText Then
                    ' The counter is passed to itl and the result is recased. If neither case item
                    ' is checked, no letters are added.
                    If UcaseToolStripMenuItem.Checked Then
                        newfilenamesuffix = UCase(itl(selectedfilecount)) + newfilenamesuffix
                    ElseIf LcaseToolStripMenuItem.Checked Then
                        newfilenamesuffix = LCase(itl(selectedfilecount)) + newfilenamesuffix
                    End If

                Else
                    ' With no counter mode, a marker is added only when the plain name already
                    ' exists. For example, with "photo" and ".jpg" taken and the counter at 2, the
                    ' suffix becomes " (2) .jpg" and the name becomes "photo (2) .jpg".
                    If My.Computer.FileSystem.FileExists(ComboBox_Source_Dir.Text & newfilename & newfilenamesuffix) = True Then
                        newfilenamesuffix = " (" & selectedfilecount.ToString & ") " & newfilenamesuffix
                    End If

                End If

                newfilename += newfilenamesuffix

                ' This checks the final name, counter included. A numbered name can therefore
                ' still collide with a file that existed before the run.
                If My.Computer.FileSystem.FileExists(ComboBox_Source_Dir.Text & newfilename) Then

                    ' With never-give-up on, the counter rises and the name is rebuilt until a
                    ' free one is found. The higher count carries over to every later file, so
                    ' later numbers shift by one per retry.
                    If My.Settings.quickrenamenevergiveup Then selectedfilecount = selectedfilecount + 1 : GoTo retryrename Else GoTo dontrename '<------- return to for loop top and repeat attempted rename process

                Else
                    ' rename and dontrename sit inside this Else, but dontrename is reached only
                    ' by the GoTo above. For a failed file, nextfile then skips the rename.
                    GoTo rename
' A skipped file is painted in the error colour and logged with both its old path and the name it
' would have had. It is counted only in failedcount.
dontrename:
                    somefailed = True
                    failedcount = failedcount + 1
                    selecteditem.backcolor = My.Settings.ERRORCOLOR
                    logitem("*Quick Rename Error:")
                    logitem("File Already exists!")
                    logitem("[" & selectedfilepath & "]      -      [" & newfilename & "]")
                    logitem("---------------------------------------------")
                    GoTo nextfile

' The colour is reset first because an earlier run may have left this item marked as an error.
rename:             selecteditem.backcolor = Color.FromKnownColor(KnownColor.Window)
                    Try
                        ' RenameFile takes a bare new name, not a path, so newfilename must
                        ' never hold a directory part. The file stays in its own folder.
                        My.Computer.FileSystem.RenameFile(selectedfilepath, newfilename)
                        ' The undo entry is written only after RenameFile returns, and it stores
                        ' full paths for both the old and the new name.
                        SAVERENAMETOUNDOLIST("R", selectedfilepath, ComboBox_Source_Dir.Text & newfilename)
                        ' The item text is updated so that the list matches the disk without a
                        ' reload, and any later use of this item sees the new name.
                        selecteditem.Text = newfilename
                        If My.Settings("LOGFILERENAMES") = True Then logitem("QuickRename: [" & selectedfilepath & "]      -      [" & newfilename & "]")
                        ' The running total lives only in the label text. Its first
                        ' space-separated token is parsed and increased, so "4 Files Processed"
                        ' becomes "5 Files Processed". A non-numeric label would throw here, after
                        ' the rename and undo entry are already done.
                        labelstatuslistboxlog.Text = CDbl(Split(labelstatuslistboxlog.Text, " ")(0)) + 1 & " Files Processed"
                    Catch ex As Exception
                        ' Rename exceptions are either logged or shown, depending on expert mode.
                        ' They do not raise failedcount or set somefailed.
                        If My.Settings.IMANEXPERT = True Then
                            logitem(ex.Message)
                        Else
                            MsgBox(ex.Message)
                        End If

                    End Try

                End If
' Every path reaches this point once per file: success, collision skip, or caught exception.
nextfile:
                selectedfilecount += 1
                ToolStripProgressBar1.Increment(1)
            Next

            If somefailed = True Then
                ' The selection is cleared, but the failed items stay marked by their error back
                ' colour.
                ListView1.SelectedItems.Clear()
                If failedcount = 1 Then
                    Listview1status.Text = failedcount & " File was not renamed because filename already exists"

                Else
                    Listview1status.Text = failedcount & " Files were not renamed because filename already exists"

                End If

            End If

            ' The destination preview is rebuilt only when its panel is shown and already holds
            ' items; a hidden panel is emptied.
            If My.Settings.showdestinationpanel = True And ListView2.Items.Count > 0 Then
                Populate_listbox2()
            ElseIf My.Settings.showdestinationpanel = False Then
                ListView2.Items.Clear()
            End If
            GC.Collect()
            ' The bar is reset and hidden so the next run starts from zero.
            ToolStripProgressBar1.Value = 0
            ToolStripProgressBar1.Visible = False
            StatusLabel.Text = "Quick Rename Finished."

        Else
            ' Expert mode suppresses both messages.
            If My.Settings.IMANEXPERT = False Then
                If all = True Then
                    MsgBox("No Files in source file list have been found.")
                Else
                    MsgBox("No Files in source file list have been selected.")
                End If
            End If

        End If

    End Sub


#End Region


#Region "Renamer & Tabs/Groupbox/Panels/Toolstrips etc.."


    ''' <summary>
    ''' Replacing the whole name makes the trim, replace and case transforms meaningless, so they
    ''' are disabled or cleared. Clearing each check box fires its own handler, and each handler
    ''' calls Populate_listbox2, so the preview may be rebuilt several times here.
    ''' </summary>
    Private Sub CheckBox_replaceentirefilename_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_replaceentirefilename.CheckedChanged

        'workflow;
        'actions that affect renamer end, all effect with filename base and extension.
        If CheckBox_replaceentirefilename.Checked = True Then
            GroupBox_replacecharacters.Enabled = False
            GroupBox_filenamelefttrim.Enabled = False
            GroupBox_filenamerighttrim.Enabled = False
            ' Unchecking these boxes cannot recurse back here, because their handlers touch
            ' CheckBox_replaceentirefilename only when they become checked.
            CheckBox_filenamelowercase.Checked = False
            CheckBox_filenameuppercase.Checked = False
            CheckBox_removeallnumbers.Checked = False
            CheckBox_removeallletters.Checked = False
            CheckBox_removeallspaces.Checked = False
            CheckBox_removeallsymbols.Checked = False
            TextBox_replace_string.Text = Nothing
            TextBox_replace_string_with.Text = Nothing
            TextBox_replace_string2.Text = Nothing
            TextBox_replace_string_with2.Text = Nothing

            ' This one-time tip appears only when no before-file or after-file counter is on.
            ' Saving the setting stops it from appearing again.
            If (CheckBox_useconsnumsb4file.Checked = False) And (CheckBox_useconslettersb4file.Checked = False) And (CheckBox_useconsnumsafterfile.Checked = False) And (CheckBox_useconslettersafterfile.Checked = False) And (My.Settings.userknowsaboutreplacingfilename = False) Then
                Alert("Replacing Entire Filename", "It is a good idea to use consecutive numbers and or letters" + vbLf + "when using the ''Replace Entire Filename'' setting.")
                My.Settings.userknowsaboutreplacingfilename = True
            End If
        Else
            ' Unchecking re-enables the groups but does not restore the cleared boxes or texts.
            GroupBox_filenamelefttrim.Enabled = True
            GroupBox_filenamerighttrim.Enabled = True
            GroupBox_replacecharacters.Enabled = True
        End If
        Populate_listbox2()
    End Sub

    Private Sub CheckBox_filenamelowercase_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_filenamelowercase.CheckedChanged

        ' Lower and upper case exclude each other, and either one cancels whole-name replacement.
        ' Unchecking just refreshes the preview.
        If CheckBox_filenamelowercase.Checked = True Then
            CheckBox_filenameuppercase.Checked = False
            ' Turning off replacement runs its handler, which re-enables the trim and replace
            ' groups and refreshes the preview once more.
            CheckBox_replaceentirefilename.Checked = False
        Else
        End If
        Populate_listbox2()

    End Sub

    Private Sub CheckBox_filenameuppercase_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_filenameuppercase.CheckedChanged

        If CheckBox_filenameuppercase.Checked = True Then
            CheckBox_filenamelowercase.Checked = False
            CheckBox_replaceentirefilename.Checked = False
        Else
        End If
        Populate_listbox2()

    End Sub

    Private Sub CheckBox_removeallnumbers_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_removeallnumbers.CheckedChanged

        ' Any remove-all option works on the existing name, so it cancels whole-name replacement
        ' in the same way as the case boxes.
        If CheckBox_removeallnumbers.Checked = True Then
            CheckBox_replaceentirefilename.Checked = False
        Else
        End If
        Populate_listbox2()

    End Sub

    Private Sub CheckBox_removeallletters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_removeallletters.CheckedChanged

        If CheckBox_removeallletters.Checked = True Then
            CheckBox_replaceentirefilename.Checked = False
        Else
        End If
        Populate_listbox2()

    End Sub

    Private Sub CheckBox_removeallspaces_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_removeallspaces.CheckedChanged

        If CheckBox_removeallspaces.Checked = True Then
            CheckBox_replaceentirefilename.Checked = False
        Else
        End If
        Populate_listbox2()

    End Sub

    Private Sub CheckBox_removeallsymbols_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_removeallsymbols.CheckedChanged

        If CheckBox_removeallsymbols.Checked = True Then
            CheckBox_replaceentirefilename.Checked = False
        Else
        End If
        Populate_listbox2()

    End Sub


    Private Sub SetFolderAsDestinaitionDirectoryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetFolderAsDestinaitionDirectoryToolStripMenuItem.Click
        treeview1setdestinationdir()
    End Sub

    ''' <summary>
    ''' The left-trim count drives both left-trim variants, so the preview is rebuilt only when one
    ''' of them is on. The right-trim handler below follows the same rule.
    ''' </summary>
    Private Sub NumericUpDown_trimleft_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_trimleft.ValueChanged

        If (Checkbox_filetrimleft.Checked = True) Or (Checkbox_filetrimleft2.Checked = True) Then
            Populate_listbox2()
        End If

    End Sub

    Private Sub NumericUpDown_trimright_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_trimright.ValueChanged

        If (Checkbox_filetrimright.Checked = True) Or (Checkbox_filetrimright2.Checked = True) Then
            Populate_listbox2()
        End If

    End Sub


    ''' <summary>
    ''' Plain left and right trims can be combined with each other. Each "2" variant excludes all
    ''' three other trim boxes, so checking one clears the rest.
    ''' </summary>
    Private Sub Checkbox_filetrimleft_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Checkbox_filetrimleft.CheckedChanged

        If Checkbox_filetrimleft.Checked = True Then
            Checkbox_filetrimleft2.Checked = False
            Checkbox_filetrimright2.Checked = False
        End If

        Populate_listbox2()

    End Sub

    Private Sub Checkbox_filetrimleft2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Checkbox_filetrimleft2.CheckedChanged

        ' Checking this clears the other three boxes; each of those handlers then runs and
        ' refreshes the preview.
        If Checkbox_filetrimleft2.Checked = True Then
            Checkbox_filetrimleft.Checked = False
            Checkbox_filetrimright.Checked = False
            Checkbox_filetrimright2.Checked = False

        End If

        Populate_listbox2()

    End Sub

    Private Sub Checkbox_filetrimright_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Checkbox_filetrimright.CheckedChanged
        If Checkbox_filetrimright.Checked = True Then
            Checkbox_filetrimleft2.Checked = False
            Checkbox_filetrimright2.Checked = False
        End If

        Populate_listbox2()

    End Sub

    Private Sub Checkbox_filetrimright2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Checkbox_filetrimright2.CheckedChanged

        If Checkbox_filetrimright2.Checked = True Then
            Checkbox_filetrimleft.Checked = False
            Checkbox_filetrimleft2.Checked = False
            Checkbox_filetrimright.Checked = False
        End If

        Populate_listbox2()

    End Sub

    Private Sub Button_addreplacementchars_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_addreplacementchars.Click
        ' A pair is stored as "find | replace". It is skipped when the find text is empty, when it
        ' equals its replacement, or when the identical pair is already listed. An empty
        ' replacement is allowed.
        If (TextBox_replace_string.Text <> String.Empty) And (TextBox_replace_string.Text <> TextBox_replace_string_with.Text) And Not (ListBox_Replacechars1.Items.Contains(TextBox_replace_string.Text & " | " & TextBox_replace_string_with.Text)) Then
            ListBox_Replacechars1.Items.Add(TextBox_replace_string.Text & " | " & TextBox_replace_string_with.Text)
            Populate_listbox2()
        End If
    End Sub

    Private Sub Button_addreplacementextensions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_addreplacementextensions.Click
        ' Extension pairs use the same format and the same rejection rules as the character pairs
        ' above.
        If (TextBox_replace_string2.Text <> String.Empty) And (TextBox_replace_string2.Text <> TextBox_replace_string_with2.Text) And Not (ListBox_replacementextensions.Items.Contains(TextBox_replace_string2.Text & " | " & TextBox_replace_string_with2.Text)) Then
            ListBox_replacementextensions.Items.Add(TextBox_replace_string2.Text & " | " & TextBox_replace_string_with2.Text)
            Populate_listbox2()
        End If
    End Sub

    Private Sub Button_removereplacementchars_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_removereplacementchars.Click

        Dim somethingremoved As Boolean = False
        If ListBox_Replacechars1.SelectedItems.Count > 0 Then
            ' The first selected index is always removed because each removal shifts the indices
            ' and updates SelectedIndices. Walking the indices in order would skip items.
            Do While ListBox_Replacechars1.SelectedIndices.Count > 0
                ListBox_Replacechars1.Items.RemoveAt(ListBox_Replacechars1.SelectedIndices(0))
            Loop
            somethingremoved = True

        End If
        If somethingremoved = True Then Populate_listbox2()

    End Sub

    Private Sub Button_removereplacementextensions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_removereplacementextensions.Click

        Dim somethingremoved As Boolean = False
        If ListBox_replacementextensions.SelectedItems.Count > 0 Then
            Do While ListBox_replacementextensions.SelectedIndices.Count > 0
                ListBox_replacementextensions.Items.RemoveAt(ListBox_replacementextensions.SelectedIndices(0))
            Loop
            somethingremoved = True
        End If
        If somethingremoved = True Then Populate_listbox2()


    End Sub

    Private Sub ListBox_Replacechars1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox_Replacechars1.SelectedIndexChanged

        ' The remove button is shown only while at least one pair is selected, which keeps the
        ' remove handler's empty case rare.
        If ListBox_Replacechars1.SelectedIndices.Count > 0 Then
            Button_removereplacementchars.Visible = True
        Else
            Button_removereplacementchars.Visible = False
        End If

    End Sub

    Private Sub ListBox_replacementextensions_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox_replacementextensions.SelectedIndexChanged

        If ListBox_replacementextensions.SelectedIndices.Count > 0 Then
            Button_removereplacementextensions.Visible = True
        Else
            Button_removereplacementextensions.Visible = False
        End If

    End Sub

    Private Sub CheckBox_custombeginningstring_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_custombeginningstring.CheckedChanged
        Populate_listbox2()
    End Sub

    ''' <summary>
    ''' Numbers and letters before the name exclude each other; the after-name pair below follows
    ''' the same rule.
    ''' </summary>
    Private Sub CheckBox_useconsnumsb4file_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_useconsnumsb4file.CheckedChanged

        If CheckBox_useconsnumsb4file.Checked = True Then
            CheckBox_useconslettersb4file.Checked = False
        End If
        Populate_listbox2()

    End Sub

    Private Sub CheckBox_useconslettersb4file_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_useconslettersb4file.CheckedChanged

        If CheckBox_useconslettersb4file.Checked = True Then
            CheckBox_useconsnumsb4file.Checked = False
        End If
        Populate_listbox2()

    End Sub

    Private Sub NumericUpDown_beginconsecwithnum1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_beginconsecwithnum1.ValueChanged
        'catches value and changes number to letter string 

        If CheckBox_conslettercase.Checked = False Then
            ' The preview shows the starting value converted by itl, upper case by default and
            ' lower case when the case box is checked. The file preview is rebuilt only when a
            ' before-name counter is active.
            TextBox_itlpreview1.Text = itl(Convert.ToInt32(NumericUpDown_beginconsecwithnum1.Value))
        Else
            TextBox_itlpreview1.Text = LCase(itl(Convert.ToInt32(NumericUpDown_beginconsecwithnum1.Value)))
        End If
        If CheckBox_useconsnumsb4file.Checked = True Or CheckBox_useconslettersb4file.Checked = True Then
            Populate_listbox2()
        End If

    End Sub

    Private Sub CheckBox_conslettercase_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_conslettercase.CheckedChanged
        'changes letter case for beginning string letter
        If CheckBox_conslettercase.Checked = True Then
            ' The existing preview text is recased in place rather than recomputed from the
            ' numeric value.
            TextBox_itlpreview1.Text = LCase(TextBox_itlpreview1.Text)
        Else
            TextBox_itlpreview1.Text = UCase(TextBox_itlpreview1.Text)
        End If

        If CheckBox_useconslettersb4file.Checked = True Then
            Populate_listbox2()
        End If

    End Sub

    Private Sub NumericUpDown_padbeginningnums_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_padbeginningnums.ValueChanged
        ' The beginning pad box turns grey only at 1, whereas the ending pad box below turns grey
        ' at both 0 and 1.
        If NumericUpDown_padbeginningnums.Value = 1 Then
            NumericUpDown_padbeginningnums.BackColor = Color.Gray
        Else
            NumericUpDown_padbeginningnums.BackColor = Color.FromKnownColor(KnownColor.Window)
        End If

        If CheckBox_useconsnumsb4file.Checked = True Then
            Populate_listbox2()
        End If

    End Sub

    Private Sub CheckBox_addspace1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_addspace1.CheckedChanged
        ' The spacing option matters only alongside a before-name counter, so otherwise the
        ' preview is left alone.
        If (CheckBox_useconsnumsb4file.Checked = True) Or (CheckBox_useconslettersb4file.Checked = True) Then
            Populate_listbox2()


        End If
    End Sub

    Private Sub CheckBox_customendstring_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_customendstring.CheckedChanged
        Populate_listbox2()
    End Sub

    Private Sub CheckBox_useconsnumsafterfile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_useconsnumsafterfile.CheckedChanged

        If CheckBox_useconsnumsafterfile.Checked = True Then
            CheckBox_useconslettersafterfile.Checked = False
        End If
        Populate_listbox2()

    End Sub

    Private Sub CheckBox_useconslettersafterfile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_useconslettersafterfile.CheckedChanged

        If CheckBox_useconslettersafterfile.Checked = True Then
            CheckBox_useconsnumsafterfile.Checked = False
        End If
        Populate_listbox2()

    End Sub

    Private Sub NumericUpDown_beginconsecwithnum2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_beginconsecwithnum2.ValueChanged
        'catches value and changes number to letter string 

        If CheckBox_conslettercase2.Checked = False Then
            ' This mirrors the beginning-value handler, but for the after-name counter and its own
            ' preview box.
            TextBox_itlpreview2.Text = itl(Convert.ToInt32(NumericUpDown_beginconsecwithnum2.Value))
        Else
            TextBox_itlpreview2.Text = LCase(itl(Convert.ToInt32(NumericUpDown_beginconsecwithnum2.Value)))
        End If

        If CheckBox_useconsnumsafterfile.Checked = True Or CheckBox_useconslettersafterfile.Checked = True Then
            Populate_listbox2()
        End If

    End Sub

    Private Sub CheckBox_conslettercase2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_conslettercase2.CheckedChanged
        'changes letter case for beginning string letter
        If CheckBox_conslettercase2.Checked = True Then
            TextBox_itlpreview2.Text = LCase(TextBox_itlpreview2.Text)
        Else
            TextBox_itlpreview2.Text = UCase(TextBox_itlpreview2.Text)
        End If

        ' A case change affects only letters, so the preview is rebuilt only when after-name
        ' letters are on.
        If CheckBox_useconslettersafterfile.Checked = True Then
            Populate_listbox2()
        End If

    End Sub

    Private Sub NumericUpDown_padendingnums_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_padendingnums.ValueChanged
        If (NumericUpDown_padendingnums.Value = 1) Or (NumericUpDown_padendingnums.Value = 0) Then
            NumericUpDown_padendingnums.BackColor = Color.Gray
        Else
            NumericUpDown_padendingnums.BackColor = Color.FromKnownColor(KnownColor.Window)
        End If

        If CheckBox_useconsnumsafterfile.Checked = True Then
            Populate_listbox2()

        End If

    End Sub

    Private Sub CheckBox_addspace2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_addspace2.CheckedChanged

        ' The after-name spacing matters only when an after-name counter is active.
        If (CheckBox_useconsnumsafterfile.Checked = True) Or (CheckBox_useconslettersafterfile.Checked = True) Then
            Populate_listbox2()

        End If

    End Sub

    Private Sub buttonflipimageccw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonflipimageccw.Click

    End Sub

    Private Sub buttonflipimagecw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonflipimagecw.Click

    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

        ' The status line is refreshed on every selection change, including the bulk selection
        ' done by QuickRename.
        listview1statusupdate()

    End Sub

#Region "Context menu"

    Private Sub SizeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeToolStripMenuItem.Click
        ' Source-list detail columns are toggled by index: 1 size, 2 date, 3 modified date, 4
        ' read-only, 5 hidden, 6 system. The clicked menu item is passed along.
        togglelistview1details(1, sender)
    End Sub

    Private Sub DateToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateToolStripMenuItem.Click
        togglelistview1details(2, sender)
    End Sub

    Private Sub ModifiedDateToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModifiedDateToolStripMenuItem1.Click
        togglelistview1details(3, sender)
    End Sub

    Private Sub ReadOnlyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadOnlyToolStripMenuItem.Click
        togglelistview1details(4, sender)
    End Sub

    Private Sub HiddenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HiddenToolStripMenuItem.Click
        togglelistview1details(5, sender)
    End Sub

    Private Sub SystemToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SystemToolStripMenuItem.Click
        togglelistview1details(6, sender)
    End Sub


    Private Sub SizeToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeToolStripMenuItem2.Click
        ' The destination list uses the same index numbering as the source list, through its own
        ' toggle method.
        togglelistview2details(1, sender)
    End Sub

    Private Sub DateToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateToolStripMenuItem2.Click
        togglelistview2details(2, sender)
    End Sub

    Private Sub ModifiedDateToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModifiedDateToolStripMenuItem.Click
        togglelistview2details(3, sender)
    End Sub


    Private Sub ReadonlyToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadonlyToolStripMenuItem2.Click
        togglelistview2details(4, sender)
    End Sub

    Private Sub HiddenToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HiddenToolStripMenuItem2.Click
        togglelistview2details(5, sender)
    End Sub


    Private Sub SystemToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SystemToolStripMenuItem1.Click
        togglelistview2details(6, sender)
    End Sub

#End Region

    Private Sub CheckBox_applyfileattributes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_applyfileattributes.CheckedChanged

        ' The source attribute button is updated before the attribute group is enabled or
        ' disabled, and the preview is then rebuilt.
        disable_enable_sourceattributebutton()
        If CheckBox_applyfileattributes.Checked = True Then
            GroupBox_fileattributes.Enabled = True
        Else
            GroupBox_fileattributes.Enabled = False
        End If
        Populate_listbox2()


    End Sub

#End Region


    Private Sub RefresFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefresFileToolStripMenuItem.Click
        Populate_listbox1()
    End Sub

    Private Sub RefreshDestinationFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshDestinationFilesToolStripMenuItem.Click
        Populate_listbox2()
    End Sub

    Private Sub buttonexploresourcedir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExploreSourceDirectoryToolStripMenuItem.Click, buttonexploresourcedir.Click
        ' Explorer is opened only for non-empty text; whether the folder exists is not checked
        ' here.
        If (ComboBox_Source_Dir.Text <> String.Empty) And Not (ComboBox_Source_Dir.Text = Nothing) Then
            Open_Explorer(ComboBox_Source_Dir.Text)
        End If
    End Sub

    Private Sub buttonexploredestinationdir2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExploreDestinationDirectoryToolStripMenuItem1.Click, buttonexploredestinationdir2.Click
        If (ComboBox_Destination_dir.Text <> String.Empty) And Not (ComboBox_Destination_dir.Text = Nothing) Then
            Open_Explorer(ComboBox_Destination_dir.Text)
        End If

    End Sub

    Private Sub ComboBox_Source_Dir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_Source_Dir.Click
        ' The cached folder list is reloaded on every click, and the drop-down is then opened by
        ' code, so a single click both refreshes and shows it.
        Source_dir_cache_locations_load()
        ComboBox_Source_Dir.DroppedDown = True
    End Sub

    Private Sub ComboBox_Destination_dir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_Destination_dir.Click
        Destination_dir_cache_locations_load()
        ComboBox_Destination_dir.DroppedDown = True
    End Sub

    Private Sub ComboBox_Destination_dir_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_Destination_dir.DropDownClosed
        ' The box turns the error colour whenever the chosen text is not an existing directory,
        ' and the normal window colour otherwise.
        If My.Computer.FileSystem.DirectoryExists(ComboBox_Destination_dir.Text) Then ComboBox_Destination_dir.BackColor = Color.FromKnownColor(KnownColor.Window) Else ComboBox_Destination_dir.BackColor = My.Settings.ERRORCOLOR
    End Sub

    ''' <summary>
    ''' Monitoring counts as on exactly when Timer1 is enabled. The Boolean is returned boxed as
    ''' Object.
    ''' </summary>
    Public Function ismonitoron() As Object
        If Timer1.Enabled Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Reads its settings from Form2's default instance. The tick box value is in seconds, so 30
    ''' gives an interval of 30000 ms.
    ''' </summary>
    Public Sub startmonitor()

        Form2.buttonmonitorcontrol.Text = "Stop Monitor"
        Timer1.Enabled = True
        Timer1.Interval = Form2.NumericUpDownmonitorsourcedirtick.Value * 1000
        Timer1.Start()
        ' The window title shows the interval formatted by secondstominstring and the monitored
        ' source path wrapped in doubled apostrophes.
        Form2.Text = "< " & Form2.secondstominstring(Convert.ToInt32(Form2.NumericUpDownmonitorsourcedirtick.Value), False) & " > Monitoring ''" & ComboBox_Source_Dir.Text & "''"
        ' The tick value at the moment monitoring starts is kept in Tag, so later code can compare
        ' it with the current value.
        Form2.NumericUpDownmonitorsourcedirtick.Tag = Form2.NumericUpDownmonitorsourcedirtick.Value
        Timer2.Enabled = True
        Timer2.Start()
    End Sub


End Class
