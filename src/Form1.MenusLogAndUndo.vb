' Handles the main form's menu, toolbar and folder-tree commands, writes the activity log, and
' records and reverses file operations through an undo list. Each undo record is a string of the
' form type>destination>source. The records are joined with "?" into the one setting
' My.Settings.UNDOLIST, newest first. SAVERENAMETOUNDOLIST adds records at the front, and
' UNDOARENAME takes one out and reverses the file operation it describes. Several handlers resize
' the source and destination combo boxes to fill their strips. The filter and attribute handlers
' refresh the rename preview through Populate_listbox2.
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes every current rename setting to a file the user chooses. The filter offers .ini
    ''' first, then .txt, then all files. Nothing is written when the dialog is cancelled.
    ''' </summary>
    Private Sub SaveCurrentSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCurrentSettingsToolStripMenuItem.Click
        'filedialog for save
        'save settings

        SaveFileDialog1.Filter = "INI files (*.ini)|*.ini|Text files (*.txt)|*.txt|All files (*.*)|*.*"
        ' With OverwritePrompt set, the dialog itself asks before replacing an existing file, so
        ' saveallrenamesettings needs no overwrite check of its own.
        SaveFileDialog1.OverwritePrompt = True
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim filename As String = SaveFileDialog1.FileName
            If filename <> String.Empty And filename <> Nothing Then
                saveallrenamesettings(filename)
            End If
        Else
            'cancel
        End If
    End Sub


    ''' <summary>
    ''' Loads rename settings from a file picked in OpenFileDialog1. It uses that dialog's existing
    ''' filter, and does nothing on cancel.
    ''' </summary>
    Private Sub LoadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            loadallrenamesettings(OpenFileDialog1.FileName)

        End If
    End Sub
    ''' <summary>
    ''' Sends one message to up to three places: the on-form log list, the log file named in
    ''' Textbox_logfilename, and the monitor list on Form2, which is only used while ismonitoron()
    ''' is true. Other handlers here call it in expert mode in place of a message box.
    ''' </summary>
    Public Sub logitem(ByVal stringtolog As String)

        ListBox_log.Items.Add(stringtolog)
        logitemtofile(stringtolog, Textbox_logfilename.Text)
        If ismonitoron() Then
            Form2.ListBox_monitorlog.Items.Add(stringtolog)
        End If
    End Sub
    ''' <summary>
    ''' Adds a record at the front of the undo list. The destination is stored before the source,
    ''' because undo acts on the file now at the destination. Example: ("R", "C:\a\old.txt",
    ''' "C:\a\new.txt") with UNDOLIST "M&gt;x&gt;y" gives
    ''' "R&gt;C:\a\new.txt&gt;C:\a\old.txt?M&gt;x&gt;y". The parameters are untyped, so any value is
    ''' joined as text. Nothing happens at all while the setting is Nothing.
    ''' </summary>
    Public Sub SAVERENAMETOUNDOLIST(ByVal Typeofrename, ByVal sourcestring, ByVal destinationstring)
        If My.Settings.UNDOLIST IsNot Nothing Then

            Dim arrayfromundo() As String
            Dim newundolist As String
            ' Split on an empty setting returns one empty item. That gives Count 1, so the new
            ' record is followed by a trailing "?". UNDOARENAME skips that empty item.
            arrayfromundo = Split(My.Settings.UNDOLIST, "?")
            ' The older records are kept only when this exact record is not already present and
            ' the list holds 1 to 20 items. The existing list therefore grows to at most 21
            ' records.
            If arrayfromundo.Contains(Typeofrename & ">" & destinationstring & ">" & sourcestring) = False And arrayfromundo.Count >= 1 And arrayfromundo.Count < 21 Then
                newundolist = Typeofrename & ">" & destinationstring & ">" & sourcestring
                For Each item As String In arrayfromundo
                    newundolist = newundolist & "?" & item
                Next
            Else
                ' In every other case, such as a duplicate record or a list of 21 or more items,
                ' the list is reset to just this one record.
                newundolist = Typeofrename & ">" & destinationstring & ">" & sourcestring

            End If
            My.Settings.UNDOLIST = newundolist
            ' Enables both undo controls, the toolbar button and the menu item, because a record
            ' now exists. UNDOARENAME disables them again once the list is empty.
            ButtonUndo.Enabled = True
            MenuUndo.Enabled = True

        End If
    End Sub
    ''' <summary>
    ''' undoindex is a zero-based index into the "?"-split list, where index 0 is the newest
    ''' record. An index past the end throws before anything is changed.
    ''' </summary>
    Public Sub UNDOARENAME(ByVal undoindex As Integer)
        ' Nothing is written back unless the list is non-empty. A Nothing setting compares equal
        ' to String.Empty here, so it takes the "nothing to undo" branch.
        If My.Settings.UNDOLIST <> String.Empty Then

            Dim arrayforundo() As String
            Dim newundolist As String = String.Empty
            arrayforundo = Split(My.Settings.UNDOLIST, "?")
            ' The chosen record is read before the filter loop, so every copy of it can be dropped
            ' by value rather than by position.
            Dim item As String = arrayforundo(undoindex)
            Dim splitstring() As String
            ' Field 0 is the type letter: R for rename, C for copy, M for move. Field 1 is the
            ' file to act on now, and field 2 is where it came from. A record with fewer than
            ' three fields makes the R and M cases throw, and the Try block reports that.
            splitstring = Split(arrayforundo(undoindex), ">")
            For Each it As String In arrayforundo
                ' Every item equal to the selected record is dropped, along with empty items left
                ' by a trailing "?". The others keep their order, newest first.
                If item <> it And it <> String.Empty Then
                    If newundolist <> String.Empty Then
                        newundolist = newundolist & "?" & it
                    Else
                        newundolist = it
                    End If
                End If
            Next
            ' Only a copy undo deletes a file, so only "C" asks for confirmation. Expert mode
            ' skips the prompt. Cancel keeps the record in the list.
            If splitstring(0) = "C" And My.Settings.IMANEXPERT = False Then
                If MsgBox("The item you have selected to UNDO is a COPY" & vbCr & "In this situation the copy will be deleted from your computer", MsgBoxStyle.OkCancel, "Confirm Delete") = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
            End If
            ' The shortened list is saved before the file operation runs. If the operation then
            ' fails, the record is still gone from the list; only the message below reports the
            ' failure.
            My.Settings.UNDOLIST = newundolist
            Try
                Select Case splitstring(0)

                    Case "R"
                        ' Renames the file at the destination path back to the source's file name,
                        ' in the destination's folder. Example: record
                        ' "R>C:\a\new.txt>C:\a\old.txt" renames C:\a\new.txt to old.txt.
                        My.Computer.FileSystem.RenameFile(splitstring(1), My.Computer.FileSystem.GetName(splitstring(2)))
                        logitem("UNDO a Rename: [" & splitstring(1) & "]  -  [" & My.Computer.FileSystem.GetName(splitstring(2)) & "] Renamed")
                    Case "C"
                        ' A copy left the source untouched, so undo only deletes the copied file
                        ' at the destination.
                        My.Computer.FileSystem.DeleteFile(splitstring(1))
                        logitem("UNDO a Copy: [" & splitstring(1) & "] Deleted")
                    Case "M"
                        ' Moves the file from its current place back to its original full path,
                        ' which may be in another folder.
                        My.Computer.FileSystem.MoveFile(splitstring(1), splitstring(2))
                        logitem("UNDO a Move: [" & splitstring(1) & "]  -  [" & splitstring(2) & "] Moved")

                End Select
            Catch ex As Exception
                MsgBox("Sorry, Personal Renamer was unable to Undo - " & ex.Message)
            End Try
            ' Reloads the source file list so it shows the file system after the undo.
            Populate_listbox1()

        Else
            MsgBox("Nothing was found to undo.")
            ' Disables both undo controls when there was nothing to undo, so they match the empty
            ' list.
            ButtonUndo.Enabled = False
            MenuUndo.Enabled = False
        End If
        ' Runs on every path. Once the last record is removed the list is empty, its length 0 is
        ' below 4, and both undo controls are disabled.
        If Len(My.Settings.UNDOLIST) < 4 Then

            ButtonUndo.Enabled = False
            MenuUndo.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Flips the setting for showing tips at startup and keeps the menu check mark equal to it.
    ''' </summary>
    Private Sub ShowTipsOnStartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowTipsOnStartToolStripMenuItem.Click
        If My.Settings.showtips = True Then
            My.Settings.showtips = False
            ShowTipsOnStartToolStripMenuItem.Checked = False
        Else
            My.Settings.showtips = True
            ShowTipsOnStartToolStripMenuItem.Checked = True
        End If
    End Sub


    Private Sub tooltipgo()

    End Sub


    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub HelpToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem2.Click
        Helpform.Show()
    End Sub

    ''' <summary>
    ''' Quick-renames only the selected files. The False argument is the opposite of the "all items"
    ''' calls below.
    ''' </summary>
    Private Sub buttonquickrenameselected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        QuickRename(False)
    End Sub

    Private Sub buttonquickrenameall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        QuickRename(True)
    End Sub

    Private Sub buttonstartrename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonstartrename.Click
        Start_Rename_Process()
    End Sub

    ''' <summary>
    ''' Rebuilds the rename preview from the current settings. The Test Rename menu item does the
    ''' same.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Populate_listbox2()
    End Sub

    Private Sub QuickRenameAllItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickRenameAllItemsToolStripMenuItem.Click
        QuickRename(True)
    End Sub


    ''' <summary>
    ''' Runs the quick-rename mode whose menu item is checked. If neither is checked, it reports
    ''' that, makes "all files" the saved default with its check mark set, and then renames all
    ''' files.
    ''' </summary>
    Private Sub buttonquickrename_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonquickrename.ButtonClick
        If AllFilesToolStripMenuItem.Checked = True Then
            QuickRename(True)
        ElseIf SelectedFilesToolStripMenuItem.Checked = True Then
            QuickRename(False)
        Else
            MsgBox("No default quickrename action has been assigned.")
            My.Settings.quickrenameallfilesdefault = True
            AllFilesToolStripMenuItem.Checked = True
            My.Settings.quickrenameselectedfilesdefault = False
            QuickRename(True)
        End If
    End Sub
    ''' <summary>
    ''' Keeps the two default quick-rename modes mutually exclusive. Clicking the checked item
    ''' clears it and checks "all files" instead. Clicking it while unchecked makes it the only
    ''' default. The settings and the check marks change together.
    ''' </summary>
    Private Sub SelectedFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectedFilesToolStripMenuItem.Click
        If SelectedFilesToolStripMenuItem.Checked = True Then
            My.Settings.quickrenameselectedfilesdefault = False
            SelectedFilesToolStripMenuItem.Checked = False
            My.Settings.quickrenameallfilesdefault = True
            AllFilesToolStripMenuItem.Checked = True
        Else
            My.Settings.quickrenameselectedfilesdefault = True
            SelectedFilesToolStripMenuItem.Checked = True
            My.Settings.quickrenameallfilesdefault = False
            AllFilesToolStripMenuItem.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the handler above. Clicking the checked "all files" item moves the default to
    ''' selected files, and clicking it while unchecked makes it the only default.
    ''' </summary>
    Private Sub AllFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllFilesToolStripMenuItem.Click
        If AllFilesToolStripMenuItem.Checked = True Then
            My.Settings.quickrenameallfilesdefault = False
            AllFilesToolStripMenuItem.Checked = False
            My.Settings.quickrenameselectedfilesdefault = True
            SelectedFilesToolStripMenuItem.Checked = True
        Else
            My.Settings.quickrenameallfilesdefault = True
            AllFilesToolStripMenuItem.Checked = True
            My.Settings.quickrenameselectedfilesdefault = False
            SelectedFilesToolStripMenuItem.Checked = False
        End If
    End Sub

    Private Sub TestRenameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestRenameToolStripMenuItem.Click
        Populate_listbox2()
    End Sub

    ''' <summary>
    ''' Stretches the source directory box to fill the strip after the wildcard box, the folder-up
    ''' button and a 12-pixel margin. Example: strip 600, wildcard 100, button 24 gives a width of
    ''' 600 - 100 - 24 - 12 = 464.
    ''' </summary>
    Private Sub MenuStrip3_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuStrip3.SizeChanged
        ComboBox_Source_Dir.Size = New Size(MenuStrip3.Size.Width - ComboBox_SourceDir_Wildcard.Size.Width - button_sourcedirup.Width - 12, ComboBox_Source_Dir.Size.Height)
    End Sub

    ''' <summary>
    ''' Sets the destination box to the toolbar width minus 60. When the copy/move button is
    ''' visible, the button's width is also taken off so the button stays in view.
    ''' </summary>
    Private Sub MenuStrip4_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuStrip4.MouseEnter
        If buttoncopyormove.Visible = True Then
            ComboBox_Destination_dir.Size = New Size(ToolStrip6.Size.Width - buttoncopyormove.Width - 60, ComboBox_Destination_dir.Size.Height)
        Else
            ComboBox_Destination_dir.Size = New Size(ToolStrip6.Size.Width - 60, ComboBox_Destination_dir.Size.Height)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same width rule on resize, when the copy/move button is shown or hidden, and while
    ''' text is typed.
    ''' </summary>
    Private Sub MenuStrip4_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuStrip4.SizeChanged, buttoncopyormove.VisibleChanged, ComboBox_Destination_dir.TextUpdate
        If buttoncopyormove.Visible = True Then
            ComboBox_Destination_dir.Size = New Size(ToolStrip6.Size.Width - buttoncopyormove.Width - 60, ComboBox_Destination_dir.Size.Height)
        Else
            ComboBox_Destination_dir.Size = New Size(ToolStrip6.Size.Width - 60, ComboBox_Destination_dir.Size.Height)
        End If
    End Sub

    ''' <summary>
    ''' Moving the splitter changes both strips, so both combo boxes are resized with the rules used
    ''' above.
    ''' </summary>
    Private Sub SplitContainer2_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer2.SplitterMoved
        ComboBox_Source_Dir.Size = New Size(MenuStrip3.Size.Width - ComboBox_SourceDir_Wildcard.Size.Width - button_sourcedirup.Width - 12, ComboBox_Source_Dir.Size.Height)

        If buttoncopyormove.Visible = True Then
            ComboBox_Destination_dir.Size = New Size(ToolStrip6.Size.Width - buttoncopyormove.Width - 60, ComboBox_Destination_dir.Size.Height)
        Else
            ComboBox_Destination_dir.Size = New Size(ToolStrip6.Size.Width - 60, ComboBox_Destination_dir.Size.Height)
        End If
    End Sub


    ''' <summary>
    ''' Shows details for the node under the pointer. The two handlers that follow clear and hide
    ''' that panel when the pointer or focus leaves the tree.
    ''' </summary>
    Private Sub TreeView1_NodeMouseHover(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseHoverEventArgs) Handles TreeView1.NodeMouseHover

        treeviewstatusupdate(e.Node)
    End Sub

    Private Sub TreeView1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeView1.MouseLeave
        TextBox_treeviewinfo.Clear()
        Panel_bottomtreeview.Visible = False
    End Sub

    Private Sub buttoncollapsetreeview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttoncollapsetreeview.Click
        TreeView1.CollapseAll()
    End Sub

    Private Sub SetFolderAsSourceDirectoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetFolderAsSourceDirectoryToolStripMenuItem.Click
        treeview1setsourcedir()
    End Sub


    ''' <summary>
    ''' A change to a date filter can change whether the source-attribute button is enabled, so that
    ''' is updated before the preview is rebuilt.
    ''' </summary>
    Private Sub CheckBox_filecreateddate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_filecreateddate.CheckedChanged
        disable_enable_sourceattributebutton()
        Populate_listbox2()
    End Sub

    Private Sub CheckBox_filemodifieddate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_filemodifieddate.CheckedChanged
        disable_enable_sourceattributebutton()
        Populate_listbox2()
    End Sub

    ''' <summary>
    ''' A new date only affects the preview while its check box is ticked, so otherwise the preview
    ''' is not rebuilt.
    ''' </summary>
    Private Sub DateTimePicker_filecreated_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker_filecreated.ValueChanged
        If CheckBox_filecreateddate.Checked = True Then
            Populate_listbox2()
        End If
    End Sub

    Private Sub DateTimePicker_filemodified_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker_filemodified.ValueChanged
        If CheckBox_filemodifieddate.Checked = True Then
            Populate_listbox2()
        End If
    End Sub

    ''' <summary>
    ''' Attribute check boxes only matter while "apply file attributes" is ticked, so otherwise the
    ''' preview stays as it is.
    ''' </summary>
    Private Sub CheckBox_fileattributereadonly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_fileattributereadonly.CheckedChanged
        If CheckBox_applyfileattributes.Checked = True Then
            Populate_listbox2()
        End If
    End Sub

    Private Sub CheckBox_fileattributehide_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_fileattributehide.CheckedChanged
        If CheckBox_applyfileattributes.Checked = True Then
            Populate_listbox2()
        End If
    End Sub

    Private Sub CheckBox_fileattributesystem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_fileattributesystem.CheckedChanged
        If CheckBox_applyfileattributes.Checked = True Then
            Populate_listbox2()
        End If
    End Sub

    ''' <summary>
    ''' This count is shared by two trim-left options, so the preview is refreshed if either one is
    ''' ticked. The trim-right handler below works the same way.
    ''' </summary>
    Private Sub NumericUpDown_trimstart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_trimstart.ValueChanged
        If Checkbox_filetrimleft.Checked = True Or Checkbox_filetrimleft2.Checked = True Then
            Populate_listbox2()
        End If
    End Sub

    Private Sub NumericUpDown_trimstart2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_trimstart2.ValueChanged
        If Checkbox_filetrimright.Checked = True Or Checkbox_filetrimright2.Checked = True Then
            Populate_listbox2()
        End If
    End Sub

    ''' <summary>
    ''' Applies the attribute and date settings to every file in the source list; the menu handler
    ''' below applies them only to the selected files. The source directory text is joined straight
    ''' onto each item name, so it must already end with a path separator.
    ''' </summary>
    Private Sub button_applyfileattribues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_applyfileattribues.Click, Button_applyattributestosrcfiles.Click
        ' Because the conditions are joined by Or, a non-empty list is enough to run the loop,
        ' even when no attribute or date option is ticked.
        If (ListView1.Items.Count > 0) Or CheckBox_applyfileattributes.Checked = True Or CheckBox_filecreateddate.Checked = True Or CheckBox_filemodifieddate.Checked = True Then

            For Each item As Object In ListView1.Items
                applyattributestofile(ComboBox_Source_Dir.Text & item.text)
            Next
            ' The flag is set before the reload is called.
            usefilesinlistview1 = True
            ' The reload rebuilds the preview from the changed files.
            Populate_listbox1()

        End If
    End Sub

    Private Sub ApplyAttributeSettingsToSourceFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyAttributeSettingsToSourceFilesToolStripMenuItem.Click
        If (ListView1.Items.Count > 0) Or CheckBox_applyfileattributes.Checked = True Or CheckBox_filecreateddate.Checked = True Or CheckBox_filemodifieddate.Checked = True Then

            For Each item As Object In ListView1.SelectedItems
                applyattributestofile(ComboBox_Source_Dir.Text & item.text)
            Next
            usefilesinlistview1 = True
            ' The reload rebuilds the preview from the changed files.
            Populate_listbox1()

        End If

    End Sub

    Private Sub CollapseAllFoldersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollapseAllFoldersToolStripMenuItem.Click
        TreeView1.CollapseAll()
    End Sub

    Private Sub ListView1_ColumnReordered(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnReorderedEventArgs) Handles ListView1.ColumnReordered

    End Sub

    Private Sub ListView2_ColumnReordered(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnReorderedEventArgs) Handles ListView2.ColumnReordered

    End Sub

    ''' <summary>
    ''' Opens the settings form and switches it to its second tab, index 1. The form is shown first,
    ''' so the tab change happens on a visible window.
    ''' </summary>
    Private Sub ColorsAndTransparencyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Form3.Show()
        Form3.Focus()
        Form3.TabControl1.SelectedIndex = 1

    End Sub

    Private Sub StartRenameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartRenameToolStripMenuItem.Click
        Start_Rename_Process()
    End Sub

    Private Sub CloseDirectoryTreeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseDirectoryTreeToolStripMenuItem.Click
        hidetreeview()
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        Form3.Show()
        Form3.Focus()

    End Sub

    ''' <summary>
    ''' Same width rules as the strip handlers, except the source box keeps a 24-pixel margin here
    ''' instead of 12. The two replacement list boxes and their remove buttons are also set to their
    ''' group box height minus 20.
    ''' </summary>
    Private Sub Form1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ComboBox_Source_Dir.Size = New Size(MenuStrip3.Size.Width - ComboBox_SourceDir_Wildcard.Size.Width - button_sourcedirup.Width - 24, ComboBox_Source_Dir.Size.Height)

        If buttoncopyormove.Visible = True Then
            ComboBox_Destination_dir.Size = New Size(ToolStrip6.Size.Width - buttoncopyormove.Width - 60, ComboBox_Destination_dir.Size.Height)
        Else
            ComboBox_Destination_dir.Size = New Size(ToolStrip6.Size.Width - 60, ComboBox_Destination_dir.Size.Height)
        End If

        ListBox_Replacechars1.Height = GroupBox_replacecharacters.Height - 20
        Button_removereplacementchars.Height = ListBox_Replacechars1.Height

        ListBox_replacementextensions.Height = GroupBox_replaceextension.Height - 20
        Button_removereplacementextensions.Height = ListBox_replacementextensions.Height
    End Sub

    ''' <summary>
    ''' Creates a subfolder under the selected tree node. Each node's Tag holds its full folder
    ''' path, and a node without one is refused. Right-clicking selects the node first (see
    ''' TreeView1_MouseClick), so the context menu acts on the node that was clicked.
    ''' </summary>
    Private Sub CreateNewFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateNewFolderToolStripMenuItem.Click
        Dim selectednode As TreeNode = TreeView1.SelectedNode
        If selectednode IsNot Nothing AndAlso Not (selectednode.Tag = Nothing) Then

            selectednode.Expand()

            ' InputBox returns an empty string on Cancel. That is treated as a cancel, and the
            ' cancel message appears only when expert mode is off.
            Dim newfoldername As String = InputBox("Please enter folder name", "Create New Folder", "")
            If newfoldername <> String.Empty Then
                Dim parentfolderpath = selectednode.Tag
                ' Back and forward slashes are removed so the name cannot reach into other
                ' folders. Example: "a/b" becomes "ab". The new node's text keeps the name as
                ' typed, while its Tag gets the cleaned path.
                Dim newfolderpath = parentfolderpath & "\" & Replace(Replace(newfoldername, "\", ""), "/", "")
                If (My.Computer.FileSystem.DirectoryExists(newfolderpath)) = False Then
                    Try
                        My.Computer.FileSystem.CreateDirectory(newfolderpath)
                        selectednode.Nodes.Add(newfoldername).Tag = newfolderpath
                        selectednode.Expand()
                    Catch ex As Exception
                        ' In expert mode errors go only to the log; otherwise they are shown in a
                        ' message box.
                        If My.Settings.IMANEXPERT = True Then
                            logitem(ex.Message)
                        Else
                            MsgBox(ex.Message)
                        End If
                    End Try

                Else
                    MsgBox("This folder already exists:" & vbCr & Replace(Replace(newfoldername, "\", ""), "/", ""))
                End If
            ElseIf My.Settings.IMANEXPERT = False Then
                MsgBox("Create New Folder canceled")
            End If

        Else
            Alert("Selection Error.", "NO folder selection found.")
        End If
    End Sub

    ''' <summary>
    ''' A right click does not select a tree node by itself, so the node under the pointer is
    ''' selected here before the context menu reads SelectedNode.
    ''' </summary>
    Private Sub TreeView1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseClick
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            TreeView1.SelectedNode = TreeView1.GetNodeAt(e.Location)
        End If
    End Sub

    Private Sub TreeView1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.Leave
        TextBox_treeviewinfo.Clear()
        Panel_bottomtreeview.Visible = False
    End Sub

    ''' <summary>
    ''' Deletes the selected node's folder and everything in it, and removes the node. The warning
    ''' counts only the folder's direct subfolders and files, not deeper levels.
    ''' </summary>
    Private Sub DeleteThisFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteThisFolderToolStripMenuItem.Click
        Dim selectednode As TreeNode = TreeView1.SelectedNode
        If selectednode IsNot Nothing AndAlso Not (selectednode.Tag = Nothing) Then
            Dim folder_to_delete_path As String = selectednode.Tag
            Dim dInfo As IO.DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(folder_to_delete_path)

            Dim messagetogo As String = "Are you sure you want to delete the directory:" & vbCr & dInfo.Name & vbCr & "This can not be undone!"
            If dInfo.GetDirectories.Count > 0 Then
                messagetogo = messagetogo & vbCr & dInfo.GetDirectories.Count.ToString & " Subfolder(s) will also be deleted."
            End If

            If dInfo.GetFiles.Count > 0 Then
                messagetogo = messagetogo & vbCr & dInfo.GetFiles.Count.ToString & " File(s) in this folder will also be deleted."
            End If

            ' Expert mode only asks Yes or No. Otherwise the user must type a confirmation word.
            If My.Settings.IMANEXPERT = True Then

                If MsgBox(messagetogo, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Try
                        ' The child nodes are first copied into a list with ToList. Removing nodes
                        ' from the live Nodes collection while looping over it would throw.
                        For Each node2 As TreeNode In selectednode.Nodes.Cast(Of TreeNode)().ToList()
                            node2.Remove()

                        Next
                        My.Computer.FileSystem.DeleteDirectory(folder_to_delete_path, FileIO.DeleteDirectoryOption.DeleteAllContents)
                        selectednode.Remove()
                    Catch ex As Exception
                        If My.Settings.IMANEXPERT = True Then
                            logitem(ex.Message)
                        Else
                            MsgBox(ex.Message)
                        End If
                    End Try
                End If
            Else

                messagetogo &= vbCr & "Type DELETE to continue."
                ' The typed text is upper-cased and matched with wildcards on both sides, so any
                ' input that contains "delete" in any letter case confirms the deletion.
                If UCase(InputBox(messagetogo, "Confirm Folder Delete!")) Like "*DELETE*" Then
                    Try
                        For Each node As TreeNode In selectednode.Nodes.Cast(Of TreeNode)().ToList()
                            node.Remove()

                        Next
                        ' The child nodes are removed before the directory is deleted. If the
                        ' delete throws, those nodes stay removed while the selected node remains
                        ' in the tree.
                        My.Computer.FileSystem.DeleteDirectory(folder_to_delete_path, FileIO.DeleteDirectoryOption.DeleteAllContents)
                        selectednode.Remove()
                    Catch ex As Exception
                        If My.Settings.IMANEXPERT = True Then
                            logitem(ex.Message)
                        Else
                            MsgBox(ex.Message)
                        End If
                    End Try
                End If
            End If

        End If
    End Sub

End Class
