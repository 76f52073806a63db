' Keeps the form's source list (ListView1), preview list (ListView2), directory tree and path
' combo boxes in step with each other and with the disk. Removal handlers delete rows, drop their
' images from ImageListfiles1 when view mode 2 is active, and then call the status updaters, which
' rewrite the count labels and switch the related menu items and buttons on or off. The source,
' wildcard and destination combo boxes rebuild the lists through Populate_listbox1 and
' Populate_listbox2 when Enter is pressed or a new entry is picked. The tree loads its subfolders
' only when a node is expanded, shows a short preview of the selected folder's contents, and can
' pass its path to either combo box. Renames made in the source list are applied to the disk,
' optionally logged, and file renames are saved to the undo list.
Imports System.IO
Imports System.Collections.Generic
Imports System.Collections.ObjectModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Listview Management"
    ''' <summary>
    ''' Rewrites the ListView1 status label and sets the enabled state of every selection-dependent
    ''' command. With no selection it shows the total, such as "1 File." or "7 Files.", and exits
    ''' early after turning those commands off. With a selection it shows the selected count
    ''' instead. disable_enable_sourceattributebutton is called in both branches, so it can read the
    ''' selection state these lines leave behind.
    ''' </summary>
    Private Sub listview1statusupdate()
        Dim listbox1selectedcount = ListView1.SelectedIndices.Count
        Dim listbox1itemcount = ListView1.Items.Count
        If Not listbox1selectedcount > 0 Then
            If listbox1itemcount = 1 Then
                Listview1status.Text = listbox1itemcount & " File."
            Else
                Listview1status.Text = listbox1itemcount & " Files."
            End If
            RemoveSelectedItemsToolStripMenuItem.Enabled = False
            QuickRenameToolStripMenuItem.Enabled = False
            DeleteSelectedFilesFromMyComputerToolStripMenuItem.Enabled = False
            KeepSelectedFilesRemoveAllOthersToolStripMenuItem.Enabled = False
            RemoveSelectedItemsToolStripMenuItem.Enabled = False
            Buttonremoveitemsfromlistview1.Enabled = False
            disable_enable_sourceattributebutton()
            AdvancedSourceFileOptionsToolStripMenuItem.Enabled = False
            Exit Sub
        Else
            If listbox1selectedcount = 1 Then
                Listview1status.Text = listbox1selectedcount & " File selected."
            Else
                Listview1status.Text = listbox1selectedcount & " Files selected."
            End If
            RemoveSelectedItemsToolStripMenuItem.Enabled = True
            ' Quick rename is only switched on while its textbox is not showing the error colour,
            ' so an invalid rename pattern cannot be started from the menu.
            If Not textboxquickrename.BackColor = My.Settings.ERRORCOLOR Then
                QuickRenameToolStripMenuItem.Enabled = True
            End If

            DeleteSelectedFilesFromMyComputerToolStripMenuItem.Enabled = True
            KeepSelectedFilesRemoveAllOthersToolStripMenuItem.Enabled = True
            RemoveSelectedItemsToolStripMenuItem.Enabled = True
            Buttonremoveitemsfromlistview1.Enabled = True
            AdvancedSourceFileOptionsToolStripMenuItem.Enabled = True
            disable_enable_sourceattributebutton()
        End If

    End Sub

    ''' <summary>
    ''' Does the same job as listview1statusupdate for ListView2, with "Item" wording and its own
    ''' three selection-dependent commands. It changes nothing that belongs to the source list.
    ''' </summary>
    Private Sub listview2statusupdate()
        Dim listbox2selectedcount = ListView2.SelectedIndices.Count
        Dim listbox2itemcount = ListView2.Items.Count
        If Not listbox2selectedcount > 0 Then
            If listbox2itemcount = 1 Then
                Listview2status.Text = listbox2itemcount & " Item."
            Else
                Listview2status.Text = listbox2itemcount & " Items."
            End If
            RemoveSelectedFilesToolStripMenuItem.Enabled = False
            KeepSelectedFilesremoveAllOthersToolStripMenuItem1.Enabled = False
            Buttonremoveitemsfromlistview2.Enabled = False
            Exit Sub
        Else
            If listbox2selectedcount = 1 Then
                Listview2status.Text = listbox2selectedcount & " Item selected."
            Else
                Listview2status.Text = listbox2selectedcount & " Items selected."
            End If
            RemoveSelectedFilesToolStripMenuItem.Enabled = True
            KeepSelectedFilesremoveAllOthersToolStripMenuItem1.Enabled = True
            Buttonremoveitemsfromlistview2.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' When removeselected is True, the selected rows are removed. When it is False, the selected
    ''' rows are kept and every other row is removed. In image view mode (index 2), each removed
    ''' row's image is also dropped from ImageListfiles1 by its ImageKey. Nothing happens unless at
    ''' least one row is selected, so "keep selected" can never empty the list by accident.
    ''' </summary>
    Public Sub removelistbox1selecteditems(ByVal removeselected As Boolean)
        If ListView1.SelectedItems.Count > 0 Then
            If removeselected = True Then
                For Each item As ListViewItem In ListView1.SelectedItems
                    item.Remove()
                    If comboboxlistviewtype.SelectedIndex = 2 Then
                        ImageListfiles1.Images.RemoveByKey(item.ImageKey)
                    End If
                Next
            Else
                ' A copy is walked, because removing items from the live collection skips the next one.
                For Each item As ListViewItem In ListView1.Items.Cast(Of ListViewItem)().ToList()
                    If item.Selected = False Then
                        item.Remove()
                        If comboboxlistviewtype.SelectedIndex = 2 Then
                            ImageListfiles1.Images.RemoveByKey(item.ImageKey)
                        End If
                    End If
                Next
            End If
            listview1statusupdate()
        End If
    End Sub

    ''' <summary>
    ''' Removes rows from the preview list and also the ListView1 row at the same index. This relies
    ''' on ListView2 holding exactly one row per ListView1 row, in the same order. Each image is
    ''' removed before the rows are, and the ListView1 row is found by the preview row's index
    ''' before that preview row itself is removed.
    ''' </summary>
    Public Sub removelistbox2selecteditems(ByVal removeselected As Boolean)
        If ListView2.SelectedItems.Count > 0 Then
            If removeselected = True Then
                For Each item As ListViewItem In ListView2.SelectedItems
                    If comboboxlistviewtype.SelectedIndex = 2 Then
                        ImageListfiles1.Images.RemoveByKey(item.ImageKey)
                    End If
                    ListView1.Items(ListView2.Items.IndexOf(item)).Remove()
                    item.Remove()
                Next
            Else
                ' Here a copy of the rows is walked, as in removelistbox1selecteditems, so
                ' removing unselected rows does not disturb the loop.
                For Each item As ListViewItem In ListView2.Items.Cast(Of ListViewItem)().ToList()
                    If item.Selected = False Then
                        If comboboxlistviewtype.SelectedIndex = 2 Then
                            ImageListfiles1.Images.RemoveByKey(item.ImageKey)
                        End If
                        ListView1.Items(ListView2.Items.IndexOf(item)).Remove()
                        item.Remove()
                    End If
                Next
            End If
            ' The source list's status is refreshed here because source rows were removed too. The
            ' callers then rebuild the preview list.
            listview1statusupdate()
        End If
    End Sub
#End Region
#Region "Form1 Controls"

#Region "Main Menu Button Handlers"
    Private Sub Button_browselogfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_browselogfile.Click
        setlogfilename()
    End Sub

    Private Sub buttonclosetreeview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonclosetreeview.Click
        hidetreeview()
    End Sub

    Private Sub ShowDirectoryTreeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowDirectoryTreeToolStripMenuItem.Click
        ' The TREEVIEWON setting records whether the tree is open, so this one menu item acts as a
        ' toggle.
        If My.Settings.TREEVIEWON = True Then
            hidetreeview()
        Else
            showtreeview()
        End If
    End Sub

    Private Sub ExploreCurrentSelectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExploreCurrentSelectionToolStripMenuItem.Click
        Dim currentnode As TreeNode = TreeView1.SelectedNode
        ' The Tag holds the folder path. A node without a Tag, such as a placeholder, triggers the
        ' alert instead of opening Explorer.
        If currentnode IsNot Nothing AndAlso Not currentnode.Tag = Nothing Then
            Open_Explorer(currentnode.Tag)
        Else
            Alert("Selection Error.", "Sorry NO Item Selection found.")
        End If
    End Sub

    Private Sub buttonopentreeview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonopentreeview.Click
        showtreeview()
    End Sub
#End Region

#Region "Treeview"

    ''' <summary>
    ''' Loads subfolders only when a node is expanded. A node whose only child is the "Loading..."
    ''' placeholder has not been filled yet, so the placeholder is cleared and AddAllFolders fills
    ''' it from the path in the node's Tag. Once filled, the node no longer matches this test, so
    ''' expanding it again does not reload it. The placeholder text must match exactly for this
    ''' check to work.
    ''' </summary>
    Private Sub TreeView1_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand
        If e.Node.Nodes.Count = 1 AndAlso e.Node.Nodes(0).Text = "Loading..." Then
            e.Node.Nodes.Clear()
            AddAllFolders(e.Node, e.Node.Tag)
        End If
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        treeviewstatusupdate(e.Node)
    End Sub

    ''' <summary>
    ''' Fills the tree's info box for a folder node. It lists the names of up to four subfolders and
    ''' up to four files, each list followed by "....", and puts the file count in the status label.
    ''' Each directory query is wrapped in its own Try, so an unreadable folder just leaves the
    ''' preview empty instead of raising an error.
    ''' </summary>
    Private Sub treeviewstatusupdate(nodeforinfo As TreeNode)
        TextBox_treeviewinfo.Clear()
        If Not nodeforinfo.Tag = Nothing Then
            Dim currentdirfolder As String = nodeforinfo.Tag
            Dim dirresults As ReadOnlyCollection(Of String) = Nothing
            Dim fileresults As ReadOnlyCollection(Of String) = Nothing
            Try
                dirresults = My.Computer.FileSystem.GetDirectories(currentdirfolder)
            Catch ex As Exception
            End Try
            Try
                fileresults = My.Computer.FileSystem.GetFiles(currentdirfolder)
                If fileresults.Count > 0 Then
                    treeviewstatuslabel.Text = fileresults.Count & " Files found"
                Else
                    treeviewstatuslabel.Text = "0 Files found"
                End If
            Catch ex As Exception
            End Try
            Try

                If dirresults.Count > 0 Then
                    Dim foldernamesandinfo As String = ""
                    ' Take(4) caps the preview. For example, a folder with ten subfolders and
                    ' three files shows four folder names and all three file names.
                    For Each currentpath As String In dirresults.Take(4)
                        Dim tempdirinfo As IO.DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(currentpath)
                        foldernamesandinfo = foldernamesandinfo & tempdirinfo.Name & ", "
                    Next
                    TextBox_treeviewinfo.Text = "Folders: " & foldernamesandinfo & "...."
                End If
                If fileresults.Count > 0 Then
                    Dim filenamesandinfo As String = ""
                    For Each currentpath As String In fileresults.Take(4)
                        Dim tempfileinfo As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(currentpath)
                        filenamesandinfo = filenamesandinfo & tempfileinfo.Name & ", "
                    Next
                    ' The "Files:" line goes on a new line only when a "Folders:" line was written
                    ' above it. Otherwise it starts the text.
                    If TextBox_treeviewinfo.Text Like "Folders: *" Then
                        TextBox_treeviewinfo.Text = TextBox_treeviewinfo.Text & vbNewLine & "Files: " & filenamesandinfo & "...."
                    Else
                        TextBox_treeviewinfo.Text = TextBox_treeviewinfo.Text & "Files: " & filenamesandinfo & "...."
                    End If

                End If
                ' The bottom panel is sized to four status-strip heights while there is something
                ' to show. It is hidden again for an empty folder.
                If dirresults.Count > 0 Or fileresults.Count > 0 Then
                    Panel_bottomtreeview.Visible = True
                    Panel_bottomtreeview.Height = treeviewstatusStrip.Height * 4
                Else

                    TextBox_treeviewinfo.Clear()
                    Panel_bottomtreeview.Visible = False
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub


#End Region

#Region "Toolstrip Button Handlers"
    Private Sub ToolStripButtonselectsourcedir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectSourceDirectoryToolStripMenuItem.Click, MenuToolStripButtonselectsourcedir.Click, ToolStripButtonselectsourcedir.Click
        setsourcedir()
    End Sub

    Private Sub ToolStripButtonselectdestinationdir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeDestinationDirectoryToolStripMenuItem.Click, MenuToolStripButtonselectdestinationdir.Click, ToolStripButtonselectdestinationdir.Click
        setdestinationdir()
    End Sub

    ''' <summary>
    ''' After the selected source rows are removed, the preview list is rebuilt only while the
    ''' destination panel is shown. The "keep selected" handler below rebuilds it every time.
    ''' </summary>
    Private Sub Buttonremoveitemsfromlistview1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveSelectedItemsToolStripMenuItem.Click, Buttonremoveitemsfromlistview1.Click
        If ListView1.SelectedIndices.Count > 0 Then
            removelistbox1selecteditems(True)
            If My.Settings.showdestinationpanel = True Then
                Populate_listbox2()
            End If
        End If
    End Sub
    Private Sub KeepSelectedFilesRemoveAllOthersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeepSelectedFilesRemoveAllOthersToolStripMenuItem.Click
        removelistbox1selecteditems(False)
        Populate_listbox2()
    End Sub

    ''' <summary>
    ''' Removing from the preview list also removes the matching source rows (see
    ''' removelistbox2selecteditems). The preview is then rebuilt from the source list that remains.
    ''' </summary>
    Private Sub Buttonremoveitemsfromlistview2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveSelectedFilesToolStripMenuItem.Click, Buttonremoveitemsfromlistview2.Click
        If ListView2.SelectedIndices.Count > 0 Then
            removelistbox2selecteditems(True)
            Populate_listbox2()
        End If
    End Sub

    Private Sub KeepSelectedFilesremoveAllOthersToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeepSelectedFilesremoveAllOthersToolStripMenuItem1.Click
        removelistbox2selecteditems(False)
        Populate_listbox2()
    End Sub
#End Region

#Region "Combobox SourceDir_Wildcard Handlers"
    ''' <summary>
    ''' The wildcard history is reloaded each time the drop-down opens, so it reflects the latest
    ''' saved filters.
    ''' </summary>
    Private Sub ComboBox_SourceDir_Wildcard_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_SourceDir_Wildcard.DropDown
        filter_history_load()
    End Sub
    Private Sub ComboBox_SourceDir_Wildcard_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox_SourceDir_Wildcard.KeyPress
        ' ChrW(Keys.Enter) is the carriage-return character, so pressing Enter in the box applies
        ' the typed filter at once.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Populate_listbox1()
        End If
    End Sub
    Private Sub ComboBox_SourceDir_Wildcard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_SourceDir_Wildcard.SelectedIndexChanged
        Populate_listbox1()
    End Sub
#End Region

#Region "Listview Mouse Handlers"
    ''' <summary>
    ''' Applies an in-place rename from ListView1 to the disk. In FILEMODE it renames a file,
    ''' otherwise a folder. Paths are built by joining the source combo text directly to the item
    ''' name, so that text is expected to end with a directory separator. Any failure, existing
    ''' target or empty label sets CancelEdit, so the row keeps its old text. In VB a Nothing string
    ''' compares equal to an empty one, so both tests here reject a label that is empty or was left
    ''' unchanged.
    ''' </summary>
    Private Sub ListView1_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles ListView1.AfterLabelEdit
        If e.Label <> Nothing Or e.Label <> String.Empty Then
            If My.Settings.FILEMODE = True Then
                If My.Computer.FileSystem.FileExists(ComboBox_Source_Dir.Text & e.Label) = False Then
                    Try

                        ' The old path comes from the focused item's text, which still holds the
                        ' name from before the edit, while e.Label holds the new name.
                        My.Computer.FileSystem.RenameFile(ComboBox_Source_Dir.Text & sender.focuseditem.text, e.Label)
                        ' The rename is recorded as "R" with its old and new full paths. This
                        ' happens only after RenameFile succeeds, so a failed rename leaves no
                        ' undo entry.
                        SAVERENAMETOUNDOLIST("R", ComboBox_Source_Dir.Text & sender.focuseditem.text, ComboBox_Source_Dir.Text & e.Label)
                        If My.Settings.LOGFILERENAMES = True Then
                            logitem("Manual Rename: [" & ComboBox_Source_Dir.Text & sender.focuseditem.text & "] to [" & ComboBox_Source_Dir.Text & e.Label & "]")
                        End If
                    Catch ex As Exception
                        e.CancelEdit = True
                        ' With IMANEXPERT on, errors go to the log instead of a message box.
                        If My.Settings.IMANEXPERT = True Then
                            logitem(ex.Message)
                        Else
                            MsgBox(ex.Message)
                        End If
                    End Try
                Else
                    e.CancelEdit = True
                    MsgBox("File """ & e.Label & """ Already Exists")
                End If
            Else
                'folderselected
                If My.Computer.FileSystem.DirectoryExists(ComboBox_Source_Dir.Text & e.Label) = False Then
                    Try
                        My.Computer.FileSystem.RenameDirectory(ComboBox_Source_Dir.Text & sender.focuseditem.text, e.Label)

                        If My.Settings.LOGFILERENAMES = True Then
                            logitem("Manual Rename: [" & ComboBox_Source_Dir.Text & sender.focuseditem.text & "] to [" & ComboBox_Source_Dir.Text & e.Label & "]")
                        End If
                    Catch ex As Exception
                        e.CancelEdit = True
                        If My.Settings.IMANEXPERT = True Then
                            logitem(ex.Message)
                        Else
                            MsgBox(ex.Message)
                        End If
                    End Try

                Else
                    e.CancelEdit = True
                    MsgBox("Folder """ & e.Label & """ Already Exists")
                End If
            End If
        Else
            e.CancelEdit = True
        End If
        ' CancelEdit is still False only when the disk rename succeeded, so the row text is
        ' updated to match. The preview is then rebuilt, but only while the destination panel is
        ' visible and already has rows.
        If e.CancelEdit = False Then '''successful rename !
            sender.focuseditem.text = e.Label
            If My.Settings.showdestinationpanel And ListView2.Items.Count > 0 = True Then
                Populate_listbox2()
            End If
        End If
    End Sub
#End Region

#Region "ComboBox Source_Dir Handlers"
    Private Sub ComboBox_Source_Dir_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Source_Dir.DropDownClosed
        ' When the drop-down closes, the path is checked against the disk, and the error colour
        ' marks a folder that does not exist. Opening the drop-down again resets the colour to the
        ' normal window colour.
        If My.Computer.FileSystem.DirectoryExists(ComboBox_Source_Dir.Text) = True Then
            ComboBox_Source_Dir.BackColor = Color.FromKnownColor(KnownColor.Window)
        Else
            ComboBox_Source_Dir.BackColor = My.Settings.ERRORCOLOR
        End If
    End Sub

    Private Sub ComboBox_Source_Dir_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox_Source_Dir.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Populate_listbox1()
        End If
    End Sub

    Private Sub ComboBox_Source_Dir_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Source_Dir.SelectedIndexChanged
        Populate_listbox1()
    End Sub
    Private Sub ComboBox_Source_Dir_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Source_Dir.DropDown
        ' The cached source locations are reloaded before the list opens, and any earlier error
        ' colour is cleared.
        Source_dir_cache_locations_load()
        ComboBox_Source_Dir.BackColor = Color.FromKnownColor(KnownColor.Window)
    End Sub
#End Region

#Region "combobox 2 Handlers"

    Private Sub ComboBox_Destination_dir_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Destination_dir.DropDown
        ' This mirrors the source drop-down: the cached destinations are reloaded and the error
        ' colour is cleared.
        Destination_dir_cache_locations_load()
        ComboBox_Destination_dir.BackColor = Color.FromKnownColor(KnownColor.Window)
    End Sub
#Region "combobox listbox2 handlers"

    Private Sub ComboBox_Destination_dir_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox_Destination_dir.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Populate_listbox2()
        End If
    End Sub
    Private Sub ComboBox_Destination_dir_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Destination_dir.SelectedIndexChanged
        Populate_listbox2()
    End Sub

#End Region
#End Region
#Region "Combobox Listview Type Handlers"
    ''' <summary>
    ''' The combo index is used directly as the View enum value, so the entries must follow the
    ''' enum's order. Index 0 (LargeIcon) enables the image-size label, and index 1 (Details)
    ''' enables the column-option buttons. Other indices leave those three controls as they were.
    ''' The usefilesinlistview1 flag is set only when more than one row is listed, but the list is
    ''' repopulated in both cases.
    ''' </summary>
    Private Sub comboboxlistviewtype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboboxlistviewtype.SelectedIndexChanged
        ListView1.View = comboboxlistviewtype.SelectedIndex
        ListView2.View = comboboxlistviewtype.SelectedIndex
        If comboboxlistviewtype.SelectedIndex = 0 Then
            LabelImagesize1.Enabled = True
            buttonviewdetailoptions1.Enabled = False
            buttonviewdetailoptions2.Enabled = False
        ElseIf comboboxlistviewtype.SelectedIndex = 1 Then
            LabelImagesize1.Enabled = False
            buttonviewdetailoptions1.Enabled = True
            buttonviewdetailoptions2.Enabled = True
        End If
        If ListView1.Items.Count > 1 Then
            usefilesinlistview1 = True
            Populate_listbox1()
        Else
            Populate_listbox1()
        End If
    End Sub
#End Region
#Region "Right Click Menu Handlers"
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Settings are saved before the form closes, so toggles such as TREEVIEWON and the image
        ' size persist.
        My.Settings.Save()
        GC.Collect()
        Close()
    End Sub
    Private Sub SetCurrentSelectionAsSourceFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetCurrentSelectionAsSourceFolderToolStripMenuItem.Click
        treeview1setsourcedir()
    End Sub
    Private Sub SetCurrentSelectionAsDestinationFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetCurrentSelectionAsDestinationFolderToolStripMenuItem.Click
        treeview1setdestinationdir()
    End Sub

    Private Sub buttontreeview1setsourcefolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        treeview1setsourcedir()

    End Sub
    ''' <summary>
    ''' The path is only accepted when it is non-empty and exists on disk. The source list is then
    ''' rebuilt from it.
    ''' </summary>
    Public Sub treeview1setsourcedir()
        If TreeView1.SelectedNode Is Nothing = False Then
            ' A node without a Tag (the "Loading..." placeholder) gives Nothing, which fails the test below.
            Dim selectedpath As String = CStr(TreeView1.SelectedNode.Tag)
            If selectedpath <> String.Empty And My.Computer.FileSystem.DirectoryExists(selectedpath) = True Then
                ComboBox_Source_Dir.Text = TreeView1.SelectedNode.Tag.ToString
                Populate_listbox1()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the source setter, this only requires a non-empty node text and Tag, and does not
    ''' check that the folder exists before rebuilding the preview.
    ''' </summary>
    Public Sub treeview1setdestinationdir()
        If TreeView1.SelectedNode Is Nothing = False Then
            If TreeView1.SelectedNode.Text <> Nothing AndAlso CStr(TreeView1.SelectedNode.Tag) <> String.Empty Then
                ComboBox_Destination_dir.Text = TreeView1.SelectedNode.Tag.ToString
                Populate_listbox2()
            End If
        End If

    End Sub
    Private Sub buttontreeview1setdestinationfolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        treeview1setdestinationdir()

    End Sub
#End Region
    Private Sub StatusLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusLabel.Click

    End Sub

    ''' <summary>
    ''' Reads the size from text in the form "WidthxHeight". For example, "64x48" splits into "64"
    ''' and "48", which VB converts to a width of 64 and a height of 48. The text must contain an
    ''' "x" with a whole number on each side. The new size is saved to settings, and the source list
    ''' is rebuilt only in LargeIcon view (index 0), the only view that uses it.
    ''' </summary>
    Private Sub combobox_fileimagesize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combobox_fileimagesize.SelectedIndexChanged
        Dim sizearray = Split(combobox_fileimagesize.Text, "x")
        Dim newsize As New Size
        newsize.Width = sizearray(0)
        newsize.Height = sizearray(1)
        My.Settings.fileimagesize = newsize
        If comboboxlistviewtype.SelectedIndex = 0 Then
            If ListView1.Items.Count > 1 Then
                usefilesinlistview1 = True
                Populate_listbox1()
            Else
                Populate_listbox1()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The status is refreshed when focus leaves the list, so the counts and enabled commands are
    ''' correct even after a selection change that raised no other event.
    ''' </summary>
    Private Sub ListView1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Leave
        listview1statusupdate()
    End Sub

    Private Sub ListView2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.Leave
        listview2statusupdate()
    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged
        listview2statusupdate()
    End Sub

    Private Sub buttoncopyormove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttoncopyormove.Click
        ' Text starting with "Copy" switches to "Move to:", and any other text switches back to
        ' "Copy to:", so each click flips between the two modes.
        If buttoncopyormove.Text Like "Copy*" = True Then
            buttoncopyormove.Text = "Move to:"
        Else
            buttoncopyormove.Text = "Copy to:"
        End If
    End Sub

#End Region

End Class
