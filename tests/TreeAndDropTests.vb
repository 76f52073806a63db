Imports System.IO
Imports Personal_Renamer

''' <summary>The directory tree, drag and drop, opening folders and the web site.</summary>
<Collection("UI")>
Public Class TreeAndDropTests

    ''' <summary>Opens the tree from its drive node down to the folder, one level at a time as a person clicks.</summary>
    Private Shared Function ExpandTo(f As Form1, folder As String) As TreeNode
        ' The root node is found by its tag "/", so this works only for absolute paths with
        ' forward slashes. Each deeper node is matched by the last part of its tag.
        Dim node = f.TreeView1.Nodes.Cast(Of TreeNode)().First(Function(n) CStr(n.Tag) = "/")
        ' Trimming the slashes leaves only folder names after Split. For example, "/tmp/prtest-x/"
        ' gives "tmp" and "prtest-x".
        For Each part In folder.Trim("/"c).Split("/"c)
            ' Each node is expanded before its children are searched, because a folder that has
            ' not been opened holds only a "Loading..." placeholder, as the tree test below shows.
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode)().First(Function(n) Path.GetFileName(CStr(n.Tag)) = part)
        Next
        ' The target node is expanded too, so that its children are loaded for the caller.
        node.Expand()
        Return node
    End Function

    Private Shared Function Names(node As TreeNode) As String()
        ' Names come from the tags rather than the node text and are sorted, so the order of the
        ' tree does not matter.
        Return node.Nodes.Cast(Of TreeNode)().Select(Function(n) Path.GetFileName(CStr(n.Tag))).OrderBy(Function(s) s).ToArray()
    End Function

    ''' <summary>Hands the data to the window's own drag handlers, as a file manager's drag does.</summary>
    Private Shared Function Drag(f As Form1, handler As String, data As DataObject) As DragEventArgs
        ' Position and key state are zero. Allowed effects are All and the current effect is None,
        ' so Effect changes only when a handler accepts the drag.
        Dim args As New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        UI.Raise(f, handler, args)
        ' Lets queued window messages run before the caller checks the results.
        Application.DoEvents()
        Return args
    End Function

    Private Shared Function FileDrop(ParamArray paths As String()) As DataObject
        Return New DataObject(DataFormats.FileDrop, paths)
    End Function

    ''' <summary>The source folder the window shows, with the backslash the drop appends read as a separator.</summary>
    Private Shared Function SourceFolder(f As Form1) As String
        ' For example, "/tmp/x/" plus the appended "\" becomes "/tmp/x//" and then "/tmp/x/".
        Return f.ComboBox_Source_Dir.Text.Replace("\", "/").Replace("//", "/")
    End Function

    ''' <summary>
    ''' Runs the body with a recording program of that name first on PATH (in place of a host this
    ''' machine lacks) and returns the argument lines it was started with, sorted.
    ''' </summary>
    Private Shared Function Calls(program As String, body As Action) As String()
        Dim bin = UI.NewFolder(), log = bin & "calls.txt", path = Environment.GetEnvironmentVariable("PATH")
        ' The script appends all of its arguments as one line to the log, quoted so that a path
        ' stays on that line.
        File.WriteAllText(bin & program, "#!/bin/sh" & vbLf & "echo ""$*"" >> '" & log & "'" & vbLf)
        ' The script is made executable, and the call waits so the script can run before the body
        ' starts.
        Process.Start("chmod", "+x " & bin & program).WaitForExit()
        ' Putting the folder first on PATH makes the recorder win over any other program of that
        ' name.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & path)
        Try
            body()
        Finally
            ' The old PATH comes back even when the body throws.
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
        ' The programs run on their own; wait until their lines stop coming.
        Dim count = -1, deadline = Now.AddSeconds(10)
        ' Polls every half second and stops once a count above zero repeats, or after ten seconds.
        ' If nothing is logged, it runs until the deadline.
        Do
            Threading.Thread.Sleep(500)
            Dim n = If(File.Exists(log), File.ReadAllLines(log).Length, 0)
            If n > 0 AndAlso n = count Then Exit Do
            count = n
        Loop Until Now > deadline
        ' Sorted because the programs run on their own, so their lines can arrive in any order.
        Return If(File.Exists(log), File.ReadAllLines(log), {}).OrderBy(Function(l) l).ToArray()
    End Function

    <Fact>
    Public Sub TreeOpensOneLevelAtATimeShowsInfoCollapsesAndRefreshes()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim dir = UI.NewFolder("a.txt", "b.txt")
                   Directory.CreateDirectory(dir & "sub1/inner")
                   Directory.CreateDirectory(dir & "sub2")
                   Dim node = ExpandTo(f, dir)
                   Assert.Equal({"sub1", "sub2"}, Names(node))
                   Dim sub1 = node.Nodes.Cast(Of TreeNode)().First(Function(n) CStr(n.Tag).EndsWith("sub1"))
                   ' A folder that has not been opened holds a single "Loading..." child until it
                   ' is expanded.
                   Assert.Equal("Loading...", sub1.Nodes.Cast(Of TreeNode)().Single().Text)
                   sub1.Expand()
                   Assert.Equal({"inner"}, Names(sub1))

                   f.TreeView1.SelectedNode = node
                   ' The pattern accepts either order of names, since the listing is unsorted, and
                   ' either line ending.
                   Assert.Equal("2 Files found", f.treeviewstatuslabel.Text)
                   Assert.Matches("^Folders: sub[12], sub[12], \.\.\.\.\r?\nFiles: [ab]\.txt, [ab]\.txt, \.\.\.\.$", f.TextBox_treeviewinfo.Text)
                   Assert.True(f.Panel_bottomtreeview.Visible)
                   f.TreeView1.SelectedNode = node.Nodes.Cast(Of TreeNode)().First(Function(n) CStr(n.Tag).EndsWith("sub2"))
                   Assert.Equal("0 Files found", f.treeviewstatuslabel.Text)
                   ' A folder with no files hides the info panel.
                   Assert.False(f.Panel_bottomtreeview.Visible)

                   f.buttoncollapsetreeview.PerformClick()
                   Assert.False(node.IsExpanded)
                   ' A folder is read once; a folder made later shows after Refresh.
                   Directory.CreateDirectory(dir & "sub3")
                   ' The folder was already read, so sub3 does not show when the tree is opened
                   ' again.
                   Assert.Equal({"sub1", "sub2"}, Names(ExpandTo(f, dir)))
                   ' Refresh reads the folders again, so sub3 appears on the next expand.
                   f.RefreshToolStripMenuItem.PerformClick()
                   Assert.Equal({"sub1", "sub2", "sub3"}, Names(ExpandTo(f, dir)))
               End Sub)
    End Sub

    <Fact>
    Public Sub TreeClosesAndReopensByButtonsAndMenus()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   f.buttonclosetreeview.PerformClick()
                   Assert.True(f.SplitContainer1.Panel1Collapsed)
                   Assert.True(f.buttonopentreeview.Visible)
                   f.buttonopentreeview.PerformClick()
                   Assert.False(f.SplitContainer1.Panel1Collapsed)
                   Assert.False(f.buttonopentreeview.Visible)
                   f.CloseDirectoryTreeToolStripMenuItem.PerformClick()
                   Assert.True(f.SplitContainer1.Panel1Collapsed)
                   f.ShowDirectoryTreeToolStripMenuItem.PerformClick()
                   Assert.False(f.SplitContainer1.Panel1Collapsed)
                   Assert.True(f.ShowDirectoryTreeToolStripMenuItem.Checked)
                   f.ShowDirectoryTreeToolStripMenuItem.PerformClick()
                   Assert.True(f.SplitContainer1.Panel1Collapsed)
                   Assert.False(f.ShowDirectoryTreeToolStripMenuItem.Checked)
                   ' Hiding the tree through the menu also clears the TREEVIEWON setting.
                   Assert.False(Personal_Renamer.My.Settings.TREEVIEWON)
               End Sub)
    End Sub

    <Fact>
    Public Sub TreeMenuSetsSourceAndDestination()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim src = UI.NewFolder("a.txt", "b.txt")
                   Dim dst = UI.NewFolder()
                   f.TreeView1.SelectedNode = ExpandTo(f, src)
                   f.SetCurrentSelectionAsSourceFolderToolStripMenuItem.PerformClick()
                   ' The folder selected in the tree becomes the source, and ListView1 lists its
                   ' files.
                   Assert.Equal(src, f.ComboBox_Source_Dir.Text)
                   Assert.Equal({"a.txt", "b.txt"}, UI.Sorted(f.ListView1))
                   f.TreeView1.SelectedNode = ExpandTo(f, dst)
                   f.SetCurrentSelectionAsDestinationFolderToolStripMenuItem.PerformClick()
                   Assert.Equal(dst, f.ComboBox_Destination_dir.Text)
                   ' ListView2 still shows the source's files after the destination changes.
                   Assert.Equal({"a.txt", "b.txt"}, UI.Sorted(f.ListView2))
               End Sub)
    End Sub

    <Fact>
    Public Sub DroppedFilesBecomeTheSourceAloneAndAreLogged()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim dir = UI.NewFolder("a.txt", "b.txt", "c.txt")
                   ' A plain text drag is refused, while a file drop is offered every effect.
                   Assert.Equal(DragDropEffects.None, Drag(f, "OnDragEnter", New DataObject(DataFormats.Text, "a.txt")).Effect)
                   Assert.Equal(DragDropEffects.All, Drag(f, "OnDragEnter", FileDrop(dir & "a.txt")).Effect)
                   ' Two of the three files are dropped, so only those two are listed and their
                   ' folder becomes the source.
                   Drag(f, "OnDragDrop", FileDrop(dir & "a.txt", dir & "c.txt"))
                   Assert.Equal(dir, SourceFolder(f))
                   Assert.Equal({"a.txt", "c.txt"}, UI.Sorted(f.ListView1))
                   Assert.Equal({"a.txt", "c.txt"}, UI.Sorted(f.ListView2))
                   Dim log = f.ListBox_log.Items.Cast(Of String)()
                   Assert.Contains(log, Function(l) l.StartsWith("Directory Drop: ["))
                   Assert.Contains("File Drop Success: [a.txt]", log)
                   Assert.Contains("File Drop Success: [c.txt]", log)
               End Sub)
    End Sub

    <Fact>
    Public Sub DroppedFolderBecomesTheSourceWithAllItsFilesUnloggedWhenLoggingIsOff()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   ' An earlier source holding x.txt is replaced by the dropped folder.
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, UI.NewFolder("x.txt"))
                   Personal_Renamer.My.Settings.LOGDRAGDROP = False
                   Dim dir = UI.NewFolder("a.txt", "b.txt")
                   ' The folder is given without its trailing separator, as a file manager hands
                   ' it over.
                   Drag(f, "OnDragDrop", FileDrop(dir.TrimEnd("/"c)))
                   Assert.Equal(dir, SourceFolder(f))
                   Assert.Equal({"a.txt", "b.txt"}, UI.Sorted(f.ListView1))
                   Assert.Equal({"a.txt", "b.txt"}, UI.Sorted(f.ListView2))
                   ' With LOGDRAGDROP off, no log line mentions a drop.
                   Assert.DoesNotContain(f.ListBox_log.Items.Cast(Of String)(), Function(l) l.Contains("Drop"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ExploreButtonsAndMenusOpenTheFolderInExplorer()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim src = UI.NewFolder("a.txt"), dst = UI.NewFolder()
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, src)
                   UI.TypeAndEnter(f.ComboBox_Destination_dir, dst)
                   f.TreeView1.SelectedNode = ExpandTo(f, dst)
                   ' Buttons and menu items pass the source and destination as typed. The tree
                   ' items pass the node's path without its trailing separator. The last click,
                   ' with nothing selected, adds no line, so six lines are expected.
                   Dim expected = {"/n," & src, "/n," & src, "/n," & dst, "/n," & dst, "/n," & dst.TrimEnd("/"c), "/n," & dst.TrimEnd("/"c)}
                   Assert.Equal(expected.OrderBy(Function(l) l),
                                Calls("Explorer.exe", Sub()
                                                          f.buttonexploresourcedir.PerformClick()
                                                          f.ExploreSourceDirectoryToolStripMenuItem.PerformClick()
                                                          f.buttonexploredestinationdir2.PerformClick()
                                                          f.ExploreDestinationDirectoryToolStripMenuItem1.PerformClick()
                                                          f.buttonexploretreenode.PerformClick()
                                                          f.ExploreCurrentSelectionToolStripMenuItem.PerformClick()
                                                          ' With no folder selected in the tree, nothing is opened.
                                                          f.TreeView1.SelectedNode = Nothing
                                                          f.ExploreCurrentSelectionToolStripMenuItem.PerformClick()
                                                      End Sub))
               End Sub)
    End Sub

    <Fact>
    Public Sub WebSiteItemsHandTheAddressToTheOpener()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   ' Both menu items hand the same address to xdg-open, so the recorder logs two
                   ' identical lines.
                   Assert.Equal({"http://www.product-store.example/", "http://www.product-store.example/"},
                                Calls("xdg-open", Sub()
                                                      f.EnterKeyToolStripMenuItem.PerformClick()
                                                      f.PurchaseOnlineToolStripMenuItem.PerformClick()
                                                  End Sub))
               End Sub)
    End Sub

End Class
