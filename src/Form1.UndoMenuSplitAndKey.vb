' Handles the main form's undo menu, service-monitor stop button, find-and-replace inside listed
' files, the list refreshes triggered by the split options, and the trial and key state. Undo
' entries live in My.Settings.UNDOLIST as "?"-separated records of the form "type>after>before".
' The menu is built from these records, and clicking an item passes its record index to
' UNDOARENAME. The trial timer counts ticks in My.Settings.amiworthyval and locks the form through
' disableme once the limit passes. enableme unlocks it again. On close, the counter is written to
' the registry and the undo list is discarded.
Imports System.IO, System.Globalization, Microsoft.Win32, System.Security.Cryptography, System.ComponentModel, System.Text.RegularExpressions


Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    Private Sub MenuUndo_Click(sender As System.Object, e As System.EventArgs) Handles MenuUndo.Click
        'when we click the undo tool icon, populate the context menu strip with list of undos
        If My.Settings.UNDOLIST <> String.Empty Then
            ContextMenuStripUNDO.Items.Clear()
            ' Records are split on "?", and each record is split on ">" into type, after-path and
            ' before-path; records of four characters or fewer are skipped.
            Dim undoitems As Object = Split(My.Settings.UNDOLIST, "?")
            For Each item In undoitems
                If Len(item.ToString) > 4 Then
                    Dim splititem = Split(CStr(item), ">")
                    Dim beforepath = splititem(2)
                    Dim afterpath = splititem(1)
                    Dim typeofundo = splititem(0)
                    Select Case typeofundo
                        Case "R"
                            ' The item's Name is "UNDOITEM-" plus the record's position found by
                            ' Array.IndexOf. If two records are identical, both items get the
                            ' first one's index.
                            ContextMenuStripUNDO.Items.Add("Renamed: " + My.Computer.FileSystem.GetName(beforepath) + " to " + My.Computer.FileSystem.GetName(afterpath)).Name = "UNDOITEM" + "-" + undoitems.indexof(undoitems, item).ToString
                        Case "C"
                            ContextMenuStripUNDO.Items.Add("Copied: " + My.Computer.FileSystem.GetName(beforepath) + " to " + My.Computer.FileSystem.GetName(afterpath)).Name = "UNDOITEM" + "-" + undoitems.indexof(undoitems, item).ToString
                        Case "M"
                            ContextMenuStripUNDO.Items.Add("Moved: " + My.Computer.FileSystem.GetName(beforepath) + " to " + My.Computer.FileSystem.GetName(afterpath)).Name = "UNDOITEM" + "-" + undoitems.indexof(undoitems, item).ToString
                    End Select
                    ' The menu is shown and then moved to the mouse position, so it opens where
                    ' the tool icon was clicked.
                    ContextMenuStripUNDO.Show()
                    ContextMenuStripUNDO.SetBounds(MousePosition.X, MousePosition.Y, ContextMenuStripUNDO.Width, ContextMenuStripUNDO.Height)
                End If
            Next

        End If
    End Sub
    Private Sub Form1_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'if we have selected to save settings to file on form shutdown, do that.
        If My.Settings.savesettingstofileonshutdown = True Then
            ' The file path comes from the same setting that names the file loaded at startup, so
            ' the next launch reads back what is saved here.
            saveallrenamesettings(My.Settings.settingsfiletoloadatstartup)
        End If
    End Sub

    Private Sub Button_form1stopservicemonitor_Click(sender As System.Object, e As System.EventArgs) Handles Button_form1stopservicemonitor.Click

        ' The button is hidden before the stop attempt, so it stays hidden even when stopping
        ' fails.
        Button_form1stopservicemonitor.Visible = False
        'check the status of the server, if started then stop it, else display message service isnt started.
        If form2.ServiceController1.Status <> ServiceProcess.ServiceControllerStatus.Stopped Then
            Try
                form2.ServiceController1.Stop()
                ' This blocks the UI thread until the service reports Stopped.
                form2.ServiceController1.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped)
            Catch ex As Exception
                MsgBox("Could not stop the Personal Renamer Monitor service. Probably Because its already stopped.")
            End Try
        ElseIf form2.ServiceController1.Status = ServiceProcess.ServiceControllerStatus.Stopped Then
            MsgBox("Personal Renamer Monitor Service is not running.")

        End If
    End Sub

    Private Sub Form1_VisibleChanged(sender As System.Object, e As System.EventArgs)
        ' This re-reads the monitor service state whenever the form's visibility changes.
        checkservicestatus()
    End Sub
    Private Sub ContextMenuStripUNDO_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStripUNDO.ItemClicked
        'the below converts undoitem- to the index number of the item being undone and undoes it.
        UNDOARENAME(CInt(Convert.ToSingle(Split(e.ClickedItem.Name, "-")(1))))
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)

    End Sub
    Private Sub TextBox_stringsplitchar_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_stringsplitchar.TextChanged, TextBox_splitstringitems.TextChanged, TextBox_newdelimeter.TextChanged
    End Sub

    Private Sub ToolStripButton_matchsourcedir_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_matchsourcedir.Click
        'when we click copy directory from source to dest combobox then make equal and refresh listbox.
        ComboBox_Destination_dir.Text = ComboBox_Source_Dir.Text

        Populate_listbox2()
    End Sub

    Private Sub Button_runinternalfilechangesnow_Click(sender As System.Object, e As System.EventArgs) Handles Button_runinternalfilechangesnow.Click


        ' This runs only when the list has at least one file and the find text is non-empty; the
        ' replace text may be empty.
        If ListView1.Items.Count > 0 And TextBox_findinfile.Text <> String.Empty Then
            Dim findtext = TextBox_findinfile.Text
            Dim replacetext = TextBox_replaceinfile.Text
            For Each item In ListView1.Items
                ' The source folder text is joined directly to the item text, so the folder must
                ' already end with a path separator for the path to be valid.
                changeinternalfileitems(ComboBox_Source_Dir.Text & item.text, findtext, replacetext, CheckBox_replaceentireline.Checked)
            Next
            ' The flag is set before Populate_listbox1 so the refresh uses the files already in
            ' ListView1.
            usefilesinlistview1 = True
            Populate_listbox1()
        End If
    End Sub


    Private Sub CheckBox_replaceinline_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_replaceinline.CheckedChanged
        ' These two handlers keep the boxes opposite. Checking this box clears the other, whose
        ' handler then sets this one to True. Because that value is unchanged, no further event
        ' fires and the loop stops.
        If CheckBox_replaceinline.Checked = True Then
            CheckBox_replaceentireline.Checked = False
        Else
            CheckBox_replaceentireline.Checked = True
        End If

    End Sub
    Private Sub CheckBox_replaceentireline_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_replaceentireline.CheckedChanged
        ' This mirrors CheckBox_replaceinline_CheckedChanged, so exactly one of the two boxes ends
        ' up checked.
        If CheckBox_replaceentireline.Checked = True Then
            CheckBox_replaceinline.Checked = False
        Else
            CheckBox_replaceinline.Checked = True
        End If


    End Sub




    Private Sub CheckBox_splitfilename_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_splitfilename.CheckedChanged
        Populate_listbox2()
    End Sub
    Private Sub TextBox_stringsplitchar_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_stringsplitchar.KeyPress
        'if we press enter after entering text into this text box
        'then refresh the list box

        If e.KeyChar = ChrW(Keys.Enter) Then
            Populate_listbox2()
        End If
    End Sub
    Private Sub TextBox_splitstringitems_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_splitstringitems.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Populate_listbox2()
        End If
    End Sub
    Private Sub TextBox_newdelimeter_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_newdelimeter.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Populate_listbox2()
        End If
    End Sub
    ''' <summary>
    ''' This locks every menu and panel so no rename can start, and DisableRenameStart is given the
    ''' expiry message.
    ''' </summary>
    Private Sub disableme()
        FileToolStripMenuItem.Enabled = False
        ViewToolStripMenuItem.Enabled = False
        OptionsToolStripMenuItem.Enabled = False
        RunToolStripMenuItem.Enabled = False

        ToolStrip1.Enabled = False
        SplitContainer2.Enabled = False
        Panel1.Enabled = False
        TreeView1.Enabled = False
        ListView1.Enabled = False
        ListView2.Enabled = False
        DisableRenameStart("Program trial has expired, purchase online @ www.product-store.example.")
    End Sub
    ''' <summary>
    ''' The unlocked flag and the key are stored in settings, and the timer is stopped, so the trial
    ''' countdown no longer runs.
    ''' </summary>
    Private Sub enableme(key As String)

        My.Settings.isthisworthy = True
        My.Settings.savedkey = key
        StatusLabel.Text = "Key Entered was Successful."
        Timerworthy.Stop()
        Timerworthy.Enabled = False
        FileToolStripMenuItem.Enabled = True
        ViewToolStripMenuItem.Enabled = True
        OptionsToolStripMenuItem.Enabled = True
        RunToolStripMenuItem.Enabled = True


        ToolStrip1.Enabled = True
        SplitContainer2.Enabled = True
        Panel1.Enabled = True
        TreeView1.Enabled = True
        ListView1.Enabled = True
        ListView2.Enabled = True
    End Sub
    Private Sub Timerworthy_Tick(sender As System.Object, e As System.EventArgs) Handles Timerworthy.Tick
        If My.Settings.isthisworthy = False Then
            ' The limit is 86400 ticks for each unit of My.Settings.tds. The counter goes up by
            ' one per tick and is persisted across runs through settings and the registry.
            Dim trialendtime = 86400 * My.Settings.tds
            My.Settings.amiworthyval = My.Settings.amiworthyval + 1
            If My.Settings.amiworthyval > trialendtime Then
                disableme()
                EnterKeyToolStripMenuItem.Text = "Trial Expired - Purchase Online"
            Else
                Dim trialtimeleft = trialendtime - My.Settings.amiworthyval
                Dim hl As Double = trialtimeleft
                ' Whole hours come from integer division. For example, with tds = 2 the limit is
                ' 172800; with 100000 ticks counted, 72800 remain, which gives 72800 \ 60 \ 60 =
                ' 20 hours.
                hl = CLng(trialtimeleft) \ 60 \ 60
                ' The days value also uses integer division, so 72800 ticks gives 0 and the label
                ' reads "20 Hours left(~0 Days)". Only a value of exactly 1 uses the singular "
                ' Day".
                trialtimeleft = CLng(trialtimeleft) \ 24 \ 60 \ 60
                trialtimeleft = Math.Round(trialtimeleft, 4, MidpointRounding.ToEven).ToString

                EnterKeyToolStripMenuItem.Text = "Trial: " & hl & " Hours left" & "(~" & trialtimeleft & (If(trialtimeleft = 1, " Day", " Days")) & ")" & " - Purchase Online"

            End If
        End If
    End Sub

    Private Sub EnterKeyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EnterKeyToolStripMenuItem.Click
        ' Entering a key from this menu item only opens the store page, the same as the purchase
        ' item.
        opensite("http://www.product-store.example/")
    End Sub
    Private Sub PurchaseOnlineToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PurchaseOnlineToolStripMenuItem.Click
        opensite("http://www.product-store.example/")
    End Sub
    ''' <summary>
    ''' Opens a web address. Mono on Linux finds an opener for an address but does not run it, so
    ''' the opener is then run by name.
    ''' </summary>
    Private Sub opensite(address As String)
        Try
            Process.Start(address)
        Catch ex As System.ComponentModel.Win32Exception
            ' Only a Win32Exception triggers the xdg-open fallback; any other exception from the
            ' first Process.Start propagates to the caller.
            Process.Start("xdg-open", address)
        End Try
    End Sub
    Private Sub Form1_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs)
    End Sub
    Private Sub Form1_FormClosed(sender As Object, e As System.EventArgs) Handles Me.FormClosed
        ' Clearing the undo list before saving means undo history never carries over to the next
        ' session.
        My.Settings.UNDOLIST = Nothing
        My.Settings.Save()
        If trialenabled = True Then
            ' When the trial is enabled, the tick counter is written as the "Default" value under
            ' the HKEY_CURRENT_USER root, alongside the copy saved in settings.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\", "Default", My.Settings.amiworthyval.ToString)
        End If
    End Sub

    Public Structure Pet
        Public Name As String
        Public Age As Integer
    End Structure
End Class
