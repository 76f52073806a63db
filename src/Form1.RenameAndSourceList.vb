' Builds new names for files or folders from the rename options on the form, and fills the source
' list view from the chosen source directory. Rename_File_string takes one name and may split off
' its extension. It passes the base through case changes, character removal, splitting, trimming
' and the replace lists, then adds optional beginning and end text. Populate_listbox1 checks and
' normalises the source path, then lists the matching files with thumbnails or detail columns;
' roundandreturnfilesize formats the Size column. When usefilesinlistview1 is True, a reload keeps
' only names already in the list, and Populate_listbox1 resets the flag before it returns.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the new name for one list entry. Nothing or an empty string is returned as is,
    ''' because comparing a String with Nothing treats both as empty. The steps always run in the
    ''' same order: case, numbers, letters, spaces, symbols, splitting, trimming, then the replace
    ''' pairs. Each step works on the output of the one before it.
    ''' </summary>
    Public Function Rename_File_string(ByVal stringtorename As String) As String
        'Runs through all settings and returns a file string using options from Renamer Form

        If stringtorename <> Nothing Then
            ' The extension stays "" in folder mode or when the name has no dot, so the whole name
            ' is treated as the base.
            Dim extension As Object

            'get file extension if populate listview is set to file mode
            If InStr(stringtorename, ".") > 0 And My.Settings.FILEMODE Then
                ' The Extension property keeps the leading dot, so "photo.JPG" gives ".JPG".
                extension = My.Computer.FileSystem.GetFileInfo(stringtorename).Extension
            Else
                extension = ""
            End If

            ' Cuts the extension off by length, so "a.b.txt" (7 chars) minus ".txt" (4 chars)
            ' gives the base "a.b".
            Dim stringtorename_no_extension As Object = Microsoft.VisualBasic.Left(stringtorename, Len(stringtorename) - Len(extension))

            ' With the whole name replaced, the base becomes empty and every later step in the
            ' ElseIf branch is skipped, including the extension replace pairs. The result is then
            ' only the beginning text, the end text and the extension.
            If CheckBox_replaceentirefilename.Checked Then
                stringtorename_no_extension = ""
            ElseIf CheckBox_replaceentirefilename.Checked = False Then

                'lowercase
                If CheckBox_filenamelowercase.Checked Then
                    ' Lowercase wins when both case boxes are checked.
                    stringtorename_no_extension = LCase(stringtorename_no_extension)
                ElseIf CheckBox_filenameuppercase.Checked Then
                    stringtorename_no_extension = UCase(stringtorename_no_extension)
                End If

                'numbers
                If CheckBox_removeallnumbers.Checked Then
                    stringtorename_no_extension = remove_all_numbers(stringtorename_no_extension)
                End If
                'Letters
                If CheckBox_removeallletters.Checked Then
                    stringtorename_no_extension = remove_all_letters(stringtorename_no_extension)
                End If
                'Spaces
                If CheckBox_removeallspaces.Checked Then
                    stringtorename_no_extension = remove_all_spaces(stringtorename_no_extension)
                End If
                'Symbols
                If CheckBox_removeallsymbols.Checked Then
                    stringtorename_no_extension = remove_all_symbols(stringtorename_no_extension)
                End If

                'File Name Splitting
                If CheckBox_splitfilename.Checked And TextBox_stringsplitchar.Text <> String.Empty Then
                    ' The split items box holds 1-based part positions separated by commas. For
                    ' example, "aa-bb-cc" split on "-" with items "3,1" and new delimiter "_"
                    ' gives "cc_aa". The order of the items sets the order of the parts, and a
                    ' repeated item repeats its part.
                    Dim splitstring() As String = Split(stringtorename_no_extension, TextBox_stringsplitchar.Text)
                    Dim tempstring As String = ""
                    For Each splititem As String In Split(TextBox_splitstringitems.Text, ",")
                        If splititem <> String.Empty Then
                            ' Position n is used only when at least n parts exist, so with 3 parts
                            ' an item of 4 is skipped. If no item matches, the base becomes empty.
                            If splitstring.Length > splititem - 1 Then
                                ' Only the first part that is kept goes in without the new
                                ' delimiter in front of it.
                                If tempstring = String.Empty Then
                                    tempstring &= splitstring(splititem - 1)
                                Else
                                    tempstring &= TextBox_newdelimeter.Text & splitstring(splititem - 1)
                                End If

                            End If
                        End If
                    Next
                    stringtorename_no_extension = tempstring
                End If

                'Trimming
                Dim protectedpart = Nothing
                ' The left side is trimmed first, so the right-side counts apply to the string
                ' after the left trim and after its protected part is put back.
                If Checkbox_filetrimleft.Checked Or Checkbox_filetrimleft2.Checked Or Checkbox_filetrimright.Checked Or Checkbox_filetrimright2.Checked Then
                    ' Both left modes need a trim left count above 0; with 0, a checked left box
                    ' does nothing.
                    If NumericUpDown_trimleft.Value > 0 Then
                        If NumericUpDown_trimstart.Value > 0 Then 'Don't bother with this if the trim start value is 0
                            ' Example: with trim start 2 and base "abcdef", the protected part is
                            ' "ab" and "cdef" is left to trim. A left trim of 1 then gives "def",
                            ' and the result is "abdef".
                            protectedpart = Mid(stringtorename_no_extension, 1, NumericUpDown_trimstart.Value) 'set protectedpart Save characters on the left
                            stringtorename_no_extension = Mid(stringtorename_no_extension, NumericUpDown_trimstart.Value + 1) 'reset starting string to start trimming after the saved chars
                        End If
                        If Checkbox_filetrimleft.Checked Then
                            ' Mid from position N+1 drops the first N characters. If N is equal to
                            ' or greater than the length, the whole unprotected part is removed.
                            stringtorename_no_extension = Mid(stringtorename_no_extension, NumericUpDown_trimleft.Value + 1)
                        ElseIf Checkbox_filetrimleft2.Checked Then
                            If Len(stringtorename_no_extension) > NumericUpDown_trimleft.Value Then
                                ' Keeps only the first N characters (N = trim left value) of what
                                ' follows the protected part, for example "abcdefgh" with N = 3
                                ' gives "abc". A string of N characters or fewer is left unchanged.
                                stringtorename_no_extension = StrReverse(Mid(StrReverse(stringtorename_no_extension), Len(stringtorename_no_extension) - NumericUpDown_trimleft.Value + 1)) 'make string smaller
                            End If
                        End If
                        ' An empty protected part counts as Nothing here, so it is skipped, which
                        ' does not change the result.
                        If Not protectedpart = Nothing Then
                            stringtorename_no_extension = protectedpart & stringtorename_no_extension 'return chars on left back to string
                            protectedpart = Nothing
                        End If
                    End If
                    If NumericUpDown_trimright.Value > 0 Then
                        If NumericUpDown_trimstart2.Value > 0 Then 'Don't bother with this if the trim start value is 0
                            ' Example: with right trim start 2 and base "abcdef", "ef" is saved
                            ' and "abcd" remains. A right trim of 1 gives "abc", and the result is
                            ' "abcef".
                            protectedpart = StrReverse(Mid(StrReverse(stringtorename_no_extension), 1, NumericUpDown_trimstart2.Value)) 'reverse string and set protectedpart Save characters on the right
                            stringtorename_no_extension = StrReverse(Mid(StrReverse(stringtorename_no_extension), NumericUpDown_trimstart2.Value + 1)) 'reverse string and delete saved items on right
                        End If
                        If Checkbox_filetrimright.Checked Then
                            ' Reversing, dropping the first N characters and reversing back
                            ' removes the last N characters, so "abcdef" with N = 2 gives "abcd".
                            stringtorename_no_extension = StrReverse(Mid(StrReverse(stringtorename_no_extension), NumericUpDown_trimright.Value + 1))
                        ElseIf Checkbox_filetrimright2.Checked Then
                            If Len(stringtorename_no_extension) > NumericUpDown_trimright.Value Then
                                ' Keeps only the last N characters, for example "abcdefgh" with N
                                ' = 3 gives "fgh". As on the left side, a shorter string is kept.
                                stringtorename_no_extension = Mid(stringtorename_no_extension, Len(stringtorename_no_extension) - NumericUpDown_trimright.Value + 1)  'make string smaller
                            End If
                        End If
                        If Not protectedpart = Nothing Then 'add back to string
                            stringtorename_no_extension = stringtorename_no_extension & protectedpart
                            protectedpart = Nothing
                        End If
                    End If
                End If

                'add replace text(s) to filename
                For Each replacestring As Object In ListBox_Replacechars1.Items
                    ' Each entry has the form "old | new", with spaces around the bar, and only
                    ' the first two fields are used. A start of 1 and a count of -1 replace every
                    ' match. Entries run in list order, so a later pair sees the output of earlier
                    ' ones.
                    Dim replacestringsplit As Object = Split(replacestring, " | ")
                    stringtorename_no_extension = Replace(stringtorename_no_extension, replacestringsplit(0), replacestringsplit(1), 1, -1)
                Next
                'extensions
                For Each replacestring As Object In ListBox_replacementextensions.Items
                    Dim replacestringsplit As Object = Split(replacestring, " | ")
                    ' These pairs act on the extension including its dot, so ".jpeg | .jpg" turns
                    ' ".jpeg" into ".jpg". When the extension is empty they produce "".
                    extension = Replace(extension, replacestringsplit(0), replacestringsplit(1), 1, -1)
                Next
            End If

            'assemble path
            Dim filestringout As String = stringtorename_no_extension & extension

            'add custom beginning or end
            If CheckBox_custombeginningstring.Checked Or CheckBox_customendstring.Checked Then
                If CheckBox_custombeginningstring.Checked And CheckBox_customendstring.Checked Then
                    ' Custom text goes around the base, before the extension. For example, "new_",
                    ' base "a", "_v2" and ".txt" give "new_a_v2.txt".
                    filestringout = TextBox_Beginning_String.Text & stringtorename_no_extension & TextBox_End_String.Text & extension
                ElseIf CheckBox_custombeginningstring.Checked And CheckBox_customendstring.Checked = False Then
                    filestringout = TextBox_Beginning_String.Text & stringtorename_no_extension & extension
                ElseIf CheckBox_customendstring.Checked And CheckBox_custombeginningstring.Checked = False Then
                    filestringout = stringtorename_no_extension & TextBox_End_String.Text & extension
                End If
            End If
            Return filestringout
        Else
            Return stringtorename
        End If
    End Function
    ''' <summary>
    ''' Formats a byte count in decimal units of 1000, rounded to two places; for example, 1536
    ''' gives "1.54 KB". The function has no As clause, so it returns an Object that holds the
    ''' string. Zero and negative sizes come back as a bare number with no unit, and sizes from
    ''' 10^18 up return "".
    ''' </summary>
    Public Function roundandreturnfilesize(ByVal size As Double)
        Select Case size
            Case Is < 1000 '0 bytes - 999 bytes
                If size > 0 Then
                    ' A size of 512 gives "512 B".
                    Return Math.Round(size, 2).ToString & " B"
                Else
                    Return Math.Round(size, 2).ToString
                End If
            Case Is < 1000000
                Return Math.Round(size / 1000, 2).ToString & " KB"
            Case Is < 1000000000
                Return Math.Round(size / 1000000, 2).ToString & " MB"
            Case Is < 1000000000000
                Return Math.Round(size / 1000000000, 2).ToString & " GB"
            Case Is < 1000000000000000
                Return Math.Round(size / 1000000000000, 2).ToString & " TB"
            Case Is < 1000000000000000000
                Return Math.Round(size / 1000000000000000, 2).ToString & " PB"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Rebuilds ListView1 from the source directory in file mode. Afterwards it updates the status
    ''' text, the progress bar and, if shown, the destination list. Folder mode is handed off at
    ''' once.
    ''' </summary>
    Public Sub Populate_listbox1()
        If My.Settings.FOLDERMODE Then
            Populate_listbox1_foldermode()
            Return
        End If

        StatusLabel.DisplayStyle = ToolStripItemDisplayStyle.Text
        ComboBox_Source_Dir.BackColor = Color.FromKnownColor(KnownColor.Window)
        ComboBox_SourceDir_Wildcard.BackColor = Color.FromKnownColor(KnownColor.Window)
        ' An empty path fails this test without touching the disk. A missing directory clears both
        ' lists and disables renaming in the Else branch.
        If ComboBox_Source_Dir.Text <> Nothing And My.Computer.FileSystem.DirectoryExists(ComboBox_Source_Dir.Text) Then
            ComboBox_Destination_dir.Enabled = True
            ' Trimming comes before the separator check, so trailing spaces cannot hide a
            ' separator at the end. File paths are later built by joining this text with a file
            ' name, which needs the trailing separator.
            ComboBox_Source_Dir.Text = LTrim(ComboBox_Source_Dir.Text)
            ComboBox_Source_Dir.Text = RTrim(ComboBox_Source_Dir.Text)
            ' InStr returns 0 when nothing is found, and 0 equals Nothing for an Integer. A
            ' backslash is preferred when the path contains one. A path with neither separator
            ' gets none added.
            If InStr(ComboBox_Source_Dir.Text, "\") <> Nothing Then 'add a trailing backslash to the source directory
                If Not InStrRev(ComboBox_Source_Dir.Text, "\") = Len(ComboBox_Source_Dir.Text) Then
                    ComboBox_Source_Dir.Text = ComboBox_Source_Dir.Text & "\"
                End If
            ElseIf InStr(ComboBox_Source_Dir.Text, "/") <> Nothing Then 'add a trailing forwardslash to the source directory
                If Not InStrRev(ComboBox_Source_Dir.Text, "/") = Len(ComboBox_Source_Dir.Text) Then
                    ComboBox_Source_Dir.Text = ComboBox_Source_Dir.Text & "/"
                End If
            End If

            ' History is saved only after the path was checked and normalised.
            Source_dir_location_save()
            filter_history_save()
            ListView1.Focus()

            'save files marked for rename in listview childitems
            Dim listviewitemslist As New List(Of String)
            If ListView1.Items.Count > 0 Then
                For Each listitem As Object In ListView1.Items
                    If My.Computer.FileSystem.FileExists(ComboBox_Source_Dir.Text & listitem.text) Then
                        listviewitemslist.Add(listitem.text.ToString)
                    End If
                Next
            End If

            StatusLabel.Image = Nothing
            ListView1.Items.Clear()
            Listview1status.Text = "0 Files."
            ImageListfiles1.Images.Clear()
            ImageListfiles1.ImageSize = My.Settings.fileimagesize

            'Attempt to get either files or foldernames
            Try
                ' Lists the directory once to check it can be read. If that fails, the error is
                ' logged in expert mode or shown in a message box, renaming is disabled, and the
                ' already cleared list stays empty.
                My.Computer.FileSystem.GetFiles(ComboBox_Source_Dir.Text)
            Catch ex As Exception
                If My.Settings.IMANEXPERT Then
                    logitem(ex.Message)
                Else
                    MsgBox(ex.Message)
                End If
                DisableRenameStart("Access to """ & ComboBox_Source_Dir.Text & """ was denied.")
                usefilesinlistview1 = False
                Return
            End Try

            'populate files
            ToolStripProgressBar1.Value = 0
            ToolStripProgressBar1.Visible = True
            ' The maximum matches the number of Increment calls. Skipped names and skipped system
            ' or hidden files never reach the Increment, but files that fail the filter still do.
            If usefilesinlistview1 = True Then
                ToolStripProgressBar1.Maximum = listviewitemslist.Count
            Else
                ToolStripProgressBar1.Maximum = My.Computer.FileSystem.GetFiles(ComboBox_Source_Dir.Text).Count
            End If
            My.Computer.FileSystem.GetDirectoryInfo(ComboBox_Source_Dir.Text)
            For Each FilePath As String In My.Computer.FileSystem.GetFiles(ComboBox_Source_Dir.Text)
                'skip item if the child override is set and file is not in the array of listviewitems
                If usefilesinlistview1 = True And listviewitemslist.Contains(My.Computer.FileSystem.GetName(FilePath)) = False Then
                    Continue For
                End If
                Dim fileinfo As FileInfo = My.Computer.FileSystem.GetFileInfo(FilePath)
                ' A file matches the selected filter item as written, or the typed filter text
                ' with both sides in uppercase, so a typed filter ignores case.
                If My.Computer.FileSystem.GetName(FilePath) Like ComboBox_SourceDir_Wildcard.SelectedItem Or UCase(My.Computer.FileSystem.GetName(FilePath)) Like UCase(ComboBox_SourceDir_Wildcard.Text) Then
                    ' Attributes.ToString lists flag names such as "Hidden, System", so a
                    ' lowercase Like test finds the flag.
                    If LCase(fileinfo.Attributes.ToString) Like "*system*" And My.Settings.showsystemitems = False Then : Continue For : End If
                    If LCase(fileinfo.Attributes.ToString) Like "*hidden*" And My.Settings.showhiddenitems = False Then : Continue For : End If
                    StatusLabel.Text = "Loading < " & My.Computer.FileSystem.GetName(FilePath) & " >"
                    StatusStrip1.Refresh()
                    Dim fileimagetooltip As Object = Nothing
                    ' Thumbnails are made only in view index 0 and only while Timer2 is off. In
                    ' other cases no image is added for the file.
                    If comboboxlistviewtype.SelectedIndex = 0 And Timer2.Enabled = False Then 'if listview is in File Manager / thumbs mode
                        Dim callBack As System.Drawing.Image.GetThumbnailImageAbort = New System.Drawing.Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)
                        Dim objSize As Size = My.Settings.fileimagesize
                        Try
                            Dim objBitmap As Bitmap = New Bitmap(FilePath)
                            ' The thumbnail size comes from the same setting as the image list
                            ' size, and the picture is stored under the file name. The tooltip
                            ' size divides by 1000, the same as the KB unit in
                            ' roundandreturnfilesize.
                            Dim objThumbnail As Image = objBitmap.GetThumbnailImage(objSize.Width, objSize.Height, callBack, IntPtr.Zero)
                            ImageListfiles1.Images.Add(My.Computer.FileSystem.GetName(FilePath), objThumbnail)
                            fileimagetooltip = "File size = " & Math.Round(fileinfo.Length / 1000, 2).ToString & "KB" &
                                vbCr & vbCr & "Image Properties:" & vbCr & "Width = " & objBitmap.Width.ToString & vbCr & "Height = " & objBitmap.Height.ToString & vbCr &
                                "Horizontal Resolution = " & objBitmap.HorizontalResolution.ToString & " dpi" & vbCr &
                                "Verticall Resolution = " & objBitmap.VerticalResolution.ToString & " dpi" & vbCr
                            objBitmap.Dispose()
                        Catch
                            ' Files that cannot be read as images get the question image under
                            ' their own key, and their tooltip stays Nothing.
                            ImageListfiles1.Images.Add(My.Computer.FileSystem.GetName(FilePath), My.Resources.Question)
                        End Try
                    End If
                    ' The item text and image key are both the file name, so each item finds the
                    ' image stored under that name. If no image was added, the item shows none.
                    ListView1.Items.Add(My.Computer.FileSystem.GetName(FilePath), My.Computer.FileSystem.GetName(FilePath)).ImageKey = My.Computer.FileSystem.GetName(FilePath)
                    Dim listitemfile As ListViewItem
                    ' The item that was just added is the last one in the list.
                    listitemfile = ListView1.Items.Item(ListView1.Items.Count - 1)
                    listitemfile.ToolTipText = fileimagetooltip
                    'add listview items if "Details" view is selected
                    If comboboxlistviewtype.SelectedIndex = 1 Then
                        ' A value is picked by the header text and added in column order. Headers
                        ' with other titles get no subitem here.
                        For Each colheaderitem As ColumnHeader In ListView1.Columns
                            Select Case colheaderitem.Text
                                Case "Size"
                                    listitemfile.SubItems.Add(roundandreturnfilesize(fileinfo.Length))
                                Case "Created"
                                    listitemfile.SubItems.Add(fileinfo.CreationTime.ToString)
                                Case "Modified"
                                    listitemfile.SubItems.Add(fileinfo.LastWriteTime.ToString)
                                Case "ReadOnly"
                                    If fileinfo.IsReadOnly Then
                                        listitemfile.SubItems.Add("Yes")
                                    Else
                                        listitemfile.SubItems.Add("No")
                                    End If
                                Case "Hidden"
                                    If LCase(fileinfo.Attributes.ToString) Like "*hidden*" Then
                                        listitemfile.SubItems.Add("Yes")
                                    Else
                                        listitemfile.SubItems.Add("No")
                                    End If
                                Case "System"
                                    If LCase(fileinfo.Attributes.ToString) Like "*system*" Then
                                        listitemfile.SubItems.Add("Yes")
                                    Else
                                        listitemfile.SubItems.Add("No")
                                    End If
                            End Select
                        Next
                    End If
                End If
                ListView1.Refresh()
                ToolStripProgressBar1.Increment(1)
            Next
            StatusLabel.ForeColor = Color.FromKnownColor(KnownColor.ControlText) 'color of status text in foldermode
            ' Counts every file in the directory, ignoring the filter and the attribute settings.
            ' This lets the status line tell a folder with no files apart from one where every
            ' file was filtered out.
            Dim filecount As Integer = My.Computer.FileSystem.GetFiles(ComboBox_Source_Dir.Text).Count
            If ListView1.Items.Count > 0 Then
                If ListView1.Items.Count > 1 Then
                    StatusLabel.Text = ListView1.Items.Count & " Files loaded."
                Else
                    StatusLabel.Text = ListView1.Items.Count & " File loaded."
                End If
            ElseIf filecount > 0 Then
                ' Example: 5 files with none shown, a "*.png" filter and hidden items turned off
                ' gives "0 out of 5 Files loaded, Check Source filter, Hidden files not shown".
                Dim tempstr As String = "0 out of " & filecount.ToString & " Files loaded"
                ' The hint is added unless the first three characters of the filter, ignoring
                ' case, are "*.*" or the filter is a plain "*".
                If String.Compare(ComboBox_SourceDir_Wildcard.Text, 0, "*.*", 0, 3, True) <> 0 And String.Compare(ComboBox_SourceDir_Wildcard.Text, "*", True) <> 0 Then
                    tempstr = tempstr & ", Check Source filter"
                End If
                If My.Settings.showhiddenitems = False Then
                    tempstr = tempstr & ", Hidden files not shown"
                End If
                If My.Settings.showsystemitems = False Then
                    tempstr = tempstr & ", System files not shown"
                End If
                StatusLabel.Text = tempstr
            ElseIf filecount = 0 Then
                StatusLabel.Text = "0 files in """ & ComboBox_Source_Dir.Text & """"
            End If
            If My.Settings.showdestinationpanel = True Then
                ' The destination list is rebuilt only after the source list is complete, so it
                ' reflects the new source items.
                Populate_listbox2()
            End If
            listview1statusupdate()
            ToolStripProgressBar1.Value = 0
            ToolStripProgressBar1.Visible = False
        Else
            ComboBox_Destination_dir.Enabled = False
            ListView1.Items.Clear()
            ListView2.Items.Clear()
            DisableRenameStart("Source directory does not exist.")
        End If
        ' The restriction applies to one reload only, and the access-denied return above drops it
        ' too.
        usefilesinlistview1 = False
    End Sub
End Class
