Imports Personal_Renamer

''' <summary>The advanced rename (issue 4): folders, filter, preview, checks, Start.</summary>
<Collection("UI")>
Public Class AdvancedRenameTests
    Implements IDisposable

    ''' <summary>Leaves a main window on default settings for the tests that reuse it.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        UI.Run(Sub() UI.Fresh())
    End Sub

    ''' <summary>A fresh window with the given files listed from a new folder.</summary>
    Private Shared Function Open(ByRef dir As String, ParamArray files As String()) As Form1
        Dim f = UI.Fresh()
        dir = UI.NewFolder(files)
        UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
        Return f
    End Function

    ''' <summary>Opens a box's drop-down as a person would, then picks the entry at index.</summary>
    Private Shared Sub Pick(box As ToolStripComboBox, index As Integer)
        GetType(ToolStripComboBox).GetMethod("OnDropDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, New Object() {EventArgs.Empty})
        box.SelectedIndex = index
        Application.DoEvents()
    End Sub

    Private Shared Function Sorted(list As ListView) As String()
        Return UI.Texts(list).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray()
    End Function

    <Fact>
    Public Sub SourceFolderByTypingHistoryUpAndMissing()
        UI.Run(Sub()
                   Dim dir As String = Nothing
                   Dim f = Open(dir, "a.txt", "b.jpg")
                   Assert.Equal({"a.txt", "b.jpg"}, Sorted(f.ListView1))
                   Dim row = f.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "a.txt")
                   Assert.Equal({"a.txt", "5 B", IO.File.GetCreationTime(dir & "a.txt").ToString, IO.File.GetLastWriteTime(dir & "a.txt").ToString, "No", "No", "No"},
                                row.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray())
                   Dim sub1 = dir & "sub"
                   IO.Directory.CreateDirectory(sub1)
                   IO.File.WriteAllText(sub1 & "/c.txt", "c")
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, sub1)
                   Assert.Equal(sub1 & "/", f.ComboBox_Source_Dir.Text)
                   Assert.Equal({"c.txt"}, UI.Texts(f.ListView1))
                   f.button_sourcedirup.PerformClick()
                   Assert.Equal(dir, f.ComboBox_Source_Dir.Text)
                   Assert.Equal({"a.txt", "b.jpg"}, Sorted(f.ListView1))
                   Pick(f.ComboBox_Source_Dir, 0)
                   Assert.Equal(sub1 & "/", f.ComboBox_Source_Dir.Text)
                   Assert.Equal({"c.txt"}, UI.Texts(f.ListView1))
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, dir & "nothere")
                   Assert.Empty(UI.Texts(f.ListView1))
                   Assert.Equal(Personal_Renamer.My.Settings.ERRORCOLOR, f.ComboBox_Source_Dir.BackColor)
                   Assert.False(f.buttonstartrename.Enabled)
                   Assert.Equal("Source directory does not exist.", f.StatusLabel.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub FilterByTypingAndHistory()
        UI.Run(Sub()
                   Dim dir As String = Nothing
                   Dim f = Open(dir, "a.txt", "b.jpg", "c.TXT")
                   UI.TypeAndEnter(f.ComboBox_SourceDir_Wildcard, "*.txt")
                   Assert.Equal({"a.txt", "c.TXT"}, Sorted(f.ListView1))
                   UI.TypeAndEnter(f.ComboBox_SourceDir_Wildcard, "*.zip")
                   Assert.Empty(UI.Texts(f.ListView1))
                   Assert.Equal("0 out of 3 Files loaded, Check Source filter, Hidden files not shown, System files not shown", f.StatusLabel.Text)
                   Pick(f.ComboBox_SourceDir_Wildcard, 1)
                   Assert.Equal("*.txt", f.ComboBox_SourceDir_Wildcard.Text)
                   Assert.Equal({"a.txt", "c.TXT"}, Sorted(f.ListView1))
               End Sub)
    End Sub

    <Fact>
    Public Sub DestinationByTypingHistoryMatchAndUp()
        UI.Run(Sub()
                   Dim dir As String = Nothing
                   Dim f = Open(dir, "a.txt")
                   Assert.Equal(dir, f.ComboBox_Destination_dir.Text)
                   Assert.False(f.buttoncopyormove.Visible)
                   Dim dest = UI.NewFolder()
                   Dim inner = dest & "in"
                   IO.Directory.CreateDirectory(inner)
                   UI.TypeAndEnter(f.ComboBox_Destination_dir, inner)
                   Assert.Equal(inner & "/", f.ComboBox_Destination_dir.Text)
                   Assert.True(f.buttoncopyormove.Visible)
                   Assert.Equal("Ready", f.StatusLabel.Text)
                   Assert.True(f.buttonstartrename.Enabled)
                   f.button_destinationdirup.PerformClick()
                   Assert.Equal(dest, f.ComboBox_Destination_dir.Text)
                   Pick(f.ComboBox_Destination_dir, 1)
                   Assert.Equal(inner & "/", f.ComboBox_Destination_dir.Text)
                   f.ToolStripButton_matchsourcedir.PerformClick()
                   Assert.Equal(dir, f.ComboBox_Destination_dir.Text)
                   Assert.False(f.buttoncopyormove.Visible)
                   UI.TypeAndEnter(f.ComboBox_Destination_dir, "")
                   Assert.Equal(dir, f.ComboBox_Destination_dir.Text)
               End Sub)
    End Sub

    ''' <summary>The new names the preview shows, in ListView1 order.</summary>
    Private Shared Function Preview(f As Form1) As String()
        Return UI.Texts(f.ListView2)
    End Function

    <Fact>
    Public Sub PreviewFollowsEveryOptionChange()
        UI.Run(Sub()
                   Dim dir As String = Nothing
                   Dim f = Open(dir, "My File 12.txt")
                   f.CheckBox_filenameuppercase.Checked = True
                   Assert.Equal({"MY FILE 12.txt"}, Preview(f))
                   f.CheckBox_filenamelowercase.Checked = True
                   Assert.Equal({"my file 12.txt"}, Preview(f))
                   f.CheckBox_removeallnumbers.Checked = True
                   f.CheckBox_removeallspaces.Checked = True
                   Assert.Equal({"myfile.txt"}, Preview(f))
                   f.TextBox_replace_string.Text = "file"
                   f.TextBox_replace_string_with.Text = "doc"
                   f.Button_addreplacementchars.PerformClick()
                   Assert.Equal({"mydoc.txt"}, Preview(f))
                   f.TextBox_replace_string2.Text = ".txt"
                   f.TextBox_replace_string_with2.Text = ".md"
                   f.Button_addreplacementextensions.PerformClick()
                   Assert.Equal({"mydoc.md"}, Preview(f))
                   f.ListBox_Replacechars1.SelectedIndex = 0
                   f.Button_removereplacementchars.PerformClick()
                   Assert.Equal({"myfile.md"}, Preview(f))
                   f.TextBox_Beginning_String.Text = "A_"
                   f.CheckBox_custombeginningstring.Checked = True
                   f.TextBox_End_String.Text = "_v2"
                   f.CheckBox_customendstring.Checked = True
                   Assert.Equal({"A_myfile_v2.md"}, Preview(f))
                   f.NumericUpDown_padbeginningnums.Value = 3
                   f.CheckBox_addspace1.Checked = True
                   f.CheckBox_useconsnumsb4file.Checked = True
                   Assert.Equal({"001 A_myfile_v2.md"}, Preview(f))
                   f.NumericUpDown_beginconsecwithnum2.Value = 28
                   f.CheckBox_useconslettersafterfile.Checked = True
                   Assert.Equal({"001 A_myfile_v2AB.md"}, Preview(f))
                   f.CheckBox_replaceentirefilename.Checked = True
                   Assert.Equal({"001 A__v2AB.txt"}, Preview(f))
               End Sub)
    End Sub

End Class
