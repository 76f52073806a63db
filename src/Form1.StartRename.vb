' Carries out a batch rename by pairing each entry of ListView1 with the entry at the same index
' in ListView2 and building full paths by joining the source or destination folder text with each
' item's text. When both folders are the same, each pair is renamed in place. Otherwise each pair
' is moved or copied. After an operation that does not throw, the code records an undo entry for
' files, writes log lines as the settings allow, optionally edits the file's contents, and applies
' attributes. Progress and the "Files Processed" counters advance for every item, whatever its
' outcome. When the monitor in Form2 is running, the consecutive-number start values are then
' advanced, and both lists are cleared.
Imports System.IO
Imports System.Threading
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Renames, moves or copies each file in ListView1 to the name at the same position in
    ''' ListView2, then clears both lists. When the source and destination folders match, files are
    ''' renamed in place. Otherwise they are moved or copied. In folder mode the same is done with the
    ''' listed folders.
    ''' </summary>
    Private Sub Start_Rename_Process()
        ' An empty ListView1 returns before the progress bar is shown. ListView2 is indexed by
        ' ListView1's positions, so it must hold at least as many items, and the progress maximum
        ' and batchcount are taken from ListView2.
        If ListView1.Items.Count <= 0 Then Exit Sub
        ToolStripProgressBar1.Visible = True
        ToolStripProgressBar1.Maximum = ListView2.Items.Count
        Dim batchcount As Integer = ListView2.Items.Count
        ' In folder mode the listed items are folders, so the folder calls are made instead.
        Dim folders As Boolean = My.Settings.FOLDERMODE
        ' The lambda captures the mode once, so the same existence check serves both branches for
        ' either files or folders.
        Dim exists As Func(Of String, Boolean) = Function(p) If(folders, My.Computer.FileSystem.DirectoryExists(p), My.Computer.FileSystem.FileExists(p))
        ' Chooses the in-place rename branch when the helper reports matching folders, and the
        ' move or copy branch otherwise.
        If aresourceanddestinationequal() Then

            For Each item In ListView1.Items

                Dim newname As String = ListView2.Items(ListView1.Items.IndexOf(item)).Text
                ' Paths are joined by plain concatenation, so the folder text must already end
                ' with a separator; "C:\a\" & "b.txt" gives "C:\a\b.txt".
                Dim targetpath As String = ComboBox_Destination_dir.Text & newname
                ' Another file already at the target name is left as it is, attributes too.
                Dim targettaken As Boolean = exists(targetpath) And Not item.Text = newname

                ' The skip branch is taken both for an unchanged name and for a new name already
                ' held by another item; for example, "a.txt"→"b.txt" with b.txt present is logged
                ' as "No changes".
                If (Not item.Text = ListView2.Items(ListView1.Items.IndexOf(item)).Text) And (Not targettaken) Then
                    Try
                        ' RenameFile and RenameDirectory take only a new name, not a path, so the
                        ' item stays in its folder; because the folders match here, targetpath
                        ' names the renamed item.
                        If folders Then My.Computer.FileSystem.RenameDirectory(ComboBox_Source_Dir.Text & item.Text, newname) Else My.Computer.FileSystem.RenameFile(ComboBox_Source_Dir.Text & item.Text, ListView2.Items(ListView1.Items.IndexOf(item)).Text)
                        ' The undo entry is written only after the rename returns without
                        ' throwing. Folder changes are not recorded, as undo knows only files.
                        If Not folders Then SAVERENAMETOUNDOLIST("R", ComboBox_Source_Dir.Text & item.Text, ComboBox_Destination_dir.Text & ListView2.Items(ListView1.Items.IndexOf(item)).Text)

                        If My.Settings("LOGFILERENAMES") = True Then logitem("Renamed File [" & ComboBox_Source_Dir.Text & item.Text & "]" & "      -      [" & ComboBox_Destination_dir.Text & ListView2.Items(ListView1.Items.IndexOf(item)).Text & "]")


                        ' The contents are edited through targetpath, the name after renaming, and
                        ' the returned flag only chooses which log line is written.
                        If CheckBox_internalfilechanges.Checked Then
                            Dim textreplaced As Boolean = changeinternalfileitems(targetpath, TextBox_findinfile.Text, TextBox_replaceinfile.Text, CheckBox_replaceentireline.Checked)
                            If My.Settings.LOGINTERNALCHANGES = True Then
                                If textreplaced Then
                                    logitem("Internal file change [" & ComboBox_Source_Dir.Text & item.Text & "]" & "      -      [Replaced ''" & TextBox_findinfile.Text & "'' with ''" & TextBox_replaceinfile.Text & "] " & If(CheckBox_replaceentireline.Checked, "(Entire line)", "(Replace matched text only)"))
                                Else
                                    logitem("Internal file change [" & ComboBox_Source_Dir.Text & item.Text & "]" & "      -      [''" & TextBox_findinfile.Text & "'' not found, (no internal changes made)")
                                End If
                            End If

                        End If
                    Catch ex As Exception
                        ' Each failure is caught per item, so one failed rename does not end the
                        ' batch, and the item is still counted as processed below.
                        If My.Settings.LOGFILEERRORS = True Then logitem("Error: Cannot rename [" & ComboBox_Source_Dir.Text & item.Text & "] to [" & targetpath & "] ->>" & ex.Message)
                    End Try
                    ' Refresh repaints the status strip at once, since the loop runs without
                    ' returning to the message loop.
                    StatusLabel.Text = "Renaming < " & item.Text & " >"
                    StatusStrip1.Refresh()
                Else
                    If My.Settings("LOGFILEERRORS") = True Then logitem("**Skip file rename [" & ComboBox_Source_Dir.Text & item.Text & "] (No changes to filename)")

                End If
                ' Runs for every item, whether it was renamed, left unchanged or failed, but
                ' not on another file that held the target name.
                If Not targettaken Then applyattributestofile(targetpath)
                ToolStripProgressBar1.Increment(1)
                ' The counter is read back from the label's own text: the first word plus one, so
                ' "4 Files Processed" becomes "5 Files Processed". The label must therefore begin
                ' with a number.
                labelstatuslistboxlog.Text = CDbl(Split(labelstatuslistboxlog.Text, " ")(0) + 1) & " Files Processed"
                ' An enabled Timer2 marks an active monitor, whose window shows its own copy of
                ' the counter.
                If Timer2.Enabled Then Form2.labelmonitorlog.Text = CDbl(Split(Form2.labelmonitorlog.Text, " ")(0) + 1) & " Files Processed"
            Next
        Else
            For Each item In ListView1.Items
                Dim newname As String = ListView2.Items(ListView1.Items.IndexOf(item)).Text
                Dim targetpath As String = ComboBox_Destination_dir.Text & newname
                ' Here any existing item at the target counts as taken, because source and
                ' destination folders differ.
                Dim targettaken As Boolean = exists(targetpath)
                ' Proceeds only when the source still exists and the target is free; either
                ' failing condition leads to the single skip message below.
                If exists(ComboBox_Source_Dir.Text & item.Text) And Not targettaken Then


                    ' Moves when the button text starts with "Move" or the monitor timer is
                    ' running, so a monitored batch always moves and never copies.
                    If buttoncopyormove.Text Like "Move*" Or Timer2.Enabled Then
                        StatusLabel.Text = "Moving & Renaming < " & item.Text & " >"
                        StatusStrip1.Refresh()
                        Try
                            ' Unlike the rename calls, MoveFile and MoveDirectory take the full
                            ' destination path.
                            If folders Then My.Computer.FileSystem.MoveDirectory(ComboBox_Source_Dir.Text & item.Text, targetpath) Else My.Computer.FileSystem.MoveFile(ComboBox_Source_Dir.Text & item.Text, targetpath)
                            ' The first argument records the kind of operation ("R", "M" or "C")
                            ' so the undo entry knows how to reverse it.
                            If Not folders Then SAVERENAMETOUNDOLIST("M", ComboBox_Source_Dir.Text & item.Text, targetpath)
                            If My.Settings("LOGFILERENAMES") = True Then logitem("Moved File [" & ComboBox_Source_Dir.Text & item.Text & "]" & "      -      [" & targetpath & "]")
                            If CheckBox_internalfilechanges.Checked Then
                                Dim textreplaced As Boolean = changeinternalfileitems(targetpath, TextBox_findinfile.Text, TextBox_replaceinfile.Text, CheckBox_replaceentireline.Checked)
                                If My.Settings.LOGINTERNALCHANGES = True Then
                                    If textreplaced Then
                                        logitem("Internal file change [" & targetpath & "]" & "      -      [Replaced ''" & TextBox_findinfile.Text & "'' with ''" & TextBox_replaceinfile.Text & "] " & If(CheckBox_replaceentireline.Checked, "(Entire line)", "(Replace matched text only)"))
                                    Else
                                        logitem("Internal file change [" & targetpath & "]" & "      -      [''" & TextBox_findinfile.Text & "'' not found, (no internal changes made)")
                                    End If
                                End If

                            End If
                        Catch ex As Exception
                            If My.Settings.LOGFILEERRORS = True Then logitem("Error: Cannot rename [" & ComboBox_Source_Dir.Text & item.Text & "] to [" & targetpath & "] ->>" & ex.Message)
                        End Try
                    Else


                        StatusLabel.Text = "Copying & Renaming < " & item.Text & " >"
                        StatusStrip1.Refresh()
                        Try
                            ' CopyFile is called without an overwrite flag, so an existing target
                            ' makes it throw, but the check above has already excluded that case.
                            If folders Then My.Computer.FileSystem.CopyDirectory(ComboBox_Source_Dir.Text & item.Text, targetpath) Else My.Computer.FileSystem.CopyFile(ComboBox_Source_Dir.Text & item.Text, targetpath)
                            If Not folders Then SAVERENAMETOUNDOLIST("C", ComboBox_Source_Dir.Text & item.Text, targetpath)
                            If My.Settings("LOGFILERENAMES") = True Then logitem("Copied File [" & ComboBox_Source_Dir.Text & item.Text & "]" & "      -      [" & targetpath & "]")
                            If CheckBox_internalfilechanges.Checked Then
                                Dim textreplaced As Boolean = changeinternalfileitems(targetpath, TextBox_findinfile.Text, TextBox_replaceinfile.Text, CheckBox_replaceentireline.Checked)
                                If My.Settings.LOGINTERNALCHANGES = True Then

                                    If textreplaced Then
                                        logitem("Internal file change [" & targetpath & "]" & "      -      [Replaced ''" & TextBox_findinfile.Text & "'' with ''" & TextBox_replaceinfile.Text & "] " & If(CheckBox_replaceentireline.Checked, "(Entire line)", "(Replace matched text only)"))
                                    Else
                                        logitem("Internal file change [" & targetpath & "]" & "      -      [''" & TextBox_findinfile.Text & "'' not found, (no internal changes made)")
                                    End If
                                End If

                            End If
                        Catch ex As Exception
                            If My.Settings.LOGFILEERRORS = True Then logitem("Error: Cannot rename [" & ComboBox_Source_Dir.Text & item.Text & "] to [" & targetpath & "] ->>" & ex.Message)
                        End Try

                    End If
                Else
                    If My.Settings("LOGFILEERRORS") = True Then logitem("**Skipped File [" & ComboBox_Source_Dir.Text & item.Text & "] (Destination file already exists or / Source File does not exist)")
                End If
                ' The same rule as the first loop applies: attributes are applied whenever the
                ' target was free before the step, whether the operation succeeded, failed or was
                ' skipped.
                If Not targettaken Then applyattributestofile(targetpath)
                ToolStripProgressBar1.Increment(1)
                ' The counter is updated in the same way as in the rename branch.
                labelstatuslistboxlog.Text = CDbl(Split(labelstatuslistboxlog.Text, " ")(0) + 1) & " Files Processed"
                If Timer2.Enabled Then Form2.labelmonitorlog.Text = CDbl(Split(Form2.labelmonitorlog.Text, " ")(0) + 1) & " Files Processed"
            Next

        End If
        ' A monitor button whose text contains "Stop" means monitoring is active. The start
        ' numbers are then advanced by the batch size so the next batch continues the sequence; a
        ' start of 1 with 5 items becomes 6.
        If Form2.buttonmonitorcontrol.Text Like "*Stop*" Then
            If (CheckBox_useconsnumsb4file.Checked = True Or CheckBox_useconslettersb4file.Checked = True) Then NumericUpDown_beginconsecwithnum1.Value = NumericUpDown_beginconsecwithnum1.Value + batchcount
            If (CheckBox_useconsnumsafterfile.Checked = True Or CheckBox_useconslettersafterfile.Checked = True) Then NumericUpDown_beginconsecwithnum2.Value = NumericUpDown_beginconsecwithnum2.Value + batchcount

        End If
        ' Both lists are cleared whatever the per-item results, so failed items must be listed
        ' again to retry.
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        GC.Collect()
        ' The bar is reset before it is hidden, so the next batch starts from zero.
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Visible = False
        StatusLabel.Text = "Rename Finished."
    End Sub

End Class
