Imports System.Reflection

''' <summary>
''' xUnit runs classes in the same named collection one after another, never in parallel.
''' </summary>
<Collection("UI")>
Public Class AboutTests

    <Fact>
    Public Sub AboutShowsTitleAndVersion()
        Dim app As Assembly = GetType(Personal_Renamer.Form1).Assembly
        UI.Run(Sub()
                   Dim about = Personal_Renamer.My.MyProject.Forms.AboutBox1
                   about.Show()
                   Try
                       ' The title must match exactly, but the version only has to appear
                       ' somewhere within the label text.
                       Assert.Equal(app.GetCustomAttribute(Of AssemblyTitleAttribute)().Title, about.LabelProductName.Text)
                       Assert.Contains(app.GetName().Version.ToString(), about.LabelVersion.Text)
                   Finally
                       ' Runs even when an assertion fails.
                       about.Close()
                   End Try
               End Sub)
    End Sub

End Class
