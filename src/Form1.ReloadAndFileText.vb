' Refreshes the selected entries of ListView1 from the files on disk, and replaces text inside
' files. reloadlistview1selectedfiles rebuilds each selected item's thumbnail and tooltip, or its
' detail columns, depending on the chosen view type. It drops items whose system or hidden
' attribute the settings no longer allow, and advances the progress bar once per item.
' refreshlistview2 repopulates the destination list only when that panel is shown and already has
' items. changeinternalfileitems replaces either substrings or whole lines in one file and reports
' whether it rewrote it.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Reload listview1 selected files"
    ''' <summary>
    ''' Each path is built by plain concatenation of the source directory text and the item text, so
    ''' the directory text must already end with a path separator.
    ''' </summary>
    Private Sub reloadlistview1selectedfiles()
        ' The status text is saved here and put back after the loop, so the last "Loading" message
        ' does not stay on screen.
        Dim savedstatustext As String = StatusLabel.Text
        For Each item As ListViewItem In ListView1.SelectedItems
            Dim fileInfo As FileInfo = My.Computer.FileSystem.GetFileInfo(ComboBox_Source_Dir.Text & item.Text)
            ' An item whose file no longer exists is left untouched, but it still counts toward
            ' the progress bar.
            If My.Computer.FileSystem.FileExists(ComboBox_Source_Dir.Text & item.Text) Then
                ' Attributes are tested by matching the lowercased enum text, so "Hidden, System"
                ' becomes "hidden, system" and matches both patterns. A file is removed if either
                ' matching setting is off.
                If LCase(fileInfo.Attributes.ToString) Like "*system*" And My.Settings.showsystemitems = False Then
                    ListView1.Items.Remove(item)
                ElseIf LCase(fileInfo.Attributes.ToString) Like "*hidden*" And My.Settings.showhiddenitems = False Then
                    ListView1.Items.Remove(item)
                Else
                    StatusLabel.Text = "Loading < " & My.Computer.FileSystem.GetName(fileInfo.Name) & " >"
                    StatusStrip1.Refresh()
                    Dim tooltiptext As Object = Nothing
                    ' Index 0 with Timer2 stopped rebuilds the thumbnail. Index 1 fills the detail
                    ' columns. Any other index, or index 0 while Timer2 runs, only updates the
                    ' status text and the progress bar.
                    If comboboxlistviewtype.SelectedIndex = 0 And Timer2.Enabled = False Then
                        Dim abortcallback As Image.GetThumbnailImageAbort = New Image.GetThumbnailImageAbort(AddressOf Me.ThumbnailCallback)
                        Dim imagesize As Size = My.Settings.fileimagesize
                        Try
                            Dim MyImage As Bitmap = New Bitmap(fileInfo.FullName)
                            Dim thumbnail As Image = MyImage.GetThumbnailImage(imagesize.Width, imagesize.Height, abortcallback, IntPtr.Zero)
                            ' The thumbnail is added to the image list under the file name as its
                            ' key.
                            ImageListfiles1.Images.Add(My.Computer.FileSystem.GetName(fileInfo.Name), thumbnail)
                            ' The size is shown as bytes divided by 1000 and rounded to two
                            ' places, so 1536 bytes shows as "1.54KB".
                            tooltiptext = "File size = " & Math.Round(fileInfo.Length / 1000, 2).ToString & "KB" & vbCr & vbCr &
                                        "Image Properties:" & vbCr &
                                        "Width = " & MyImage.Width.ToString & vbCr &
                                        "Height = " & MyImage.Height.ToString & vbCr &
                                        "Horizontal Resolution = " & MyImage.HorizontalResolution.ToString & " dpi" & vbCr &
                                        "Verticall Resolution = " & MyImage.VerticalResolution.ToString & " dpi" & vbCr
                            ' A Bitmap opened from a file keeps that file locked until disposed.
                            MyImage.Dispose()
                        Catch
                            ' Files that cannot be opened as bitmaps end up here. The placeholder
                            ' gets the file's key and the tooltip stays Nothing.
                            ImageListfiles1.Images.Add(My.Computer.FileSystem.GetName(fileInfo.Name), My.Resources.Question)

                        End Try
                        item.ToolTipText = tooltiptext
                    ElseIf comboboxlistviewtype.SelectedIndex = 1 Then
                        ' Columns are matched by header text. Columns with any other header keep
                        ' their old text, and the item must already have a subitem at each matched
                        ' column's index.
                        For Each c As ColumnHeader In ListView1.Columns
                            Select Case c.Text
                                Case Is = "Size"
                                    item.SubItems.Item(c.Index).Text = Math.Round(fileInfo.Length / 1000, 2).ToString & " KB"
                                Case Is = "Created"
                                    item.SubItems.Item(c.Index).Text = fileInfo.CreationTime.ToString
                                Case Is = "Modified"
                                    item.SubItems.Item(c.Index).Text = fileInfo.LastWriteTime.ToString
                                Case Is = "ReadOnly"
                                    If fileInfo.IsReadOnly Then
                                        item.SubItems.Item(c.Index).Text = "Yes"
                                    Else
                                        item.SubItems.Item(c.Index).Text = "No"
                                    End If
                                Case Is = "Hidden"
                                    If LCase(fileInfo.Attributes.ToString) Like "*hidden*" = True Then
                                        item.SubItems.Item(c.Index).Text = "Yes"
                                    Else
                                        item.SubItems.Item(c.Index).Text = "No"
                                    End If
                                Case Is = "System"
                                    If LCase(fileInfo.Attributes.ToString) Like "*system*" = True Then
                                        item.SubItems.Item(c.Index).Text = "Yes"
                                    Else
                                        item.SubItems.Item(c.Index).Text = "No"
                                    End If
                            End Select
                        Next
                        ' The detail view has no tooltip, so any earlier image tooltip is cleared.
                        item.ToolTipText = ""
                    End If
                End If
            End If
            ListView1.Refresh()
            ' The bar moves once for every selected item, whether it was updated, removed or
            ' missing.
            ToolStripProgressBar1.Increment(1)
        Next
        StatusLabel.Text = savedstatustext
    End Sub
#End Region

    Private Sub refreshlistview2()
        If My.Settings.showdestinationpanel = True And ListView2.Items.Count > 0 Then
            Populate_listbox2()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the file was rewritten. A missing file, empty search text, no match
    ''' or any exception gives False. With no declared return type, the result is an Object holding
    ''' a Boolean.
    ''' </summary>
    Private Function changeinternalfileitems(ByVal filenamewithpath As String, ByVal searchfor As String, ByVal replacewith As String, Optional ByVal replaceentireline As Boolean = False)
        Dim changed As Boolean = False
        Try
            If My.Computer.FileSystem.FileExists(filenamewithpath) = True And searchfor <> String.Empty Then
                If replaceentireline = False Then
                    Dim filetext As String = My.Computer.FileSystem.ReadAllText(filenamewithpath)
                    If filetext.Contains(searchfor) Then
                        ' Replace substitutes every occurrence, not just the first.
                        filetext = Replace(filetext, searchfor, replacewith)
                        changed = True
                    End If
                    ' The file is rewritten only when something matched, so a file without the
                    ' text keeps its bytes and encoding.
                    If changed Then My.Computer.FileSystem.WriteAllText(filenamewithpath, filetext, False)

                ElseIf replaceentireline = True Then
                    ' In whole-line mode, any line containing the search text is replaced
                    ' entirely. For example, with searchfor "a=" the line "a=1" becomes
                    ' replacewith. The other lines are kept as read.
                    Dim readthefile As StreamReader = My.Computer.FileSystem.OpenTextFileReader(filenamewithpath)
                    Dim lineofquestion As String = String.Empty
                    Dim outputlines As List(Of String) = New List(Of String)
                    While Not readthefile.EndOfStream
                        lineofquestion = readthefile.ReadLine()
                        If lineofquestion.Contains(searchfor) = True Then
                            outputlines.Add(replacewith)
                            changed = True
                        Else
                            outputlines.Add(lineofquestion)
                        End If
                    End While
                    ' The reader must be closed before the same file is opened for writing. As
                    ' above, a file without the text is not rewritten.
                    readthefile.Close()
                    If changed Then
                        ' The False argument overwrites the file rather than appending. Because
                        ' WriteLine is used, the last line always ends with a line terminator.
                        Dim writer As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(filenamewithpath, False)
                        For Each outputline As String In outputlines
                            writer.WriteLine(outputline)
                        Next
                        writer.Close()
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any read or write error returns False, even if a replacement had already been found.
            Return False
        End Try
        Return changed
    End Function
End Class
