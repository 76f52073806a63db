Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Functions"

    Sub OrderByEx1()

        Dim pets As Pet() = _
            {New Pet With {.Name = "Barley", .Age = 8}, _
             New Pet With {.Name = "Boots", .Age = 4}, _
             New Pet With {.Name = "Whiskers", .Age = 1}}
        Dim query = pets.OrderBy(Function(animal) animal.Age)

        Dim sb As New System.Text.StringBuilder()

        For Each animal As Pet In query
            sb.AppendLine(animal.Name & " - " & animal.Age)
        Next

        MsgBox(sb.ToString())

        ' Produces the following output:
        '    Whiskers - 1
        '    Boots - 4
        '    Barley - 8

    End Sub


    ''' <summary>
    ''' begin add drive nodes.
    ''' </summary>
    Private Sub beginexplorer()
        Try
            For Each drive As System.IO.DriveInfo In My.Computer.FileSystem.Drives
                If drive.IsReady Then
                    ' The label reads as the volume label followed by the drive letter, e.g. "Data
                    ' (D:)". The full root path goes in Tag.
                    Dim tnode As TreeNode = TreeView1.Nodes.Add(drive.VolumeLabel & " (" & remove_all_symbols(drive.Name) & ":)")
                    tnode.Tag = drive.Name
                    AddAllFolders(tnode, drive.Name)
                End If
            Next
        Catch ex As Exception
            logitem(ex.Message)
        End Try
    End Sub

    ''' <summary>
    '''  add nodes
    ''' </summary>
    Private Sub AddAllFolders(TNode As TreeNode, FolderPath As String)
        ' One Try wraps the whole loop, so the first unreadable folder ends the listing of its
        ' siblings after the message is logged.
        Try
            For Each currentDirectory As System.String In My.Computer.FileSystem.GetDirectories(FolderPath)
                Dim childnode As TreeNode
                Dim folderinfo As DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(currentDirectory)
                ' The attribute flags are read as text such as "Hidden, System". The empty branch
                ' skips an item that a setting hides.
                If Not My.Settings.showsystemitems And LCase(folderinfo.Attributes.ToString) Like "*system*" Then
                Else
                    If Not My.Settings.showhiddenitems And LCase(folderinfo.Attributes.ToString) Like "*hidden*" Then
                    Else
                        childnode = TNode.Nodes.Add(currentDirectory.Substring(currentDirectory.LastIndexOf("\"c) + 1))
                        childnode.Tag = currentDirectory
                        TNode.ImageIndex = 0
                        ' The placeholder child gives the node an expand glyph without reading its
                        ' subfolders now. Only one level is loaded per call.
                        childnode.Nodes.Add("Loading...")
                    End If
                End If
            Next
        Catch ex As Exception
            logitem(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' open explorer here
    ''' </summary>
    Public Sub Open_Explorer(ByVal stFolder As String)
        If My.Computer.FileSystem.DirectoryExists(stFolder) Then
            ' The "/n," switch opens the folder in a new Explorer window.
            Shell("Explorer.exe /n," & stFolder, AppWinStyle.NormalFocus)
        Else
            MsgBox("Directory not found:" & vbLf & stFolder, MsgBoxStyle.Information)
        End If
    End Sub

    Public Function ThumbnailCallback() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' generate random integer with the given number of digits
    ''' </summary>
    Public Function randomdigits(ByVal digitcount As Integer) As String
        If digitcount < 1 Then
            digitcount = 1
        End If
        Dim digits = ""
        ' One generator serves every call; a new one made within the same clock tick would repeat
        ' the last draw.
        Static NewRandom As New Random()
        Dim Buffer As Byte() = New Byte(2) {}
        NewRandom.NextBytes(Buffer)
        While Len(digits) <> digitcount
            NewRandom.NextBytes(Buffer)
            ' Only the second digit of the byte's decimal text is kept. Bytes below 10 have no
            ' second digit, add nothing, and the loop draws again.
            digits &= Mid(Buffer(1).ToString(), 2, 1)
        End While
        Return digits
    End Function

    ''' <summary>
    '''  generate random string of the given length
    ''' </summary>
    Public Function randomletters(ByVal length As Integer) As String
        If length < 1 Then
            length = 1
        End If
        Dim draw = randomdigits(6)
        Dim letters = ""
        While Len(letters) <> length
            ' Digits three and four of the six-digit draw give 0 to 99. Values above 26, and 0,
            ' are redrawn. For example, digits "12" become Chr(76), "L". Each letter takes a
            ' new draw.
            While Mid(draw, 3, 2) > 26 Or Mid(draw, 3, 2) = 0
                draw = randomdigits(6)
            End While
            letters &= Chr(Mid(draw, 3, 2) + 64)
            draw = randomdigits(6)
        End While
        Return letters
    End Function

    Public Function randomnumber(ByVal digitcount As Integer) As String
        Dim digits = ""
        Dim NewRandom = New Random()
        If digitcount > 0 Then
            While Len(digits) <> digitcount
                ' Each digit is a new draw of 0 to 9.
                Dim digit = NewRandom.Next(10)
                digits &= digit
            End While
        End If
        Return digits
    End Function

    ''' <summary>
    ''' remove all numbers from the target string
    ''' </summary>
    ''' <param name="string_in">string to clean up</param>
    Private Function remove_all_numbers(ByVal string_in As String)
        If string_in <> String.Empty Then
            Return System.Text.RegularExpressions.Regex.Replace(string_in, "[0-9]", "")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' remove all letters from the target string
    ''' </summary>
    ''' <param name="string_in">things to clean up</param>
    Private Function remove_all_letters(ByVal string_in As String)
        If string_in <> String.Empty Then
            ' The comma in the class is literal, so commas are removed along with letters.
            Return System.Text.RegularExpressions.Regex.Replace(string_in, "[A-Z,a-z]", "")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' remove all empty spaces from the target string
    ''' </summary>
    ''' <param name="string_in">string to clean up</param>
    Private Function remove_all_spaces(ByVal string_in As String)
        If string_in <> String.Empty Then
            Return System.Text.RegularExpressions.Regex.Replace(string_in, " ", "")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' remove all symbols from the target string
    ''' </summary>
    ''' <param name="string_in">string to clean up</param>
    Private Function remove_all_symbols(ByVal string_in As String)
        If string_in <> String.Empty Then
            ' Inside the brackets, every caret after the first and every comma is literal.
            ' Letters, digits, spaces, commas and carets are kept, so drive name "C:\" becomes
            ' "C".
            Return System.Text.RegularExpressions.Regex.Replace(string_in, "[^A-Z,^a-z,^0-9,^ ]", "")
        Else
            Return ""
        End If
    End Function


    ''' <summary>
    ''' convert int to letter
    ''' </summary>
    Public Function itl(ByVal number As Integer)
        ' Values 1 to 26 map straight to A to Z. Zero or negatives give an empty string.
        If number > 0 And number < 27 Then
            Return Chr(number + 64)
        ElseIf number > 26 Then
            ' The divisor sits just above 26 so exact multiples fall to the lower quotient and
            ' leave 26 ("Z") rather than 0. For example, 27 gives "AA", 52 gives "AZ" and 702
            ' gives "ZZ".
            Return itl(Fix(number / 26.0000009)) & itl(Fix(number - (Fix(number / 26.0000009) * 26)))
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    '''  split the path into a directory and the filename itself if posible
    '''  (c:\\whatever\\filename.ext) > ("C:\\whatever\\" and "filename.ext")
    ''' </summary>
    ''' <param name="pathname">Filename with full path to split.</param>
    ''' <returns>A list(string) containing the extracted directory and filename strings as 
    ''' ("C:\\whatever\\","filename.ext")
    ''' </returns>
    Public Function split_path(ByVal pathname As String)
        Dim strs As New List(Of String)

        pathname = Replace(pathname, "/", "\")

        ' The path needs a colon, a backslash after the first character and a dot after the fourth
        ' character, e.g. "C:\a.txt".
        If InStr(pathname, ":", CompareMethod.Text) > 0 And InStr(pathname, "\", CompareMethod.Text) > 1 And InStr(pathname, ".", CompareMethod.Text) > 4 Then
            strs.Add(Mid(pathname, 1, Len(pathname) - Len(My.Computer.FileSystem.GetName(pathname))))
            strs.Add(My.Computer.FileSystem.GetName(pathname))

            ' The result is returned only when the folder part exists and the name has a dot.
            ' Otherwise the result is Nothing.
            If My.Computer.FileSystem.DirectoryExists(strs(0)) And strs(1) Like "*.*" Then
                Return strs
            Else
                Return Nothing
            End If
        End If
        Return Nothing
    End Function


    ''' <summary>
    '''  split filename from filetype
    ''' </summary>
    Private Function split_filename(ByVal filenamein)
        Dim fname = "" : Dim ftype = "" : Dim strs As New List(Of String)
        ' An empty name returns an empty list, not two empty strings.
        If Not filenamein = String.Empty Then
            If InStr(filenamein, ".") > 0 Then
                ' The extension includes its dot and covers only the last segment. For example,
                ' "report.tar.gz" splits into "report.tar" and ".gz".
                ftype = My.Computer.FileSystem.GetFileInfo(filenamein).Extension
            Else
                ftype = ""
            End If

            fname = Strings.Left(filenamein, Len(filenamein) - Len(ftype))
            strs.Add(fname)
            strs.Add(ftype)
        End If
        Return strs
    End Function

    ''' <summary>
    ''' match given list to source
    ''' </summary>
    Public Function matchesSourcetext(ByVal listtomatch As List(Of String))
        Dim found As Boolean
        For Each item In listtomatch
            ' The comparison ignores case, and any one match is enough.
            If UCase(item) = UCase(ComboBox_Source_Dir.Text) Then
                found = True
            End If
        Next
        If found = True Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' match given list to destination box
    ''' </summary>
    Public Function matchesDestinationtext(ByVal listtomatch As List(Of String))
        Dim found As Boolean
        For Each item In listtomatch
            If UCase(item) = UCase(ComboBox_Destination_dir.Text) Then
                found = True
            End If
        Next
        If found = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' resource and destination dir equals
    ''' </summary>
    Public Function aresourceanddestinationequal()
        If UCase(ComboBox_Source_Dir.Text) = UCase(ComboBox_Destination_dir.Text) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' crate quickrename label
    ''' </summary>
    Private Function createquickrenamelabel()

        ' ".ext" is kept when neither numbering nor letters is active.
        Dim samplename = "" : Dim samplesuffix = ".ext"

        If button_quickreplacefilename.Checked = True Then
            ' The typed text is the new name; its before/after items are disabled meanwhile.
            samplename = textboxquickrename.Text
        Else
            samplename = "Filename"
            If Buttonquickrenamelcase.Checked = True Then
                samplename = "filename"
            ElseIf Buttonquickrenameucase.Checked = True Then
                samplename = "FILENAME"
            End If
        End If

        If Not textboxquickrename.Text = String.Empty Then
            ' Text is added only when the chosen position item is both enabled and checked. With
            ' neither, the label shows no typed text.
            If AfterExistingFilenameToolStripMenuItem.Enabled = True And AfterExistingFilenameToolStripMenuItem.Checked = True Then
                samplename &= textboxquickrename.Text
            ElseIf BeforeFilenameToolStripMenuItem.Enabled = True And BeforeFilenameToolStripMenuItem.Checked = True Then
                samplename = textboxquickrename.Text & samplename
            End If

        End If

        If SplitButton_consnumbers1.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText Then
            ' Zeros pad the first number to the set width. For example, padding 3 shows
            ' "[Filename001.ext]".
            samplesuffix = StrDup(CInt(textboxquickrenamepadding.Text - 1), "0") & "1" & ".ext"
        ElseIf SplitButton_consletters1.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText Then
            If UcaseToolStripMenuItem.Checked = True Then
                samplesuffix = "A.ext"
            ElseIf LcaseToolStripMenuItem.Checked = True Then
                samplesuffix = "a.ext"
            End If
        End If

        Return "[" & samplename & samplesuffix & "]"
    End Function

#End Region

#Region "quick message dialog"
    ''' <summary>
    ''' quick message
    ''' </summary>
    Public Sub Alert(titlestring As String, alertstring As String)
        ' The message is suppressed entirely when the expert setting is on.
        If My.Settings.IMANEXPERT = False Then
            MsgBox(alertstring, , titlestring)
        End If
    End Sub
#End Region

#Region "hide/show destination panel"

    ''' <summary>
    ''' hide destination panel
    ''' </summary>
    Private Sub hidedestinationpanel()
        ' The choice is saved to settings, and the related toolbar items are hidden with the
        ' panel.
        My.Settings.showdestinationpanel = False
        SplitContainer2.Panel2Collapsed = True

        MenuToolStripButtonselectdestinationdir.Visible = False
        ToolStripButtonselectdestinationdir.Visible = False
        ToolStripSeparator5.Visible = False
    End Sub

    ''' <summary>
    ''' show destination panel
    ''' </summary>
    Private Sub showdestinationpanel()
        My.Settings.showdestinationpanel = True
        SplitContainer2.Panel2Collapsed = False

        MenuToolStripButtonselectdestinationdir.Visible = True
        ToolStripButtonselectdestinationdir.Visible = True
        ToolStripSeparator5.Visible = True
    End Sub

#End Region


End Class
