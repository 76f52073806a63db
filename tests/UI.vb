Imports System.Collections.Concurrent
Imports System.Threading

''' <summary>
''' Runs every test body on one long-lived thread, so the program's default form instances
''' (My.Forms is per thread) and their window handles stay the same from test to test.
''' </summary>
Public Module UI
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private worker As Thread

    Public Sub Run(body As Action)
        SyncLock work
            If worker Is Nothing Then
                worker = New Thread(Sub()
                                        For Each a In work.GetConsumingEnumerable()
                                            a()
                                        Next
                                    End Sub)
                worker.IsBackground = True
                worker.SetApartmentState(ApartmentState.STA)
                worker.Start()
            End If
        End SyncLock
        Dim done As New ManualResetEventSlim()
        Dim failure As Exception = Nothing
        work.Add(Sub()
                     Try
                         body()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>The main window as the program makes it (My.Forms), shown and loaded.</summary>
    Public Function Main() As Personal_Renamer.Form1
        Dim f = Personal_Renamer.My.MyProject.Forms.Form1
        If Not f.Visible Then f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' A new main window as the program makes it, on default settings with expert mode on (so no
    ''' message box waits for a click). The windows of the test before are disposed first.
    ''' </summary>
    Public Function Fresh() As Personal_Renamer.Form1
        CloseAll()
        Personal_Renamer.My.Settings.Reset()
        Personal_Renamer.My.Settings.IMANEXPERT = True
        Return Main()
    End Function

    ''' <summary>The next start: the windows go, the settings are read back as saved, a new main window is made.</summary>
    Public Function NextStart() As Personal_Renamer.Form1
        CloseAll()
        Personal_Renamer.My.Settings.Reload()
        Return Main()
    End Function

    Private Sub CloseAll()
        With Personal_Renamer.My.MyProject.Forms
            .Form2 = Nothing
            .Form3 = Nothing
            .AboutBox1 = Nothing
            .Helpform = Nothing
            .Form1 = Nothing
        End With
    End Sub

    ''' <summary>A new empty folder with the given files in it; the path ends with a separator.</summary>
    Public Function NewFolder(ParamArray files As String()) As String
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "prtest-" & Guid.NewGuid().ToString("N")) & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(dir)
        For Each f In files
            IO.File.WriteAllText(dir & f, f)
        Next
        Return dir
    End Function

    ''' <summary>Types text into a box of the window and presses Enter, as a person would.</summary>
    Public Sub TypeAndEnter(box As ToolStripComboBox, text As String)
        box.Text = text
        PressKey(box.ComboBox, ChrW(Keys.Enter))
    End Sub

    Public Sub PressKey(target As Control, key As Char)
        Raise(target, "OnKeyPress", New KeyPressEventArgs(key))
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Clicks the button with the given text in the next modal window (a message box, or a file
    ''' dialog whose file name was set beforehand), as a person would.
    ''' </summary>
    Public Sub Answer(button As String)
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim box = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(w) w.Modal)
                               If box Is Nothing Then Return
                               t.Dispose()
                               AllControls(box).OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>The control and every control inside it, at any depth.</summary>
    Public Function AllControls(c As Control) As IEnumerable(Of Control)
        Return {c}.Concat(c.Controls.Cast(Of Control)().SelectMany(AddressOf AllControls))
    End Function

    ''' <summary>Raises an event through the object's own protected On... method, as the input behind it does.</summary>
    Public Sub Raise(target As Object, method As String, args As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {args})
    End Sub

    Public Function Texts(list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>The item texts in name order (Mono lists a folder's files unsorted).</summary>
    Public Function Sorted(list As ListView) As String()
        Return Texts(list).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray()
    End Function
End Module

''' <summary>All tests share the UI thread; at the end the windows are closed on it.</summary>
<CollectionDefinition("UI")>
Public Class UICollection
    Implements ICollectionFixture(Of UIFixture)
End Class

Public Class UIFixture
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        UI.Run(Sub()
                   For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                       f.Dispose()
                   Next
               End Sub)
    End Sub
End Class
