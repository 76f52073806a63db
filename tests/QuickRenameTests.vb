''' <summary>Steps a person takes on the quick rename bar, the source list and the undo menu.</summary>
Friend Module QuickRenameSteps
    ''' <summary>The names of the files in a folder, sorted.</summary>
    Function OnDisk(dir As String) As String()
        ' Names are sorted with an ordinal comparison, so expected arrays must be ordered the same
        ' way before they are compared.
        Return IO.Directory.GetFiles(dir).Select(Function(p) IO.Path.GetFileName(p)).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>
    ''' In the sample test, a right click from one digit gives ten. Left clicks then step up,
    ''' wrapping from ten digits back to one.
    ''' </summary>
    Sub ClickPadding(f As Personal_Renamer.Form1, button As MouseButtons)
        UI.Raise(f.textboxquickrenamepadding.TextBox, "OnMouseDown", New MouseEventArgs(button, 1, 5, 5, 0))
    End Sub

    ''' <summary>Types a new label for the item in the list and presses Enter; returns whether the edit was cancelled.</summary>
    Function EditLabel(list As ListView, item As ListViewItem, text As String) As Boolean
        ' The item is focused first, as it would be for a person editing its label.
        list.FocusedItem = item
        Dim e As New LabelEditEventArgs(item.Index, text)
        UI.Raise(list, "OnAfterLabelEdit", e)
        ' The handler sets CancelEdit to reject a label, and the caller gets that flag back.
        Return e.CancelEdit
    End Function

    Sub ClickMenuItem(menu As ToolStrip, index As Integer)
        UI.Raise(menu, "OnItemClicked", New ToolStripItemClickedEventArgs(menu.Items(index)))
    End Sub

    Function Item(list As ListView, text As String) As ListViewItem
        Return list.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = text)
    End Function

    ''' <summary>The names quick rename gives ".txt" files in list order: name, text, number.</summary>
    Function Numbered(names As String(), Optional text As String = "", Optional pad As String = "0") As String()
        ' The number is the 1-based list position formatted with pad as a custom numeric format,
        ' and the extension is always .txt. For example, a.txt at index 0 with text _x and pad 00
        ' becomes a_x01.txt.
        Return names.Select(Function(n, i) IO.Path.GetFileNameWithoutExtension(n) & text & (i + 1).ToString(pad) & ".txt").ToArray()
    End Function
End Module

<Collection("UI")>
Public Class QuickRenameTests

    <Fact>
    Public Sub SampleLabelFollowsEveryChoice()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim shows = Sub(expected As String) Assert.Equal(expected, f.Label_quickrenamesample.Text)
                   shows("[Filename1.ext]")
                   ' With no folder loaded, the sample starts from a placeholder name and number,
                   ' and each click updates it at once.
                   f.Buttonquickrenamelcase.PerformClick() : shows("[filename1.ext]")
                   f.Buttonquickrenameucase.PerformClick() : shows("[FILENAME1.ext]")
                   Assert.Equal(100, f.textboxquickrename.Width)
                   f.textboxquickrename.Text = "_x" : shows("[FILENAME_x1.ext]")
                   f.BeforeFilenameToolStripMenuItem.PerformClick() : shows("[_xFILENAME1.ext]")
                   ClickPadding(f, MouseButtons.Right) : shows("[_xFILENAME0000000001.ext]")
                   ClickPadding(f, MouseButtons.Left) : shows("[_xFILENAME1.ext]")
                   ClickPadding(f, MouseButtons.Left) : shows("[_xFILENAME01.ext]")
                   ' The letters button switches the counter from numbers to capital letters, and
                   ' the lcase item makes them lower case. A second click on the button turns the
                   ' counter off, so no number or letter is left.
                   f.SplitButton_consletters1.PerformButtonClick() : shows("[_xFILENAMEA.ext]")
                   f.LcaseToolStripMenuItem.PerformClick() : shows("[_xFILENAMEa.ext]")
                   f.SplitButton_consletters1.PerformButtonClick() : shows("[_xFILENAME.ext]")
                   ' Replacing the name clears the case, turns numbers back on, and the text becomes the name.
                   f.button_quickreplacefilename.PerformClick() : shows("[_x01.ext]")
               End Sub)
    End Sub

    ''' <summary>
    ''' A colon is not allowed in file names. With one typed, the box takes the error color, the
    ''' sample reports it and all three quick rename commands are disabled. Removing the colon puts
    ''' the window color, the sample and the commands back.
    ''' </summary>
    <Fact>
    Public Sub ACharacterNotAllowedDisablesQuickRenameUntilRemoved()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, UI.NewFolder("a.txt"))
                   f.textboxquickrename.Text = "a:b"
                   ' With an item selected, the commands cannot be disabled only for lack of a
                   ' selection.
                   f.ListView1.Items(0).Selected = True
                   Assert.Equal(Personal_Renamer.My.Settings.ERRORCOLOR, f.textboxquickrename.BackColor)
                   Assert.Equal("[Invalid Character used]", f.Label_quickrenamesample.Text)
                   Assert.False(f.buttonquickrename.Enabled Or f.QuickRenameToolStripMenuItem.Enabled Or f.QuickRenameAllItemsToolStripMenuItem.Enabled)
                   f.textboxquickrename.Text = "ab"
                   Assert.Equal(Drawing.Color.FromKnownColor(Drawing.KnownColor.Window), f.textboxquickrename.BackColor)
                   Assert.Equal("[Filenameab1.ext]", f.Label_quickrenamesample.Text)
                   Assert.True(f.buttonquickrename.Enabled And f.QuickRenameToolStripMenuItem.Enabled And f.QuickRenameAllItemsToolStripMenuItem.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub QuickRenameAllGivesEveryFileItsNumberedNameLoggedAndRecorded()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim dir = UI.NewFolder("a.txt", "b.txt")
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
                   f.textboxquickrename.Text = "_x"
                   ClickPadding(f, MouseButtons.Left)
                   Dim before = UI.Texts(f.ListView1)
                   ' One left click on padding from the default single digit gives two digits,
                   ' hence pad 00. In list order, a.txt becomes a_x01.txt and b.txt becomes
                   ' b_x02.txt.
                   Dim expected = Numbered(before, "_x", "00")
                   f.buttonquickrename.PerformButtonClick()
                   Assert.Equal(expected, UI.Texts(f.ListView1))
                   Assert.Equal(expected.OrderBy(Function(n) n, StringComparer.Ordinal), OnDisk(dir))
                   For i = 0 To 1
                       ' Each rename logs its old full path and new name. Its undo record is
                       ' R>new>old, with the new path first so that undo can move it back.
                       Assert.Contains("QuickRename: [" & dir & before(i) & "]      -      [" & expected(i) & "]", f.ListBox_log.Items.Cast(Of String))
                       Assert.Contains("R>" & dir & expected(i) & ">" & dir & before(i), Personal_Renamer.My.Settings.UNDOLIST)
                   Next
                   Assert.True(f.ButtonUndo.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub SelectedFilesDefaultRenamesOnlyTheSelectionWithLetters()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim dir = UI.NewFolder("a.txt", "b.txt", "c.txt")
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
                   ' With selected files as the default, the split button's main click renames
                   ' only the selected items, and the unselected middle item keeps its name.
                   ' Letters count over the selection, so the third item gets b, not c.
                   f.SelectedFilesToolStripMenuItem.PerformClick()
                   f.SplitButton_consletters1.PerformButtonClick()
                   f.LcaseToolStripMenuItem.PerformClick()
                   Dim names = UI.Texts(f.ListView1)
                   f.ListView1.Items(0).Selected = True
                   f.ListView1.Items(2).Selected = True
                   f.buttonquickrename.PerformButtonClick()
                   Dim expected = {names(0).Replace(".txt", "a.txt"), names(1), names(2).Replace(".txt", "b.txt")}
                   Assert.Equal(expected, UI.Texts(f.ListView1))
                   Assert.Equal(expected.OrderBy(Function(n) n, StringComparer.Ordinal), OnDisk(dir))
               End Sub)
    End Sub

    <Fact>
    Public Sub ReplacingTheNameGivesAllFilesTheTypedNameFromTheListMenu()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim dir = UI.NewFolder("a.txt", "b.txt")
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
                   ' Replacing the name makes the typed text the whole base name. The list menu's
                   ' rename-all command follows the same choice.
                   f.button_quickreplacefilename.PerformClick()
                   f.textboxquickrename.Text = "Trip"
                   f.QuickRenameAllItemsToolStripMenuItem.PerformClick()
                   Assert.Equal({"Trip1.txt", "Trip2.txt"}, OnDisk(dir))
               End Sub)
    End Sub

    <Fact>
    Public Sub AnExistingNameIsRetriedWithTheNextNumberOrLeftAndReported()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim dir = UI.NewFolder("a.txt", "a1.txt")
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
                   Item(f.ListView1, "a.txt").Selected = True
                   ' a.txt would become a1.txt, which already exists. While retrying is still on,
                   ' the next number is tried, giving a2.txt.
                   f.QuickRenameToolStripMenuItem.PerformClick()
                   Assert.Equal({"a1.txt", "a2.txt"}, OnDisk(dir))

                   ' With retrying off, the clash leaves b.txt as it was. Its row takes the error
                   ' color, the status bar reports the count, and nothing is recorded for undo.
                   Personal_Renamer.My.Settings.quickrenamenevergiveup = False
                   dir = UI.NewFolder("b.txt", "b1.txt")
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
                   Item(f.ListView1, "b.txt").Selected = True
                   f.QuickRenameToolStripMenuItem.PerformClick()
                   Assert.Equal({"b.txt", "b1.txt"}, OnDisk(dir))
                   Assert.Equal(Personal_Renamer.My.Settings.ERRORCOLOR, Item(f.ListView1, "b.txt").BackColor)
                   Assert.Equal("1 File was not renamed because filename already exists", f.Listview1status.Text)
                   Assert.DoesNotContain(dir, Personal_Renamer.My.Settings.UNDOLIST)
               End Sub)
    End Sub

End Class
