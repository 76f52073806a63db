''' <summary>The advanced rename: folders, filter, preview, checks, Start.</summary>
<Collection("UI")>
Public Class AdvancedRenameTests

    ''' <summary>The folder that Open made.</summary>
    Private dir As String

    ''' <summary>A fresh window with the given files listed from a new folder.</summary>
    Private Function Open(ParamArray files As String()) As Personal_Renamer.Form1
        ' Each call overwrites the dir field, so OpenFolders and the test bodies read the folder
        ' made by the most recent Open.
        Dim f = UI.Fresh()
        dir = UI.NewFolder(files)
        ' Later asserts compare the combo text with dir as is, while a typed path without a
        ' trailing "/" comes back with one, so dir is expected to end in "/" already.
        UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
        Return f
    End Function

    ''' <summary>Opens a box's drop-down as a person would, then picks the entry at index.</summary>
    Private Shared Sub Pick(box As ToolStripComboBox, index As Integer)
        ' The drop-down is opened before SelectedIndex is set, so the index counts the entries the
        ' box holds once opened, as the single entry after DirHL = 1 shows.
        UI.Raise(box, "OnDropDown", EventArgs.Empty)
        box.SelectedIndex = index
        ' DoEvents lets the handlers queued by the selection change run before the caller asserts
        ' on the lists and the status.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Shared settings object that the tests both set (DirHL) and read back (ERRORCOLOR, UNDOLIST)
    ''' to see what the form did.
    ''' </summary>
    Private Shared ReadOnly Property Settings As Personal_Renamer.My.MySettings = Personal_Renamer.My.Settings

    Private Shared Function Log(f As Personal_Renamer.Form1) As IEnumerable(Of String)
        ' Cast throws if the log ever holds a non-String item, which fails the test rather than
        ' skipping the entry.
        Return f.ListBox_log.Items.Cast(Of String)()
    End Function

    ''' <summary>The texts of the row with the given name, column by column.</summary>
    Private Shared Function Row(list As ListView, name As String) As String()
        ' FindItemWithText matches the first item whose text begins with name and returns Nothing
        ' when none does, so a missing row ends in a NullReferenceException; sub-item 0 is the
        ' item text itself, so the array starts with the name.
        Return list.FindItemWithText(name).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray()
    End Function

    <Fact>
    Public Sub SourceFolderByTypingHistoryUpAndMissing()
        UI.Run(Sub()
            Dim f = Open("a.txt", "b.jpg")
            Assert.Equal({"a.txt", "b.jpg"}, UI.Sorted(f.ListView1))
            ' Expected Details row: name, size text, created and modified times in
            ' DateTime.ToString form, then three No flags; index 4 is the read-only flag, as the
            ' Yes there after read-only is applied in a later test shows.
            Assert.Equal({"a.txt", "5 B", IO.File.GetCreationTime(dir & "a.txt").ToString, IO.File.GetLastWriteTime(dir & "a.txt").ToString, "No", "No", "No"}, Row(f.ListView1, "a.txt"))
            Dim sub1 = dir & "sub"
            IO.Directory.CreateDirectory(sub1)
            IO.File.WriteAllText(sub1 & "/c.txt", "c")
            ' sub1 is typed without a trailing separator, and the program is expected to add "/".
            UI.TypeAndEnter(f.ComboBox_Source_Dir, sub1)
            Assert.Equal(sub1 & "/", f.ComboBox_Source_Dir.Text)
            Assert.Equal({"c.txt"}, UI.Texts(f.ListView1))
            f.button_sourcedirup.PerformClick()
            ' The Up button must give back dir exactly, trailing "/" included.
            Assert.Equal(dir, f.ComboBox_Source_Dir.Text)
            Assert.Equal({"a.txt", "b.jpg"}, UI.Sorted(f.ListView1))
            ' With the history length set to 1, the opened drop-down is expected to hold a single
            ' entry, the subfolder, not the folder currently shown.
            Settings.DirHL = 1
            Pick(f.ComboBox_Source_Dir, 0)
            Assert.Equal(1, f.ComboBox_Source_Dir.Items.Count)
            Assert.Equal(sub1 & "/", f.ComboBox_Source_Dir.Text)
            Assert.Equal({"c.txt"}, UI.Texts(f.ListView1))
            ' A folder that doesn't exist clears the list, colours the box with ERRORCOLOR,
            ' disables Start and reports the problem in the status bar.
            UI.TypeAndEnter(f.ComboBox_Source_Dir, dir & "nothere")
            Assert.Empty(UI.Texts(f.ListView1))
            Assert.Equal(Settings.ERRORCOLOR, f.ComboBox_Source_Dir.BackColor)
            Assert.False(f.buttonstartrename.Enabled)
            Assert.Equal("Source directory does not exist.", f.StatusLabel.Text)
        End Sub)
    End Sub

    <Fact>
    Public Sub FilterByTypingAndHistory()
        UI.Run(Sub()
            Dim f = Open("a.txt", "b.jpg", "c.TXT")
            ' c.TXT is kept by "*.txt", so the filter is expected to match without regard to case.
            UI.TypeAndEnter(f.ComboBox_SourceDir_Wildcard, "*.txt")
            Assert.Equal({"a.txt", "c.TXT"}, UI.Sorted(f.ListView1))
            UI.TypeAndEnter(f.ComboBox_SourceDir_Wildcard, "*.zip")
            Assert.Empty(UI.Texts(f.ListView1))
            ' The status counts matches against all 3 files in the folder and adds fixed notes
            ' about hidden and system files.
            Assert.Equal("0 out of 3 Files loaded, Check Source filter, Hidden files not shown, System files not shown", f.StatusLabel.Text)
            ' Index 1 holds "*.txt", the filter typed before "*.zip", so the newest entry is
            ' expected at index 0.
            Pick(f.ComboBox_SourceDir_Wildcard, 1)
            Assert.Equal("*.txt", f.ComboBox_SourceDir_Wildcard.Text)
            Assert.Equal({"a.txt", "c.TXT"}, UI.Sorted(f.ListView1))
        End Sub)
    End Sub

    <Fact>
    Public Sub DestinationByTypingHistoryMatchAndUp()
        UI.Run(Sub()
            Dim f = Open("a.txt")
            ' With no destination chosen, the destination shows the source folder without the
            ' error colour, and the copy/move button stays hidden.
            Assert.Equal(dir, f.ComboBox_Destination_dir.Text)
            Assert.NotEqual(Settings.ERRORCOLOR, f.ComboBox_Destination_dir.BackColor)
            Assert.False(f.buttoncopyormove.Visible)
            Dim dest = UI.NewFolder()
            Dim inner = dest & "in"
            IO.Directory.CreateDirectory(inner)
            ' A destination that differs from the source shows the copy/move button; since the
            ' folder exists, the status reads Ready and Start is enabled.
            UI.TypeAndEnter(f.ComboBox_Destination_dir, inner)
            Assert.Equal(inner & "/", f.ComboBox_Destination_dir.Text)
            Assert.True(f.buttoncopyormove.Visible)
            Assert.Equal("Ready", f.StatusLabel.Text)
            Assert.True(f.buttonstartrename.Enabled)
            ' Up strips the last folder, inner, and gives dest back exactly.
            f.button_destinationdirup.PerformClick()
            Assert.Equal(dest, f.ComboBox_Destination_dir.Text)
            ' Index 1 is the folder visited before dest, so this history also runs newest first.
            Pick(f.ComboBox_Destination_dir, 1)
            Assert.Equal(inner & "/", f.ComboBox_Destination_dir.Text)
            ' Matching the source resets the destination to dir and hides copy/move again, since
            ' source and destination are now the same.
            f.ToolStripButton_matchsourcedir.PerformClick()
            Assert.Equal(dir, f.ComboBox_Destination_dir.Text)
            Assert.False(f.buttoncopyormove.Visible)
            ' An empty entry leaves the destination at the source folder rather than blanking it.
            UI.TypeAndEnter(f.ComboBox_Destination_dir, "")
            Assert.Equal(dir, f.ComboBox_Destination_dir.Text)
        End Sub)
    End Sub

    ''' <summary>The new names the preview shows, in ListView1 order.</summary>
    Private Shared Function Preview(f As Personal_Renamer.Form1) As String()
        ' ListView2 rows line up with ListView1 rows, so index i of the result is the new name for
        ' source item i.
        Return UI.Texts(f.ListView2)
    End Function

    <Fact>
    Public Sub PreviewFollowsEveryOptionChange()
        UI.Run(Sub()
            Dim f = Open("My File 12.txt")
            ' Upper case touches only the name part: "My File 12" becomes "MY FILE 12" and ".txt"
            ' stays.
            f.CheckBox_filenameuppercase.Checked = True
            Assert.Equal({"MY FILE 12.txt"}, Preview(f))
            ' With lower case on as well, the name comes out lower case; then the numbers go ("my
            ' file "), and the spaces go too, including the trailing one, leaving "myfile".
            f.CheckBox_filenamelowercase.Checked = True
            f.CheckBox_removeallnumbers.Checked = True
            f.CheckBox_removeallspaces.Checked = True
            Assert.Equal({"myfile.txt"}, Preview(f))
            f.TextBox_replace_string.Text = "file"
            f.TextBox_replace_string_with.Text = "doc"
            ' The added pair works on the already lower-cased name: "myfile" becomes "mydoc".
            f.Button_addreplacementchars.PerformClick()
            Assert.Equal({"mydoc.txt"}, Preview(f))
            f.TextBox_replace_string2.Text = ".txt"
            f.TextBox_replace_string_with2.Text = ".md"
            ' The extension pair .txt to .md is added and the file-to-doc pair at index 0 is
            ' removed, so the name reverts to "myfile" while the extension becomes ".md"; the
            ' preview follows both list changes.
            f.Button_addreplacementextensions.PerformClick()
            f.ListBox_Replacechars1.SelectedIndex = 0
            f.Button_removereplacementchars.PerformClick()
            Assert.Equal({"myfile.md"}, Preview(f))
            ' Beginning and end strings wrap the name part, before the extension: "A_" + "myfile"
            ' + "_v2" + ".md".
            f.TextBox_Beginning_String.Text = "A_"
            f.CheckBox_custombeginningstring.Checked = True
            f.TextBox_End_String.Text = "_v2"
            f.CheckBox_customendstring.Checked = True
            Assert.Equal({"A_myfile_v2.md"}, Preview(f))
            ' Padding 3 turns the first number 1 into "001" and addspace1 puts a space after it;
            ' letters after the name starting at 28 give "AB" (28 = 1×26 + 2, so A then B).
            f.NumericUpDown_padbeginningnums.Value = 3
            f.CheckBox_addspace1.Checked = True
            f.CheckBox_useconsnumsb4file.Checked = True
            f.NumericUpDown_beginconsecwithnum2.Value = 28
            f.CheckBox_useconslettersafterfile.Checked = True
            Assert.Equal({"001 A_myfile_v2AB.md"}, Preview(f))
            ' Replacing the whole name drops "myfile" between the two custom strings, and the
            ' extension comes back as ".txt", so the extension pair is not applied in this mode.
            f.CheckBox_replaceentirefilename.Checked = True
            Assert.Equal({"001 A__v2AB.txt"}, Preview(f))
        End Sub)
    End Sub

    ''' <summary>Lists the given names in ListView1 (Details rows) and rebuilds the preview.</summary>
    Private Shared Function PreviewOf(f As Personal_Renamer.Form1, ParamArray names As String()) As String()
        ' ListView1 is filled by hand with seven-cell rows like the Details layout (name plus six
        ' empty cells), so the names need not exist on disk.
        f.ListView1.Items.Clear()
        For Each n In names
            f.ListView1.Items.Add(New ListViewItem({n, "", "", "", "", "", ""}))
        Next
        ' ToolStripButton1 rebuilds the preview from the hand-made rows.
        f.ToolStripButton1.PerformClick()
        Return Preview(f)
    End Function

    <Fact>
    Public Sub RemovalSplitAndTrimRules()
        UI.Run(Sub()
            ' No files are needed, because Rename_File_string is called directly with each name.
            Dim f = Open()
            ' Removing symbols drops "-", "_", "(" and ")" but keeps spaces and the extension dot:
            ' "a-b_c (1).txt" gives "abc 1.txt".
            f.CheckBox_removeallsymbols.Checked = True
            Assert.Equal("abc 1.txt", f.Rename_File_string("a-b_c (1).txt"))
            f.CheckBox_removeallsymbols.Checked = False
            ' Removing letters works only on the name part: "ab1 c" leaves "1 ", and ".txt" keeps
            ' its letters.
            f.CheckBox_removeallletters.Checked = True
            Assert.Equal("1 .txt", f.Rename_File_string("ab1 c.txt"))
            f.CheckBox_removeallletters.Checked = False

            ' Split on "_": "2021_trip_beach" has parts 1 = 2021, 2 = trip, 3 = beach. The items
            ' "3,,9,1" take beach, skip the empty item and the out-of-range 9, then take 2021, and
            ' the parts are joined with "-".
            f.TextBox_stringsplitchar.Text = "_"
            f.TextBox_splitstringitems.Text = "3,,9,1"
            f.TextBox_newdelimeter.Text = "-"
            f.CheckBox_splitfilename.Checked = True
            Assert.Equal("beach-2021.jpg", f.Rename_File_string("2021_trip_beach.jpg"))
            ' "_a_b" splits into "", "a" and "b"; the empty first part adds no delimiter, giving
            ' "a-b".
            f.TextBox_splitstringitems.Text = "1,2,3"
            Assert.Equal("a-b", f.Rename_File_string("_a_b"))
            ' When no listed item exists, the name part is empty and only ".jpg" is left.
            f.TextBox_splitstringitems.Text = "9"
            Assert.Equal(".jpg", f.Rename_File_string("2021_trip_beach.jpg"))
            f.CheckBox_splitfilename.Checked = False

            ' Trim-left with start 4 and count 1 keeps "IMG_" and drops the next character:
            ' "IMG_0001" becomes "IMG_001".
            f.NumericUpDown_trimleft.Value = 1
            f.NumericUpDown_trimstart.Value = 4
            f.Checkbox_filetrimleft.Checked = True
            Assert.Equal("IMG_001.jpg", f.Rename_File_string("IMG_0001.jpg"))
            ' With both trim-left boxes ticked, start 0 and count 3, an 8-character and a
            ' 4-character name both come out as their first three characters.
            f.NumericUpDown_trimstart.Value = 0
            f.NumericUpDown_trimleft.Value = 3
            f.Checkbox_filetrimleft2.Checked = True
            Assert.Equal("abc", f.Rename_File_string("abcdefgh"))
            Assert.Equal("abc", f.Rename_File_string("abcd"))
            ' Right side with count 3 and left count 0: "abcd" keeps its last three characters,
            ' "bcd".
            f.Checkbox_filetrimright2.Checked = True
            f.NumericUpDown_trimleft.Value = 0
            f.NumericUpDown_trimright.Value = 3
            Assert.Equal("bcd", f.Rename_File_string("abcd"))
            ' With right trim count 2 and right start 2, "abcdefgh" loses "ef", the two characters
            ' before the last two, and the extension is untouched.
            f.Checkbox_filetrimright.Checked = True
            f.NumericUpDown_trimright.Value = 2
            f.NumericUpDown_trimstart2.Value = 2
            Assert.Equal("abcdgh.txt", f.Rename_File_string("abcdefgh.txt"))
        End Sub)
    End Sub

    <Fact>
    Public Sub NumbersWithPaddingAndLettersPastZ()
        UI.Run(Sub()
            Dim f = Open()
            ' Numbers before the name start at 9 with pad 2 (09, 10, 11). Lower-case letters after
            ' the name start at 26 with a space before them: 26 is z, 27 is aa, 28 is ab.
            f.NumericUpDown_beginconsecwithnum1.Value = 9
            f.NumericUpDown_padbeginningnums.Value = 2
            f.CheckBox_useconsnumsb4file.Checked = True
            f.NumericUpDown_beginconsecwithnum2.Value = 26
            f.CheckBox_conslettercase2.Checked = True
            f.CheckBox_addspace2.Checked = True
            f.CheckBox_useconslettersafterfile.Checked = True
            Assert.Equal({"09x z.txt", "10y aa.txt", "11z ab.txt"}, PreviewOf(f, "x.txt", "y.txt", "z.txt"))
            ' Now letters lead and numbers trail. The first name gets A with the first counter at
            ' 0, and numbers after the name start at 701, which pad 3 leaves as is; the space now
            ' sits before the trailing number.
            f.CheckBox_useconslettersb4file.Checked = True
            f.NumericUpDown_beginconsecwithnum1.Value = 0
            f.NumericUpDown_beginconsecwithnum2.Value = 701
            f.NumericUpDown_padendingnums.Value = 3
            f.CheckBox_useconsnumsafterfile.Checked = True
            Assert.Equal({"Ax 701.txt", "By 702.txt"}, PreviewOf(f, "x.txt", "y.txt"))
            ' itl numbers letters with A as 1 and no zero digit: 702 = 26×26 + 26 is ZZ, 703 rolls
            ' over to AAA, and 53 = 2×26 + 1 is BA.
            Assert.Equal({"ZZ", "AAA", "BA"}, {f.itl(702), f.itl(703), f.itl(53)})
            ' Pad 3 turns the start value 7 into "007".
            f.NumericUpDown_beginconsecwithnum2.Value = 7
            Assert.Equal({"Ax 007.txt"}, PreviewOf(f, "x.txt"))
        End Sub)
    End Sub

    <Fact>
    Public Sub ChecksMarkExistingSameEmptyAndInvalidNames()
        UI.Run(Sub()
            ' With no option ticked, each new name equals an existing file, so both count as
            ' already existing, Start is disabled and every preview row gets ERRORCOLOR; the
            ' status keeps its trailing ", ".
            Dim f = Open("a.txt", "b.txt")
            Dim bad = Settings.ERRORCOLOR
            Assert.Equal("2 names already exist, ", f.StatusLabel.Text)
            Assert.False(f.buttonstartrename.Enabled)
            Assert.All(f.ListView2.Items.Cast(Of ListViewItem)(), Sub(i) Assert.Equal(bad, i.BackColor))
            ' Removing letters maps "ab" and "c" to "" and both ".txt" names to ".txt", so two
            ' names clash and two are empty; none matches a file on disk, so no "already exist"
            ' part appears.
            f.CheckBox_removeallletters.Checked = True
            Assert.Equal({"", ".txt", ".txt", ""}, PreviewOf(f, "ab", "a.txt", "b.txt", "c"))
            Assert.Equal("2 names are the same, 2 names are empty", f.StatusLabel.Text)
            Assert.All(f.ListView2.Items.Cast(Of ListViewItem)(), Sub(i) Assert.Equal(bad, i.BackColor))
            ' Switching to an end string gives ab_1, a_1.txt, b_1.txt and c_1, all distinct and
            ' absent on disk, so the status returns to Ready.
            f.CheckBox_removeallletters.Checked = False
            f.CheckBox_customendstring.Checked = True
            f.TextBox_End_String.Text = "_1"
            f.ToolStripButton1.PerformClick()
            Assert.Equal("Ready", f.StatusLabel.Text)
            Assert.True(f.buttonstartrename.Enabled)
            ' A "?" in the end string is rejected once Enter is pressed in the box: the box gets
            ' ERRORCOLOR, the status reports invalid characters and Start turns off.
            f.TextBox_End_String.Text = "_1?"
            UI.PressKey(f.TextBox_End_String, ChrW(Keys.Enter))
            Assert.Equal(bad, f.TextBox_End_String.BackColor)
            Assert.Equal("Invalid Characters Used in Filename. ", f.StatusLabel.Text)
            Assert.False(f.buttonstartrename.Enabled)
        End Sub)
    End Sub

    Private Shared Function Files(dir As String) As String()
        ' Ordinal order puts upper-case names before lower-case ones, which the expected arrays
        ' below rely on (A.txt before a.txt).
        Return IO.Directory.GetFiles(dir).Select(Function(p) IO.Path.GetFileName(p)).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray()
    End Function

    <Fact>
    Public Sub StartRenamesInPlaceLogsAndRecordsUndo()
        UI.Run(Sub()
            Dim f = Open("a.txt", "b.txt")
            f.TextBox_End_String.Text = "_x"
            f.CheckBox_customendstring.Checked = True
            f.buttonstartrename.PerformClick()
            ' The destination equals the source here, so Start renames in place.
            Assert.Equal({"a_x.txt", "b_x.txt"}, Files(dir))
            Assert.Equal("2 Files Processed", f.labelstatuslistboxlog.Text)
            Assert.Equal("Rename Finished.", f.StatusLabel.Text)
            ' Both lists are emptied after a run.
            Assert.Empty(UI.Texts(f.ListView1).Concat(UI.Texts(f.ListView2)))
            ' The log line has fixed spacing around the dash between the old and new full paths.
            Assert.Contains("Renamed File [" & dir & "a.txt]      -      [" & dir & "a_x.txt]", Log(f))
            ' UNDOLIST holds "?"-separated records, each made of a kind letter, then the new path
            ' and then the old path, joined by ">".
            Assert.Contains("R>" & dir & "a_x.txt>" & dir & "a.txt", Settings.UNDOLIST.Split("?"c))
        End Sub)
    End Sub

    <Fact>
    Public Sub StartCopiesOrMovesWithoutOverwriting()
        UI.Run(Sub()
            Dim f = Open("a.txt", "b.txt")
            Dim dest = UI.NewFolder()
            ' A different destination makes Start copy by default; "Move to:" only appears after
            ' the toggle below.
            UI.TypeAndEnter(f.ComboBox_Destination_dir, dest)
            ' A b.txt already in the destination must stay as it is.
            IO.File.WriteAllText(dest & "b.txt", "kept")
            f.StartRenameToolStripMenuItem.PerformClick()
            Assert.Equal({"a.txt", "b.txt"}, Files(dir))
            Assert.Equal({"a.txt", "b.txt"}, Files(dest))
            Assert.Equal("kept", IO.File.ReadAllText(dest & "b.txt"))
            Assert.Contains("**Skipped File [" & dir & "b.txt] (Destination file already exists or / Source File does not exist)", Log(f))
            ' The copy record for a.txt is expected at the front of UNDOLIST, newest first, again
            ' with the destination path before the source.
            Assert.StartsWith("C>" & dest & "a.txt>" & dir & "a.txt", Settings.UNDOLIST)
            f.buttoncopyormove.PerformClick()
            Assert.Equal("Move to:", f.buttoncopyormove.Text)
            ' The source is entered again to list a.txt and b.txt, now upper-cased, so the move
            ' lands them beside the lower-case copies; this needs a case-sensitive file system.
            f.CheckBox_filenameuppercase.Checked = True
            UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
            f.buttonstartrename.PerformClick()
            Assert.Empty(Files(dir))
            Assert.Equal({"A.txt", "B.txt", "a.txt", "b.txt"}, Files(dest))
            ' The label reads four after a second run over two files, so it counts across both
            ' runs in the same window.
            Assert.Equal("4 Files Processed", f.labelstatuslistboxlog.Text)
        End Sub)
    End Sub

    Private Shared Function Folders(dir As String) As String()
        Return IO.Directory.GetDirectories(dir).Select(Function(p) IO.Path.GetFileName(p)).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>Folder mode with the subfolders alpha (holding in.txt) and beta listed, UPPER CASE on.</summary>
    Private Function OpenFolders() As Personal_Renamer.Form1
        ' f.txt exists at Open; the two subfolders are made after listing and show up once folder
        ' mode relists the folder.
        Dim f = Open("f.txt")
        IO.Directory.CreateDirectory(dir & "alpha")
        IO.Directory.CreateDirectory(dir & "beta")
        IO.File.WriteAllText(dir & "alpha/in.txt", "in")
        f.Button_Folderrenamemode.PerformClick()
        f.CheckBox_filenameuppercase.Checked = True
        ' Folder names have no extension, so upper case changes the whole name.
        Assert.Equal({"ALPHA", "BETA"}, UI.Sorted(f.ListView2))
        Return f
    End Function

    <Fact>
    Public Sub FolderModeStartRenamesTheFoldersInPlaceWithoutUndoRecords()
        UI.Run(Sub()
            Dim f = OpenFolders()
            Assert.True(f.buttonstartrename.Enabled)
            f.buttonstartrename.PerformClick()
            ' The folders are renamed with their contents, the plain file is left alone, and the
            ' log and counter use the same "File" wording as file mode.
            Assert.Equal({"ALPHA", "BETA"}, Folders(dir))
            Assert.Equal("in", IO.File.ReadAllText(dir & "ALPHA/in.txt"))
            Assert.Equal({"f.txt"}, Files(dir))
            Assert.Equal("2 Files Processed", f.labelstatuslistboxlog.Text)
            Assert.Equal("Rename Finished.", f.StatusLabel.Text)
            Assert.Empty(UI.Texts(f.ListView1).Concat(UI.Texts(f.ListView2)))
            Assert.Contains("Renamed File [" & dir & "alpha]      -      [" & dir & "ALPHA]", Log(f))
            ' Folder renames leave no undo record, so Undo stays disabled.
            Assert.False(f.ButtonUndo.Enabled)
        End Sub)
    End Sub

    <Fact>
    Public Sub FolderModeStartCopiesOrMovesFoldersWithoutOverwriting()
        UI.Run(Sub()
            Dim f = OpenFolders()
            Dim dest = UI.NewFolder()
            UI.TypeAndEnter(f.ComboBox_Destination_dir, dest)
            ' An existing BETA in the destination holds kept.txt; copying beta must skip it rather
            ' than merge or replace.
            IO.Directory.CreateDirectory(dest & "BETA")
            IO.File.WriteAllText(dest & "BETA/kept.txt", "kept")
            Assert.True(f.StartRenameToolStripMenuItem.Enabled)
            f.StartRenameToolStripMenuItem.PerformClick()
            ' Copying leaves the source folders in place: alpha arrives as ALPHA with its file,
            ' and BETA keeps only kept.txt.
            Assert.Equal({"alpha", "beta"}, Folders(dir))
            Assert.Equal({"ALPHA", "BETA"}, Folders(dest))
            Assert.Equal("in", IO.File.ReadAllText(dest & "ALPHA/in.txt"))
            Assert.Equal({"kept.txt"}, Files(dest & "BETA"))
            Assert.Contains("**Skipped File [" & dir & "beta] (Destination file already exists or / Source File does not exist)", Log(f))
            ' The test toggles to move, drops upper case and relists the source, so the second run
            ' moves alpha and beta under their own names.
            f.buttoncopyormove.PerformClick()
            f.CheckBox_filenameuppercase.Checked = False
            UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
            f.buttonstartrename.PerformClick()
            Assert.Empty(Folders(dir))
            Assert.Equal({"ALPHA", "BETA", "alpha", "beta"}, Folders(dest))
            Assert.Equal("in", IO.File.ReadAllText(dest & "alpha/in.txt"))
            Assert.Contains("Moved File [" & dir & "alpha]      -      [" & dest & "alpha]", Log(f))
            ' Again the count is 4 after two runs over two folders, and folder moves leave no undo
            ' records.
            Assert.Equal("4 Files Processed", f.labelstatuslistboxlog.Text)
            Assert.False(f.ButtonUndo.Enabled)
        End Sub)
    End Sub

    <Fact>
    Public Sub TextInFilesDuringStartAndRunNow()
        UI.Run(Sub()
            Dim f = Open()
            ' The file is written after Open, so the listing only sees it after the refresh; its
            ' lines end in LF only.
            IO.File.WriteAllText(dir & "a.txt", "one foo" & vbLf & "two" & vbLf)
            ' A file without the text keeps its bytes, here a Latin-1 "cafe" with an accent.
            Dim latin = New Byte() {&H63, &H61, &H66, &HE9}
            IO.File.WriteAllBytes(dir & "b.txt", latin)
            f.ToolStripButton_matchsourcedir.PerformClick()
            ' The refresh lists a.txt and b.txt before Start.
            f.buttonrefreshsourcefiles.PerformClick()
            f.TabControl1.SelectedTab = f.TabPage5
            f.TextBox_findinfile.Text = "foo"
            f.TextBox_replaceinfile.Text = "bar"
            ' With in-file changes ticked, Start also replaces foo with bar inside the renamed
            ' a_x.txt and keeps the LF endings, while b_x.txt, which lacks foo, keeps its exact
            ' bytes.
            f.CheckBox_internalfilechanges.Checked = True
            f.TextBox_End_String.Text = "_x"
            f.CheckBox_customendstring.Checked = True
            f.buttonstartrename.PerformClick()
            Assert.Equal("one bar" & vbLf & "two" & vbLf, IO.File.ReadAllText(dir & "a_x.txt"))
            Assert.Equal(latin, IO.File.ReadAllBytes(dir & "b_x.txt"))
            ' After the refresh the list holds a_x.txt and b_x.txt.
            f.buttonrefreshsourcefiles.PerformClick()
            f.TextBox_findinfile.Text = "tw"
            f.TextBox_replaceinfile.Text = "three"
            ' With whole-line replacement, any line containing "tw" becomes "three", and Run now
            ' applies it at once without renaming.
            f.CheckBox_replaceentireline.Checked = True
            f.Button_runinternalfilechangesnow.PerformClick()
            Assert.Equal("one bar" & vbLf & "three" & vbLf, IO.File.ReadAllText(dir & "a_x.txt"))
            Assert.Equal(latin, IO.File.ReadAllBytes(dir & "b_x.txt"))
            ' Entering another folder afterwards still lists its files normally.
            Dim other = UI.NewFolder("c.txt")
            UI.TypeAndEnter(f.ComboBox_Source_Dir, other)
            Assert.Equal({"c.txt"}, UI.Texts(f.ListView1))
        End Sub)
    End Sub

    <Fact>
    Public Sub AttributesAndDatesDuringStartAndByTheApplyButtons()
        UI.Run(Sub()
            Dim f = Open("a.txt")
            ' An empty folder on the way disables the toolbar button; ticking an option gives it back.
            UI.TypeAndEnter(f.ComboBox_Source_Dir, UI.NewFolder())
            UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
            ' The date has Unspecified kind, so ToUniversalTime below treats it as local time.
            Dim day = New Date(2020, 1, 2)
            f.TabControl1.SelectedTab = f.TabPage3
            f.DateTimePicker_filemodified.Value = day
            f.CheckBox_filemodifieddate.Checked = True
            f.CheckBox_fileattributereadonly.Checked = True
            f.CheckBox_applyfileattributes.Checked = True
            ' The preview row keeps the created time from the source row and shows the chosen
            ' modified date converted to UTC, with read-only now Yes.
            Assert.Equal({"a.txt", "5 B", Row(f.ListView1, "a.txt")(2), CStr(day.ToUniversalTime()), "Yes", "No", "No"}, Row(f.ListView2, "a.txt"))
            Assert.True(f.button_applyfileattribues.Enabled)
            ' The apply button changes the file on disk at once: read-only is set, the write time
            ' becomes the local day, the source row is updated, a log entry is written, and the
            ' preview still lists a.txt.
            f.button_applyfileattribues.PerformClick()
            Assert.True(New IO.FileInfo(dir & "a.txt").IsReadOnly)
            Assert.Equal("Yes", Row(f.ListView1, "a.txt")(4))
            Assert.Equal(day, IO.File.GetLastWriteTime(dir & "a.txt"))
            Assert.Contains("Read-Only attribute applied: [" & dir & "a.txt]", Log(f))
            Assert.Equal({"a.txt"}, UI.Texts(f.ListView2))
            ' Read-only is unticked and the date moved a day on; Start renames the read-only a.txt
            ' and is expected to clear the flag and set the new date on a_x.txt.
            f.CheckBox_fileattributereadonly.Checked = False
            f.DateTimePicker_filemodified.Value = day.AddDays(1)
            f.TextBox_End_String.Text = "_x"
            f.CheckBox_customendstring.Checked = True
            f.buttonstartrename.PerformClick()
            Assert.False(New IO.FileInfo(dir & "a_x.txt").IsReadOnly)
            Assert.Equal(day.AddDays(1), IO.File.GetLastWriteTime(dir & "a_x.txt"))
            ' After a refresh, the apply-to-source button sets read-only on the renamed file.
            f.CheckBox_fileattributereadonly.Checked = True
            f.buttonrefreshsourcefiles.PerformClick()
            f.Button_applyattributestosrcfiles.PerformClick()
            Assert.True(New IO.FileInfo(dir & "a_x.txt").IsReadOnly)
        End Sub)
    End Sub

End Class
