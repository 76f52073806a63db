''' <summary>
''' Checks the main window's state on startup and two of its random-string helpers. The first test
''' expects the title, a tree node whose Tag is the root of the temp folder's drive, and a typed
''' source folder filling the file list, with the second list showing the same names. The second
''' test expects the asked length for digits and letters, and letters that vary.
''' </summary>
<Collection("UI")>
Public Class MainWindowTests

    <Fact>
    Public Sub StartsAndListsATypedFolderWithItsPreview()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Assert.Equal("Personal Renamer 1.0.0.0", f.Text)
                   Dim root = IO.Path.GetPathRoot(IO.Path.GetTempPath())
                   Assert.Contains(f.TreeView1.Nodes.Cast(Of TreeNode)(), Function(n) CStr(n.Tag) = root)
                   Dim dir = UI.NewFolder("alpha.txt", "beta.txt")
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
                   Assert.Equal({"alpha.txt", "beta.txt"}, UI.Sorted(f.ListView1))
                   Assert.Equal(UI.Texts(f.ListView1), UI.Texts(f.ListView2))
               End Sub)
    End Sub

    <Fact>
    Public Sub RandomDigitsAndLettersComeWithTheAskedLength()
        UI.Run(Sub()
                   Dim f = UI.Main()
                   ' Leading zeros stay, and more digits than an Integer holds come back whole.
                   Assert.True(Enumerable.Range(1, 20).All(Function(n) Len(f.randomdigits(12)) = 12))
                   ' Each letter is a new draw.
                   Dim letters = f.randomletters(12)
                   Assert.Equal(12, letters.Length)
                   Assert.True(letters.Distinct().Count() > 1)
               End Sub)
    End Sub

End Class
