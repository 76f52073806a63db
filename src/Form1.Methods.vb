Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub Populate_listbox1_foldermode()
        StatusLabel.DisplayStyle = ToolStripItemDisplayStyle.Text
        'change the color of the comboboxes back to normal as we will try to populate if directory exists.
        ComboBox_Source_Dir.BackColor = Color.FromKnownColor(KnownColor.Window)
        ComboBox_SourceDir_Wildcard.BackColor = Color.FromKnownColor(KnownColor.Window)

        'check to see if the directory exists before trying to populate.
        If ComboBox_Source_Dir.Text <> Nothing And My.Computer.FileSystem.DirectoryExists(ComboBox_Source_Dir.Text) Then
            ' Reached only with a non-empty text naming an existing folder; a String compared with
            ' Nothing also matches an empty string.
            ComboBox_Destination_dir.Enabled = True
            'add the \ to the end of the directory in the source combo box
            'trim any spaces from the begining of the text of the combobox
            ComboBox_Source_Dir.Text = LTrim(ComboBox_Source_Dir.Text)

            'trim any spaces from the end of the text of the combobox
            ComboBox_Source_Dir.Text = RTrim(ComboBox_Source_Dir.Text)

            'InStr finds the first posistion of a defined string witin in another string. 0 = not found.
            'InstRev finds the last posistion of a defined string witin in another string. 0 = not found.

            'if the first posistion of the backslash was found then...
            If InStr(ComboBox_Source_Dir.Text, "\") <> 0 Then
                'and if the last position of the backshash is not the same longth as the length of the text...
                If InStrRev(ComboBox_Source_Dir.Text, "\") <> Len(ComboBox_Source_Dir.Text) Then
                    'add a \ to the end of the directory so the we can make a vaild target for copy or moving.
                    ComboBox_Source_Dir.Text = ComboBox_Source_Dir.Text & "\"
                End If
            Else
                ' A forward slash is used only when the text has no backslash. Text with neither
                ' separator is left unchanged.
                If InStr(ComboBox_Source_Dir.Text, "/") <> 0 Then
                    If InStrRev(ComboBox_Source_Dir.Text, "/") <> Len(ComboBox_Source_Dir.Text) Then
                        'add a / to the end of the directory so the we can make a vaild target for copy or moving.
                        ComboBox_Source_Dir.Text = ComboBox_Source_Dir.Text & "/"
                    End If
                End If
            End If

            'Save the source directory and the filter to their recent lists.
            Source_dir_location_save()
            filter_history_save()

            ListView1.Focus() 'why is this focus moved to the listview?

            ' The names must be taken before the Clear below. Only entries that still exist as
            ' folders under the source are kept, and they limit this reload when
            ' usefilesinlistview1 is True.
            Dim loadfromlastlistinglistview1 As New List(Of String)
            If ListView1.Items.Count > 0 Then
                For Each item In ListView1.Items
                    ' This path is valid only because the source text now ends in a separator, so
                    ' "C:\Data" became "C:\Data\".
                    If My.Computer.FileSystem.DirectoryExists(ComboBox_Source_Dir.Text & item.text) Then
                        loadfromlastlistinglistview1.Add(item.text.ToString)
                    End If
                Next
            End If

            StatusLabel.Image = Nothing
            ListView1.Items.Clear()
            Listview1status.Text = "0 Folders."

            Try
                ' The folder is listed once here so that a denied folder stops before the progress
                ' bar is set up. ListView1 is already cleared by then, so the remembered-name
                ' restriction is dropped before this exit as at the end.
                My.Computer.FileSystem.GetDirectories(ComboBox_Source_Dir.Text)
            Catch ex As Exception

                ' When IMANEXPERT is set, errors go to logitem instead of a message box.
                If My.Settings.IMANEXPERT = True Then
                    logitem(ex.Message)
                Else
                    MsgBox(ex.Message)
                End If
                DisableRenameStart("Access to " & ControlChars.Quote & ComboBox_Source_Dir.Text & ControlChars.Quote & " was denied.")
                usefilesinlistview1 = False
                Exit Sub
            End Try

            'populate the listview items in the first listview box

            ToolStripProgressBar1.Value = 0
            ToolStripProgressBar1.Visible = True
            If usefilesinlistview1 = True Then
                ' The maximum matches the items that can reach the increment below: the remembered
                ' names when reloading, otherwise every subfolder.
                ToolStripProgressBar1.Maximum = loadfromlastlistinglistview1.Count
            Else
                ToolStripProgressBar1.Maximum = My.Computer.FileSystem.GetDirectories(ComboBox_Source_Dir.Text).Count
            End If
            Dim lvwitem As ListViewItem
            For Each folderpath As String In My.Computer.FileSystem.GetDirectories(ComboBox_Source_Dir.Text)
                Dim folderinfo As DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(folderpath)
                ' The empty branch skips folders that are not in the remembered list when
                ' reloading from the last listing. Skipped folders do not advance the progress
                ' bar. Contains compares case-sensitively.
                If usefilesinlistview1 = True And loadfromlastlistinglistview1.Contains(folderinfo.Name) = False Then
                Else
                    ' The folder name is matched, as file mode matches the file name. SelectedItem
                    ' is matched as is, while Text is matched with both sides upper-cased, so that
                    ' test ignores case. Like treats a dot literally, so *.* passes only if the
                    ' name contains a dot.
                    If folderinfo.Name Like ComboBox_SourceDir_Wildcard.SelectedItem Or UCase(folderinfo.Name) Like UCase(ComboBox_SourceDir_Wildcard.Text) Then
                        'This line will check if the file is a system file. if "system" matches in the file attributes then we will take action upon the outcome of the checkbox in youroptions form
                        If LCase(folderinfo.Attributes.ToString) Like "*system*" And My.Settings.showsystemitems = False Then
                            ' Attributes.ToString lists flag names such as "Hidden, System,
                            ' Directory", so a substring match finds each flag.
                            GoTo nextitemdir
                        End If
                        If LCase(folderinfo.Attributes.ToString) Like "*hidden*" And My.Settings.showhiddenitems = False Then
                            GoTo nextitemdir
                        End If

                        StatusLabel.Text = "Loading < " & folderpath & " >"
                        ' The loop runs on the UI thread, so the strip must be repainted by hand
                        ' to show progress.
                        StatusStrip1.Refresh()
                        ListView1.Items.Add(folderinfo.Name)
                        ' Add appends, so the last item is the one just added.
                        lvwitem = ListView1.Items.Item(ListView1.Items.Count - 1)

                        If comboboxlistviewtype.SelectedIndex = 1 Then
                            Dim totalSize As Double = 0
                            Try
                                ' Only files directly inside the folder are counted; subfolders
                                ' are not summed. If reading fails midway, the size shown is what
                                ' was summed up to that point.
                                For Each filepath In My.Computer.FileSystem.GetFiles(folderpath)
                                    totalSize += My.Computer.FileSystem.GetFileInfo(filepath).Length
                                Next
                            Catch ex As Exception

                            End Try

                            ' Subitems are added in header order, with the item text as the first
                            ' column. SubItems(i) lines up with column i only while every later
                            ' header matches one of these cases exactly. An unmatched header gets
                            ' no subitem and shifts the later ones.
                            For Each Column As ColumnHeader In ListView1.Columns
                                Select Case Column.Text
                                    Case "Size"
                                        lvwitem.SubItems.Add(roundandreturnfilesize(totalSize))
                                    Case "Created"
                                        lvwitem.SubItems.Add(folderinfo.CreationTime.ToString)
                                    Case "Modified"
                                        lvwitem.SubItems.Add(folderinfo.LastWriteTime.ToString)
                                    Case "ReadOnly"
                                        If LCase(folderinfo.Attributes.ToString) Like "*readonly*" Then
                                            lvwitem.SubItems.Add("Yes")
                                        Else
                                            lvwitem.SubItems.Add("No")
                                        End If
                                    Case "Hidden"
                                        If LCase(folderinfo.Attributes.ToString) Like "*hidden*" Then
                                            lvwitem.SubItems.Add("Yes")
                                        Else
                                            lvwitem.SubItems.Add("No")
                                        End If
                                    Case "System"
                                        If LCase(folderinfo.Attributes.ToString) Like "*system*" Then
                                            lvwitem.SubItems.Add("Yes")
                                        Else
                                            lvwitem.SubItems.Add("No")
                                        End If
                                End Select
                            Next
                        End If
                    End If
                    ListView1.Refresh()
                    ' This counts every item that passed the remembered-name check, including
                    ' those the filter rejects. System or hidden skips jump past it.
                    ToolStripProgressBar1.Increment(1)
                End If
nextitemdir:
            Next
            StatusLabel.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
            ' This counts all subfolders, ignoring the filter and attribute settings, for the "0
            ' out of N" message.
            Dim foldercount As Integer = My.Computer.FileSystem.GetDirectories(ComboBox_Source_Dir.Text).Count
            If ListView1.Items.Count > 0 Then
                If ListView1.Items.Count > 1 Then
                    StatusLabel.Text = ListView1.Items.Count & " Folders loaded."
                Else
                    StatusLabel.Text = ListView1.Items.Count & " Folders loaded."
                End If
            ElseIf foldercount > 0 Then
                Dim statusstr As String = "0 out of " & foldercount.ToString & " Folders loaded"
                ' The filter note is added unless the filter starts with *.* (case ignored) or is a
                ' plain "*".
                If String.Compare(ComboBox_SourceDir_Wildcard.Text, 0, "*.*", 0, 3, True) <> 0 And String.Compare(ComboBox_SourceDir_Wildcard.Text, "*", True) <> 0 Then
                    statusstr = statusstr & ", Check Source filter"
                End If
                If My.Settings.showhiddenitems = False Then
                    statusstr = statusstr & ", Hidden folders not shown"
                End If
                If My.Settings.showsystemitems = False Then
                    statusstr = statusstr & ", System folders not shown"
                End If
                StatusLabel.Text = statusstr
            ElseIf foldercount = 0 Then
                StatusLabel.Text = "0 folders in " & ControlChars.Quote & ComboBox_Source_Dir.Text & ControlChars.Quote
            End If

            ' Keeps the preview in step with the new listing while the panel is visible.
            If My.Settings.showdestinationpanel = True Then
                Populate_listbox2_foldermode()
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
        ' Resetting here makes the remembered-name restriction apply to a single call. The
        ' access-denied exit above resets it too.
        usefilesinlistview1 = False

    End Sub

    ''' <summary>
    ''' In folder mode the work is handed to Populate_listbox2_foldermode. Otherwise it runs only
    ''' while autopopulatelistbox2 is True, and it gives ListView2 one preview name per ListView1
    ''' item, in the same order.
    ''' </summary>
    Public Sub Populate_listbox2()
        If My.Settings.FOLDERMODE = True Then
            Populate_listbox2_foldermode()
        ElseIf autopopulatelistbox2 = True Then

            If My.Computer.FileSystem.DirectoryExists(ComboBox_Source_Dir.Text) = False Then
                ComboBox_Destination_dir.Enabled = False
                ListView1.Items.Clear()
                DisableRenameStart("Source directory does not exist.")
                Exit Sub
            End If

            ' Runs at most twice. An empty destination is set to the source, which was checked to
            ' exist above; any other missing destination exits.
            While My.Computer.FileSystem.DirectoryExists(ComboBox_Destination_dir.Text) = False
                ListView2.Items.Clear()
                DisableRenameStart("Destination Directory does not exist.")
                If ComboBox_Destination_dir.Text = String.Empty Then
                    ComboBox_Destination_dir.Text = ComboBox_Source_Dir.Text
                Else
                    Exit Sub
                End If
            End While
            ' Reset only here, so an empty destination that took the source loses the error colour.
            ComboBox_Destination_dir.BackColor = Color.FromKnownColor(KnownColor.Window)

            If My.Settings.showdestinationpanel = False Then
                showdestinationpanel()
            End If

            ComboBox_Destination_dir.Text = LTrim(ComboBox_Destination_dir.Text)
            ComboBox_Destination_dir.Text = RTrim(ComboBox_Destination_dir.Text)

            'InStr finds the first posistion of a defined string witin in another string. 0 = not found.
            'InstRev finds the last posistion of a defined string witin in another string. 0 = not found.

            'if the first posistion of the backslash was found then...
            If InStr(ComboBox_Destination_dir.Text, "\") <> 0 Then

                'and if the last position of the backshash is not the same longth as the length of the text...
                If InStrRev(ComboBox_Destination_dir.Text, "\") <> Len(ComboBox_Destination_dir.Text) Then
                    'add a \ to the end of the directory so the we can make a vaild target for copy or moving.
                    ComboBox_Destination_dir.Text = ComboBox_Destination_dir.Text & "\"
                End If
            Else

                If InStr(ComboBox_Destination_dir.Text, "/") <> 0 Then

                    If InStrRev(ComboBox_Destination_dir.Text, "/") <> Len(ComboBox_Destination_dir.Text) Then
                        'add a / to the end of the directory so the we can make a vaild target for copy or moving.
                        ComboBox_Destination_dir.Text = ComboBox_Destination_dir.Text & "/"
                    End If
                End If
            End If

            'add current setting to recent folder save in settings
            Destination_dir_location_save()

            'why is this focus moved to the listview?
            ListView2.Focus()

            Dim addchar1 As String
            Dim addchar2 As String

            'if the checkbox is checked fr adding a spcae after then add one.
            'this is our seperator.
            If CheckBox_addspace1.Checked = True Then
                addchar1 = " "
            Else
                addchar1 = ""
            End If
            If CheckBox_addspace2.Checked = True Then
                addchar2 = " "
            Else
                addchar2 = ""
            End If

            Dim beginpad As Integer
            beginpad = NumericUpDown_padbeginningnums.Value
            Dim endpad As Integer
            endpad = NumericUpDown_padendingnums.Value
            ' The start values are held as Object so the late-bound += below carries them from
            ' item to item. One counter runs for the whole list, so with only numbers on, item k
            ' (counting from 0) gets start plus k.
            Dim startpoint1 As Object
            startpoint1 = NumericUpDown_beginconsecwithnum1.Value
            Dim startpoint2 As Object
            startpoint2 = NumericUpDown_beginconsecwithnum2.Value

            If startpoint1 = Nothing Then
                startpoint1 = 0
            End If
            If startpoint2 = Nothing Then
                startpoint2 = 0
            End If

            If ComboBox_Source_Dir.Text <> Nothing And ComboBox_Destination_dir.Text <> Nothing And My.Computer.FileSystem.DirectoryExists(ComboBox_Source_Dir.Text) And My.Computer.FileSystem.DirectoryExists(ComboBox_Destination_dir.Text) Then

                ' Copy or move applies only when the destination differs from the source.
                If Not aresourceanddestinationequal() Then
                    buttoncopyormove.Visible = True
                ElseIf aresourceanddestinationequal() Then
                    buttoncopyormove.Visible = False
                End If

                StatusLabel.Image = Nothing
                ListView2.Items.Clear()
                Listview2status.Text = "0 Items."

                If ListView1.Items.Count > 0 Then

                    ToolStripProgressBar1.Value = 0
                    ToolStripProgressBar1.Visible = True
                    ToolStripProgressBar1.Maximum = ListView1.Items.Count

                    'this loop will actually aseemble the filenames from the original to the new name applying the 
                    'selscted placement and settingd chosen

                    For Each item In ListView1.Items
                        Dim lvwitem As ListViewItem
                        StatusLabel.Text = "Generating sample filenames < " & item.text & " >"
                        StatusStrip1.Refresh()
                        Dim renamedname As Object
                        renamedname = Rename_File_string(item.text)

                        Dim extensionname As Object
                        Dim filenametoadd As Object
                        Try
                            ' The extension is split off so that additions go before it, and it is
                            ' added back when the row is made. For example, "photo.jpg" with
                            ' suffix 2, a pad of 2 and a space becomes "photo 02.jpg". If the name
                            ' can't be read as a path, the whole name is kept as the base.
                            extensionname = My.Computer.FileSystem.GetFileInfo(renamedname).Extension
                        Catch ex As Exception
                            extensionname = ""
                        End Try

                        filenametoadd = Microsoft.VisualBasic.Left(renamedname, Microsoft.VisualBasic.Len(renamedname) - Microsoft.VisualBasic.Len(extensionname))

                        ' Numbers and letters before the name share startpoint1. With both on,
                        ' each item takes two values: the number uses n, and the letter, placed in
                        ' front of it, uses n+1.
                        If CheckBox_useconsnumsb4file.Checked = True Or CheckBox_useconslettersb4file.Checked = True Then
                            If CheckBox_useconsnumsb4file.Checked = True Then
                                ' For example, a pad of 3 and a counter of 7 give "007". A counter
                                ' with 3 or more digits is used unpadded.
                                If beginpad > Microsoft.VisualBasic.Len(startpoint1.ToString) Then

                                    filenametoadd = StrDup(beginpad - Microsoft.VisualBasic.Len(startpoint1.ToString), "0") & startpoint1.ToString & addchar1 & filenametoadd
                                Else
                                    filenametoadd = startpoint1.ToString & addchar1 & filenametoadd
                                End If

                                startpoint1 += 1
                            End If

                            If CheckBox_useconslettersb4file.Checked = True Then
                                ' Letters start at 1 even when the counter is 0.
                                If startpoint1 = 0 Then
                                    startpoint1 = 1
                                End If
                                If CheckBox_conslettercase.Checked = False Then
                                    filenametoadd = itl(startpoint1) & addchar1 & filenametoadd
                                Else
                                    filenametoadd = LCase(itl(startpoint1)) & addchar1 & filenametoadd
                                End If
                                startpoint1 += 1
                            End If
                        End If


                        If CheckBox_useconsnumsafterfile.Checked = True Or CheckBox_useconslettersafterfile.Checked = True Then
                            If CheckBox_useconsnumsafterfile.Checked = True Then
                                If endpad > Microsoft.VisualBasic.Len(startpoint2.ToString) Then
                                    filenametoadd = filenametoadd & addchar2 & StrDup(endpad - Microsoft.VisualBasic.Len(startpoint2.ToString), "0") & startpoint2.ToString
                                Else
                                    filenametoadd = filenametoadd & addchar2 & startpoint2.ToString
                                End If
                                startpoint2 += 1
                            End If

                            If CheckBox_useconslettersafterfile.Checked = True Then
                                ' Letters after the name also start at 1 when the counter is 0.
                                If startpoint2 = 0 Then
                                    startpoint2 = 1
                                End If
                                If CheckBox_conslettercase2.Checked = False Then
                                    filenametoadd = filenametoadd & addchar2 & itl(startpoint2)
                                Else
                                    filenametoadd = filenametoadd & addchar2 & LCase(itl(startpoint2))
                                End If
                                startpoint2 += 1
                            End If
                        End If

                        ListView2.Items.Add(filenametoadd & extensionname)
                        lvwitem = ListView2.Items.Item(ListView2.Items.Count - 1)
                        ' This index-based lookup relies on ListView2 being cleared above and
                        ' filled one-for-one in ListView1 order.
                        lvwitem.ImageKey = ListView1.Items(lvwitem.Index).ImageKey

                        If comboboxlistviewtype.SelectedIndex = 1 Then
                            Dim cm2 As ColumnHeader = Nothing

                            For Each cm2 In ListView2.Columns
                                Select Case cm2.Text
                                    Case "Size"
                                        ' Subitems are copied by column index. ListView1 and
                                        ' ListView2 must have the same columns in the same order,
                                        ' and every ListView1 column must have been filled when
                                        ' the item was listed.
                                        lvwitem.SubItems.Add(ListView1.Items(lvwitem.Index).SubItems(cm2.Index).Text)
                                    Case "Created"
                                        If CheckBox_filecreateddate.Checked = True Then
                                            ' A chosen date is shown converted to UTC; an
                                            ' unchanged date is copied as it was listed.
                                            lvwitem.SubItems.Add(DateTimePicker_filecreated.Value.ToUniversalTime())
                                        Else
                                            lvwitem.SubItems.Add(ListView1.Items(lvwitem.Index).SubItems(cm2.Index).Text)
                                        End If
                                    Case "Modified"
                                        If CheckBox_filemodifieddate.Checked = True Then
                                            lvwitem.SubItems.Add(DateTimePicker_filemodified.Value.ToUniversalTime())
                                        Else
                                            lvwitem.SubItems.Add(ListView1.Items(lvwitem.Index).SubItems(cm2.Index).Text)
                                        End If
                                    Case "ReadOnly"
                                        If CheckBox_applyfileattributes.Checked = True Then
                                            If CheckBox_fileattributereadonly.Checked = True Then
                                                lvwitem.SubItems.Add("Yes")
                                            Else
                                                lvwitem.SubItems.Add("No")
                                            End If
                                        Else
                                            lvwitem.SubItems.Add(ListView1.Items(lvwitem.Index).SubItems(cm2.Index).Text)
                                        End If
                                    Case "Hidden"
                                        If CheckBox_applyfileattributes.Checked = True Then
                                            If CheckBox_fileattributehide.Checked = True Then
                                                lvwitem.SubItems.Add("Yes")
                                            Else
                                                lvwitem.SubItems.Add("No")
                                            End If
                                        Else
                                            lvwitem.SubItems.Add(ListView1.Items(lvwitem.Index).SubItems(cm2.Index).Text)
                                        End If
                                    Case "System"
                                        If CheckBox_applyfileattributes.Checked = True Then
                                            If CheckBox_fileattributesystem.Checked = True Then
                                                lvwitem.SubItems.Add("Yes")
                                            Else
                                                lvwitem.SubItems.Add("No")
                                            End If
                                        Else
                                            lvwitem.SubItems.Add(ListView1.Items(lvwitem.Index).SubItems(cm2.Index).Text)
                                        End If
                                End Select
                            Next
                        End If
                        ToolStripProgressBar1.Increment(1)
                    Next


                    ToolStripProgressBar1.Value = 0
                    ToolStripProgressBar1.Visible = False
                    listview2statusupdate()
                    testrenamer()

                ElseIf ListView1.Items.Count = 0 Then
                    testrenamer()

                    ' With nothing listed, the apply button stays usable only if an attribute or
                    ' date change is selected.
                    If CheckBox_applyfileattributes.Checked = True Or CheckBox_filecreateddate.Checked = True Or CheckBox_filemodifieddate.Checked = True Then
                        button_applyfileattribues.Enabled = True
                    Else
                        button_applyfileattribues.Enabled = False
                    End If

                    StatusLabel.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                    Try
                        ' This counts every file in the source, ignoring the filter, for the "0
                        ' out of N" message. A read failure is reported the same way as elsewhere.
                        Dim filecount As Integer = My.Computer.FileSystem.GetFiles(ComboBox_Source_Dir.Text).Count
                        If filecount > 0 Then
                            Dim statusstr As String = "0 out of " & filecount.ToString & " Files loaded"
                            ' As above, the note is added unless the filter's first three
                            ' characters are *.*, ignoring case, or it is a plain "*".
                            If String.Compare(ComboBox_SourceDir_Wildcard.Text, 0, "*.*", 0, 3, True) <> 0 And String.Compare(ComboBox_SourceDir_Wildcard.Text, "*", True) <> 0 Then
                                statusstr = statusstr & ", Check Source filter"
                            End If
                            If My.Settings.showhiddenitems = False Then
                                statusstr = statusstr & ", Hidden files not shown"
                            End If
                            If My.Settings.showsystemitems = False Then
                                statusstr = statusstr & ", System files not shown"
                            End If
                            StatusLabel.Text = statusstr
                        ElseIf filecount = 0 Then
                            StatusLabel.Text = "0 files in " & ControlChars.Quote & ComboBox_Source_Dir.Text & ControlChars.Quote
                        End If
                    Catch ex As Exception
                        If My.Settings.IMANEXPERT = True Then
                            logitem(ex.Message)
                        Else
                            MsgBox(ex.Message)
                        End If
                    End Try
                End If
            Else
                DisableRenameStart("Source or destination does not exist.")
            End If
            LabelCancel1.Visible = False

            GC.Collect()
        End If
    End Sub

End Class
