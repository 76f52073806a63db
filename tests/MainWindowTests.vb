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

End Class
