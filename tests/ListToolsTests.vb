''' <summary>The source and destination list tools, the views and folder mode.</summary>
<Collection("UI")>
Public Class ListToolsTests

    ''' <summary>A fresh main window listing a new folder with these files.</summary>
    Private Shared Function Listing(ByRef dir As String, ParamArray files As String()) As Personal_Renamer.Form1
        ' ByRef hands the new folder path back to the caller, since the Shared function has no
        ' field to keep it in.
        Dim f = UI.Fresh()
        dir = UI.NewFolder(files)
        UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
        Return f
    End Function

    Private Shared Sub SelectOnly(list As ListView, ParamArray names As String())
        ' Every item is set, so items not named are deselected; matching is by exact text.
        For Each i As ListViewItem In list.Items
            i.Selected = names.Contains(i.Text)
        Next
        ' DoEvents lets the selection handlers update the status label and the enabled states
        ' before the asserts.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub RemovesOrKeepsTheSelectedSourceItemsWithCountsAndEnabling()
        UI.Run(Sub()
                   Dim dir As String = Nothing
                   Dim f = Listing(dir, "a.txt", "b.txt", "c.txt", "d.txt", "e.txt", "f.txt")
                   ' With nothing selected, the remove button and the keep-selected and advanced
                   ' menu entries start disabled.
                   Assert.Equal("6 Files.", f.Listview1status.Text)
                   Assert.False(f.Buttonremoveitemsfromlistview1.Enabled)
                   Assert.False(f.KeepSelectedFilesRemoveAllOthersToolStripMenuItem.Enabled)
                   Assert.False(f.AdvancedSourceFileOptionsToolStripMenuItem.Enabled)
                   SelectOnly(f.ListView1, "b.txt")
                   Assert.Equal("1 File selected.", f.Listview1status.Text)
                   Assert.True(f.Buttonremoveitemsfromlistview1.Enabled)
                   ' The delete-from-computer entry is only checked for enabling and is never
                   ' clicked, so no file is removed.
                   Assert.True(f.DeleteSelectedFilesFromMyComputerToolStripMenuItem.Enabled)
                   Assert.True(f.AdvancedSourceFileOptionsToolStripMenuItem.Enabled)
                   SelectOnly(f.ListView1, "b.txt", "f.txt")
                   Assert.Equal("2 Files selected.", f.Listview1status.Text)
                   ' Removing two rows drops them from both lists, keeps ListView2 row for row
                   ' with ListView1, and leaves b.txt on disk.
                   f.Buttonremoveitemsfromlistview1.PerformClick()
                   Assert.Equal({"a.txt", "c.txt", "d.txt", "e.txt"}, UI.Sorted(f.ListView1))
                   Assert.Equal(UI.Texts(f.ListView1), UI.Texts(f.ListView2))
                   Assert.Equal("4 Files.", f.Listview1status.Text)
                   Assert.False(f.Buttonremoveitemsfromlistview1.Enabled)
                   Assert.True(IO.File.Exists(dir & "b.txt"))

                   ' Keep-selected removes every other row from both lists.
                   Dim first = f.ListView1.Items(0).Text
                   SelectOnly(f.ListView1, first)
                   f.KeepSelectedFilesRemoveAllOthersToolStripMenuItem.PerformClick()
                   Assert.Equal({first}, UI.Texts(f.ListView1))
                   Assert.Equal({first}, UI.Texts(f.ListView2))
               End Sub)
    End Sub

    <Fact>
    Public Sub RemovesOrKeepsTheSelectedDestinationRowsWithTheirSourceRows()
        UI.Run(Sub()
                   Dim dir As String = Nothing
                   Dim f = Listing(dir, "a.txt", "b.txt", "c.txt", "d.txt", "e.txt", "f.txt")
                   ' Upper case makes the preview names differ from the source names, so the rows
                   ' are picked by their preview text, B.txt and D.txt.
                   f.CheckBox_filenameuppercase.Checked = True
                   Assert.False(f.Buttonremoveitemsfromlistview2.Enabled)
                   SelectOnly(f.ListView2, "B.txt", "D.txt")
                   Assert.Equal("2 Items selected.", f.Listview2status.Text)
                   Assert.True(f.KeepSelectedFilesremoveAllOthersToolStripMenuItem1.Enabled)
                   f.Buttonremoveitemsfromlistview2.PerformClick()
                   ' Removing preview rows also removes their source rows.
                   Assert.Equal({"a.txt", "c.txt", "e.txt", "f.txt"}, UI.Sorted(f.ListView1))
                   ' The names are one letter long, so upper-casing the first character gives the
                   ' same preview name the option produces.
                   Assert.Equal(UI.Texts(f.ListView1).Select(Function(t) UCase(t(0)) & t.Substring(1)), UI.Texts(f.ListView2))
                   ' The destination status says Items where the source status says Files.
                   Assert.Equal("4 Items.", f.Listview2status.Text)
                   Dim first = f.ListView1.Items(0).Text
                   ' The kept preview row is the first one, so the first source row is the one
                   ' kept.
                   f.ListView2.Items(0).Selected = True
                   f.KeepSelectedFilesremoveAllOthersToolStripMenuItem1.PerformClick()
                   Assert.Equal({first}, UI.Texts(f.ListView1))
                   Assert.Equal(1, f.ListView2.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub RefreshButtonsAndMenusReloadBothLists()
        UI.Run(Sub()
                   Dim dir As String = Nothing
                   Dim f = Listing(dir, "a.txt")
                   ' A file added after listing appears after the refresh button, and another
                   ' appears after the menu refresh.
                   IO.File.WriteAllText(dir & "b.txt", "b")
                   f.buttonrefreshsourcefiles.PerformClick()
                   Assert.Equal({"a.txt", "b.txt"}, UI.Sorted(f.ListView1))
                   IO.File.WriteAllText(dir & "c.txt", "c")
                   f.RefresFileToolStripMenuItem.PerformClick()
                   Assert.Equal(3, f.ListView1.Items.Count)
                   ' The preview is cleared by hand so each rebuild can be seen: the test-rename
                   ' button and the destination refresh both refill it to match ListView1.
                   f.ListView2.Items.Clear()
                   f.buttonlistview2testrenamer.PerformClick()
                   Assert.Equal(UI.Texts(f.ListView1), UI.Texts(f.ListView2))
                   f.ListView2.Items.Clear()
                   f.RefreshDestinationFilesToolStripMenuItem.PerformClick()
                   Assert.Equal(UI.Texts(f.ListView1), UI.Texts(f.ListView2))
               End Sub)
    End Sub

    <Fact>
    Public Sub ChangesTheSelectedFileNamesToUpperAndLowerCaseOnDisk()
        UI.Run(Sub()
                   Dim dir As String = Nothing
                   Dim f = Listing(dir, "Mixed.Txt", "other.txt")
                   SelectOnly(f.ListView1, "Mixed.Txt")
                   ' Only the selected file is renamed on disk, extension included, and both lists
                   ' follow.
                   f.ChangeSelectedSourceFilesToUppercaseToolStripMenuItem.PerformClick()
                   Assert.Equal({"MIXED.TXT", "other.txt"}, IO.Directory.GetFiles(dir).Select(Function(p) IO.Path.GetFileName(p)).OrderBy(Function(s) s).ToArray())
                   Assert.Equal({"MIXED.TXT", "other.txt"}, UI.Sorted(f.ListView1))
                   Assert.Equal(UI.Texts(f.ListView1), UI.Texts(f.ListView2))
                   f.ChangeSelectedSourceFilesToLowercaseToolStripMenuItem.PerformClick()
                   Assert.Equal({"mixed.txt", "other.txt"}, IO.Directory.GetFiles(dir).Select(Function(p) IO.Path.GetFileName(p)).OrderBy(Function(s) s).ToArray())
                   Assert.Equal(UI.Texts(f.ListView1), UI.Texts(f.ListView2))
               End Sub)
    End Sub

    <Fact>
    Public Sub SwitchesReadOnlyHiddenAndSystemForTheSelectedFiles()
        UI.Run(Sub()
                   Dim dir As String = Nothing
                   Dim f = Listing(dir, "a.txt", "b.txt")
                   ' Showing hidden and system items keeps the file listed after those flags are
                   ' set.
                   Personal_Renamer.My.Settings.showhiddenitems = True
                   Personal_Renamer.My.Settings.showsystemitems = True
                   SelectOnly(f.ListView1, "a.txt")
                   f.SelectedFilesReadOnlyONToolStripMenuItem.PerformClick()
                   Assert.True(New IO.FileInfo(dir & "a.txt").IsReadOnly)
                   Assert.False(New IO.FileInfo(dir & "b.txt").IsReadOnly)
                   ' Column positions come from the headers, so the asserts don't depend on column
                   ' order.
                   Dim ro = f.filereadonlyheader.Index
                   Assert.Equal("Yes", f.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "a.txt").SubItems(ro).Text)
                   Assert.Equal("No", f.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "b.txt").SubItems(ro).Text)
                   ' Turning read-only off updates the row as well as the file.
                   f.SelectedFilesReadOnlyOFFToolStripMenuItem.PerformClick()
                   Assert.False(New IO.FileInfo(dir & "a.txt").IsReadOnly)
                   Assert.Equal("No", f.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "a.txt").SubItems(ro).Text)
                   f.SelectedFilesHiddenONToolStripMenuItem.PerformClick()
                   f.SelectedFilesSystemONToolStripMenuItem.PerformClick()
                   Dim a = f.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "a.txt")
                   ' Linux keeps no hidden or system flag.
                   Assert.Equal("No", a.SubItems(f.filehiddenheader.Index).Text)
                   Assert.Equal("No", a.SubItems(f.filesystemheader.Index).Text)
                   f.SelectedFilesHiddenOFFToolStripMenuItem.PerformClick()
                   f.SelectedFilesSystemOFFToolStripMenuItem.PerformClick()
                   ' Both files stay listed after the flags are switched back.
                   Assert.Equal(2, f.ListView1.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub AppliesAttributeAndDateSettingsToTheSelectedFilesOnly()
        UI.Run(Sub()
                   Dim dir As String = Nothing
                   Dim f = Listing(dir, "a.txt", "b.txt")
                   ' The stamp is set as the modified date, with attributes on and read-only
                   ' ticked.
                   Dim stamp = New DateTime(2001, 2, 3, 4, 5, 6)
                   f.DateTimePicker_filemodified.Value = stamp
                   f.CheckBox_filemodifieddate.Checked = True
                   f.CheckBox_applyfileattributes.Checked = True
                   f.CheckBox_fileattributereadonly.Checked = True
                   SelectOnly(f.ListView1, "b.txt")
                   Assert.True(f.ApplyAttributeSettingsToSourceFilesToolStripMenuItem.Enabled)
                   ' The menu applies the settings to the selected b.txt only; a.txt keeps its
                   ' date and stays writable.
                   f.ApplyAttributeSettingsToSourceFilesToolStripMenuItem.PerformClick()
                   Assert.Equal(stamp, IO.File.GetLastWriteTime(dir & "b.txt"))
                   Assert.True(New IO.FileInfo(dir & "b.txt").IsReadOnly)
                   Assert.NotEqual(stamp, IO.File.GetLastWriteTime(dir & "a.txt"))
                   Assert.False(New IO.FileInfo(dir & "a.txt").IsReadOnly)
                   Dim b = f.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "b.txt")
                   Assert.Equal("Yes", b.SubItems(f.filereadonlyheader.Index).Text)
                   ' The date column shows the new stamp in DateTime.ToString form, and the
                   ' preview still matches the source list.
                   Assert.Equal(stamp.ToString, b.SubItems(f.filedateheader.Index).Text)
                   Assert.Equal(UI.Texts(f.ListView1), UI.Texts(f.ListView2))
               End Sub)
    End Sub

    <Fact>
    Public Sub ShowsThumbnailsWithTooltipsInLargeIconsAndTheChosenImageSize()
        UI.Run(Sub()
                   Dim dir As String = Nothing
                   Dim f = Listing(dir, "note.txt")
                   ' A real 20x10 PNG is saved after listing.
                   Using bmp As New Drawing.Bitmap(20, 10)
                       bmp.Save(dir & "pic.png", Drawing.Imaging.ImageFormat.Png)
                   End Using
                   ' Index 0 switches both lists to large icons and relists the folder, which is
                   ' how pic.png gets into the list.
                   f.comboboxlistviewtype.SelectedIndex = 0
                   Assert.Equal(View.LargeIcon, f.ListView1.View)
                   Assert.Equal(View.LargeIcon, f.ListView2.View)
                   Assert.Equal(2, f.ListView1.Items.Count)
                   Assert.True(f.ListView1.ShowItemToolTips)
                   ' Thumbnails are keyed by file name, and the tooltip carries the image width.
                   Assert.True(f.ImageListfiles1.Images.ContainsKey("pic.png"))
                   Dim pic = f.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "pic.png")
                   Assert.Contains("Width = 20", pic.ToolTipText)
                   ' Index 1 sets the 128x128 image size, both in the settings and in the image
                   ' list.
                   f.combobox_fileimagesize.SelectedIndex = 1
                   Assert.Equal(New Drawing.Size(128, 128), Personal_Renamer.My.Settings.fileimagesize)
                   Assert.Equal(New Drawing.Size(128, 128), f.ImageListfiles1.ImageSize)
                   ' Reloading the selected file after an attribute change rebuilds its thumbnail.
                   SelectOnly(f.ListView1, "pic.png")
                   f.SelectedFilesReadOnlyONToolStripMenuItem.PerformClick()
                   Assert.Contains("Width = 20", f.ListView1.SelectedItems(0).ToolTipText)
                   ' Index 2 gives small icons and index 1 gives details.
                   f.comboboxlistviewtype.SelectedIndex = 2
                   Assert.Equal(View.SmallIcon, f.ListView1.View)
                   f.comboboxlistviewtype.SelectedIndex = 1
                   Assert.Equal(View.Details, f.ListView1.View)
               End Sub)
    End Sub

    <Fact>
    Public Sub HidesAndShowsDetailsColumnsAndRestoresThemAtTheNextStart()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   ' Hiding Date in ListView1 and System in ListView2 sets those columns' width to
                   ' 0.
                   f.DateToolStripMenuItem.PerformClick()
                   f.SystemToolStripMenuItem1.PerformClick()
                   f.combobox_fileimagesize.SelectedIndex = 1
                   Assert.Equal(0, f.ListView1.Columns(2).Width)
                   Assert.False(f.DateToolStripMenuItem.Checked)
                   Assert.Equal(0, f.ListView2.Columns(6).Width)
                   ' The settings keep the shown columns as digits 1 to 6: ListView1 lacks 2, the
                   ' Date column, and ListView2 lacks 6, the System column; column 0 is never
                   ' listed.
                   Assert.Equal("13456", Personal_Renamer.My.Settings.listview1shownheaders)
                   Assert.Equal("12345", Personal_Renamer.My.Settings.listview2shownheaders)
                   ' Saving makes the next start read the same values back.
                   Personal_Renamer.My.Settings.Save()
                   Dim g = UI.NextStart()
                   ' The hidden columns, unchecked menu items and 128x128 size all come back,
                   ' while untouched columns stay visible.
                   Assert.Equal(0, g.ListView1.Columns(2).Width)
                   Assert.False(g.DateToolStripMenuItem.Checked)
                   Assert.True(g.SizeToolStripMenuItem.Checked)
                   Assert.Equal(0, g.ListView2.Columns(6).Width)
                   Assert.False(g.SystemToolStripMenuItem1.Checked)
                   Assert.NotEqual(0, g.ListView2.Columns(5).Width)
                   Assert.Equal("128x128", g.combobox_fileimagesize.Text)
                   Assert.Equal(New Drawing.Size(128, 128), Personal_Renamer.My.Settings.fileimagesize)
                   ' Clicking Date again gives the column a width and checks the item.
                   g.DateToolStripMenuItem.PerformClick()
                   Assert.NotEqual(0, g.ListView1.Columns(2).Width)
                   Assert.True(g.DateToolStripMenuItem.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub FolderModeListsFilteredSubfoldersWithPreviewAndFileModeBringsFilesBack()
        UI.Run(Sub()
                   Dim dir As String = Nothing
                   Dim f = Listing(dir, "f.txt")
                   IO.Directory.CreateDirectory(dir & "alpha")
                   IO.Directory.CreateDirectory(dir & "beta")
                   IO.File.WriteAllText(dir & "alpha/in.txt", "12345")
                   ' Folder mode sets FOLDERMODE, clears FILEMODE and lists the two subfolders
                   ' instead of f.txt.
                   f.Button_Folderrenamemode.PerformClick()
                   Assert.True(Personal_Renamer.My.Settings.FOLDERMODE)
                   Assert.False(Personal_Renamer.My.Settings.FILEMODE)
                   Assert.Equal({"alpha", "beta"}, UI.Sorted(f.ListView1))
                   f.CheckBox_useconsnumsafterfile.Checked = True
                   ' Folder names have no extension, so the number goes straight on the end:
                   ' alpha1 and beta2 in list order.
                   Assert.Equal(UI.Texts(f.ListView1).Select(Function(s, i) s & (i + 1).ToString).ToArray(), UI.Texts(f.ListView2))
                   Dim alpha = f.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "alpha")
                   ' Folder rows fill the flag and size columns too.
                   Assert.Equal("No", alpha.SubItems(f.filereadonlyheader.Index).Text)
                   Assert.NotEqual("", alpha.SubItems(f.fileSizeheader.Index).Text)
                   ' The wildcard filters folder names as well.
                   UI.TypeAndEnter(f.ComboBox_SourceDir_Wildcard, "al*")
                   Assert.Equal({"alpha"}, UI.Texts(f.ListView1))
                   ' File mode lists f.txt again even though "al*" was the last filter typed.
                   f.Button_filerenamemode.PerformClick()
                   Assert.True(Personal_Renamer.My.Settings.FILEMODE)
                   Assert.Equal({"f.txt"}, UI.Texts(f.ListView1))
                   ' Folder mode is saved and comes back at the next start, with the first column
                   ' titled Folder Name.
                   f.Button_Folderrenamemode.PerformClick()
                   Personal_Renamer.My.Settings.Save()
                   Dim g = UI.NextStart()
                   Assert.True(g.Button_Folderrenamemode.Checked)
                   Assert.Equal("Folder Name", g.ListView1.Columns(0).Text)
               End Sub)
    End Sub

End Class
