''' <summary>
''' Checks that renaming a file or folder by editing its list label works and is logged, and that
''' undo takes renames back in the right order. Each test enters a new folder in the source box and
''' renames through a label edit, the quick rename button or direct SAVERENAMETOUNDOLIST calls. It
''' then compares the files on disk, the list rows, the log and the UNDOLIST setting. Records are
''' expected newest first, so the undo button takes the front one while the undo menu can pick any.
''' Being in the xUnit collection UI keeps these tests from running in parallel with the other
''' classes in that collection.
''' </summary>
<Collection("UI")>
Public Class ListRenameUndoTests

    <Fact>
    Public Sub EditingALabelRenamesTheFileLogsAndRecordsIt()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim dir = UI.NewFolder("a.txt", "b.txt")
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
                   Dim a = Item(f.ListView1, "a.txt")
                   ' An edit that goes through is expected to return False; the rejected empty
                   ' name below returns True.
                   Assert.False(EditLabel(f.ListView1, a, "new.txt"))
                   Assert.Equal({"b.txt", "new.txt"}, OnDisk(dir))
                   Assert.Equal("new.txt", a.Text)
                   Assert.Contains("Manual Rename: [" & dir & "a.txt] to [" & dir & "new.txt]", f.ListBox_log.Items.Cast(Of String))
                   ' The manual rename is recorded at the front of UNDOLIST as R, new path, old
                   ' path.
                   Assert.StartsWith("R>" & dir & "new.txt>" & dir & "a.txt", Personal_Renamer.My.Settings.UNDOLIST)
                   ' An empty name leaves the file and the label as they were.
                   Assert.True(EditLabel(f.ListView1, a, ""))
                   Assert.Equal({"b.txt", "new.txt"}, OnDisk(dir))
                   Assert.Equal("new.txt", a.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub EditingALabelInFolderModeRenamesTheFolder()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim dir = UI.NewFolder()
                   IO.Directory.CreateDirectory(dir & "old")
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
                   f.Button_Folderrenamemode.PerformClick()
                   Assert.False(EditLabel(f.ListView1, Item(f.ListView1, "old"), "new"))
                   ' GetDirectories returns full paths, hence dir & "new".
                   Assert.Equal({dir & "new"}, IO.Directory.GetDirectories(dir))
                   Assert.Equal({"new"}, UI.Texts(f.ListView1))
               End Sub)
    End Sub

    <Fact>
    Public Sub UndoTakesBackTheNewestRenameEachTimeUntilNoneIsLeft()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim dir = UI.NewFolder("a.txt", "b.txt", "c.txt")
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
                   Dim names = UI.Texts(f.ListView1)
                   ' renamed(i) is taken as the name quick rename gives names(i), in list order.
                   Dim renamed = Numbered(names)
                   f.buttonquickrename.PerformButtonClick()
                   ' The last file in the list was renamed last, so it comes back first.
                   For undone = 1 To 3
                       f.ButtonUndo.PerformClick()
                       ' After undo number k, the first 3 - k files keep their new names and the
                       ' rest are back; for k = 1 only the last file, renamed last, is restored.
                       Dim expected = renamed.Take(3 - undone).Concat(names.Skip(3 - undone)).OrderBy(Function(n) n, StringComparer.Ordinal)
                       Assert.Equal(expected, OnDisk(dir))
                       Assert.Equal(expected, UI.Texts(f.ListView1).OrderBy(Function(n) n, StringComparer.Ordinal))
                   Next
                   ' With no record left, both the button and the menu are disabled.
                   Assert.False(f.ButtonUndo.Enabled Or f.MenuUndo.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub UndoMenuListsTheRecordsAndUndoesTheClickedOne()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim dir = UI.NewFolder("a.txt", "b.txt", "c.txt")
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
                   Dim names = UI.Texts(f.ListView1)
                   Dim renamed = Numbered(names)
                   f.buttonquickrename.PerformButtonClick()
                   f.MenuUndo.PerformClick()
                   Dim menu = f.ContextMenuStripUNDO
                   ' The menu lists records newest first, for files 2, 1 and 0.
                   Assert.Equal({2, 1, 0}.Select(Function(i) "Renamed: " & names(i) & " to " & renamed(i)), menu.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                   ' Item 1 is file 1's record, so only the middle file goes back.
                   ClickMenuItem(menu, 1)
                   menu.Close()
                   Assert.Equal({renamed(0), names(1), renamed(2)}.OrderBy(Function(n) n, StringComparer.Ordinal), OnDisk(dir))
                   ' The undo button still takes back the newest of the two left.
                   f.ButtonUndo.PerformClick()
                   Assert.Equal({renamed(0), names(1), names(2)}.OrderBy(Function(n) n, StringComparer.Ordinal), OnDisk(dir))
               End Sub)
    End Sub

    <Fact>
    Public Sub UndoMovesAMoveBackAndDeletesACopyAtOnceInExpertMode()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim src = UI.NewFolder("copy.txt")
                   Dim dst = UI.NewFolder("copy.txt", "moved.txt")
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, src)
                   ' Records go in as kind, source, destination; C is a copy and M is a move, and
                   ' the M record is the newer one.
                   f.SAVERENAMETOUNDOLIST("C", src & "copy.txt", dst & "copy.txt")
                   f.SAVERENAMETOUNDOLIST("M", src & "moved.txt", dst & "moved.txt")
                   ' Undoing the move brings moved.txt back to the source, where the list shows
                   ' it, and leaves the copy alone.
                   f.ButtonUndo.PerformClick()
                   Assert.Equal({"copy.txt", "moved.txt"}, OnDisk(src))
                   Assert.Equal({"copy.txt"}, OnDisk(dst))
                   Assert.Contains("moved.txt", UI.Texts(f.ListView1))
                   ' Outside expert mode a copy is deleted only when confirmed; Cancel keeps it and its record.
                   Personal_Renamer.My.Settings.IMANEXPERT = False
                   UI.Answer("Cancel")
                   f.ButtonUndo.PerformClick()
                   Assert.Equal({"copy.txt"}, OnDisk(dst))
                   ' The copy record stays at the front for a later try.
                   Assert.StartsWith("C>" & dst & "copy.txt>", Personal_Renamer.My.Settings.UNDOLIST)
                   Personal_Renamer.My.Settings.IMANEXPERT = True
                   ' In expert mode the copy is deleted without a question; no record is left, so
                   ' Undo is disabled.
                   f.ButtonUndo.PerformClick()
                   Assert.Equal({"copy.txt", "moved.txt"}, OnDisk(src))
                   Assert.Empty(OnDisk(dst))
                   Assert.False(f.ButtonUndo.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub RenamesAreStillRecordedAfterTheProgramIsClosedAndStartedAgain()
        UI.Run(Sub()
                   ' A rename made after the first window is closed and a new start opens still
                   ' enables Undo and can be taken back.
                   UI.Fresh().Close()
                   Dim f = UI.NextStart()
                   Dim dir = UI.NewFolder("a.txt")
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
                   f.buttonquickrename.PerformButtonClick()
                   Assert.True(f.ButtonUndo.Enabled)
                   f.ButtonUndo.PerformClick()
                   Assert.Equal({"a.txt"}, OnDisk(dir))
               End Sub)
    End Sub

End Class
