Partial Public Class Form1
    Inherits Form

    Private Sub showtreeview()
        ShowDirectoryTreeToolStripMenuItem.Checked = True
        SplitContainer1.Panel1Collapsed = False
        My.Settings.TREEVIEWON = True

        ShowDirectoryTreeToolStripMenuItem.Checked = True
        buttonopentreeview.Visible = False
    End Sub

    Private Sub hidetreeview()

        ShowDirectoryTreeToolStripMenuItem.Checked = False
        SplitContainer1.Panel1Collapsed = True
        My.Settings.TREEVIEWON = False
        ShowDirectoryTreeToolStripMenuItem.Checked = False
        buttonopentreeview.Visible = True
    End Sub

    Private Sub showpanel1()
        ' Open height is the tab control plus both toolstrips.
        Panel1.Size = New Size(Panel1.Width, TabControl1.Height + ToolStrip_Quickrename.Height + ToolStrip_advancedmenu.Height)
        button_toggletabcontrol.Text = "Hide Advanced Menu"
        RenameOptionsMenuToolStripMenuItem.Checked = True

        My.Settings.PANEL1ON = True
        ' Opening the advanced menu also shows the destination panel, and closing it hides it.
        ' The setting is checked so the panel is not shown or hidden twice.
        If My.Settings.showdestinationpanel = False Then
            showdestinationpanel()
        End If
    End Sub
    Private Sub hidepanel1()
        ' Closed height leaves only the quick rename toolstrip showing.
        Panel1.Size = New Size(Panel1.Width, ToolStrip_Quickrename.Height)
        button_toggletabcontrol.Text = "Show Advanced Menu"
        RenameOptionsMenuToolStripMenuItem.Checked = False

        My.Settings.PANEL1ON = False
        If My.Settings.showdestinationpanel = True Then
            hidedestinationpanel()
        End If
    End Sub

    Private Sub Source_dir_location_save() ' history of directories save
        Dim history As String
        history = My.Settings.SDHISTORY
        Dim historyentries As New List(Of String)
        ' With no saved history, the history becomes just the current text.
        If history = String.Empty Or history = Nothing Then
            history = ComboBox_Source_Dir.Text
        Else
            ' History is one string with entries joined by "?", newest first. "?" cannot occur
            ' in a Windows path, so splitting gives the entries back.
            For Each entry As String In Split(history, "?")
                historyentries.Add(entry)
            Next
            ' A text already in the history is not added again, so the stored string is left
            ' as it was.
            If Not matchesSourcetext(historyentries) Then
                history = ComboBox_Source_Dir.Text & "?" & history
            Else
                'its not a new entry 
                history = history

            End If

            ' +1 for new item being added
            If historyentries.Count + 1 > My.Settings.DirHL Then
                'we need to remove the last item in historyentries because we have a new string and it needs to be added

                historyentries.RemoveAt(historyentries.Count - 1)

            End If
        End If
        My.Settings.SDHISTORY = history
    End Sub
    Private Sub Destination_dir_location_save() ' history of directories save
        Dim history As String
        history = My.Settings.DDHISTORY
        Dim historyentries As New List(Of String)
        If history = String.Empty Or history = Nothing Then
            history = ComboBox_Destination_dir.Text
        Else
            For Each entry As String In Split(history, "?")
                historyentries.Add(entry)
            Next
            If Not matchesDestinationtext(historyentries) Then
                history = ComboBox_Destination_dir.Text & "?" & history
            Else
                'its not a new entry 
                history = history

            End If

            ' +1 for new item being added
            If historyentries.Count + 1 > My.Settings.DirHL Then
                'we need to remove the last item in historyentries because we have a new string and it needs to be added

                historyentries.RemoveAt(historyentries.Count - 1)

            End If
        End If
        My.Settings.DDHISTORY = history
    End Sub

    '_____________________________________Log file Handling_________________________________________

    Private Sub logitemtofile(ByVal stringtolog As String, ByVal filename As String)
        If My.Settings.MAINTAINLOGFILE = True And filename <> String.Empty Then
            ' The folder is the path with the file name cut off its end, e.g. "C:\logs\run.txt"
            ' gives "C:\logs\". Here a missing folder means nothing is written and no message is
            ' shown.
            If My.Computer.FileSystem.DirectoryExists(Mid(filename, 1, Len(filename) - Len(My.Computer.FileSystem.GetName(filename)))) = True Then

                Dim dateinfo As String = ""

                ' Check before opening, because opening for append creates the file. The
                ' header is written only into a new log.
                If My.Computer.FileSystem.FileExists(filename) = False Then
                    ' No zero padding, so a time of 9:05:02 is written as 9:5:2.
                    dateinfo = "[Personal Renamer] Log Created {" & System.DateTime.Now.Month & "/" & System.DateTime.Now.Day & "/" & System.DateTime.Now.Year & " - " & System.DateTime.Now.Hour & ":" & System.DateTime.Now.Minute & ":" & System.DateTime.Now.Second & "}"
                End If

                Dim objWrite = Nothing
                Try
                    objWrite = My.Computer.FileSystem.OpenTextFileWriter(filename, True) 'append to file
                Catch ex As Exception
                    ' When the file cannot be opened, the error goes to the log tab instead of a
                    ' message box, not through logitem, which would try this same file again. The
                    ' method returns with nothing written.
                    If My.Settings.IMANEXPERT = True Then
                        ListBox_log.Items.Add(ex.Message)
                    Else
                        MsgBox(ex.Message)
                    End If
                    Return

                End Try

                If dateinfo <> String.Empty Then
                    objWrite.writeline(dateinfo)
                    objWrite.writeline("-----------------------------------------------------------")
                End If

                objWrite.writeline(stringtolog)
                objWrite.close()
            End If
        End If
    End Sub
    Private Sub logitems(ByVal stringlist As List(Of String), ByVal filename As String)

        ' The whole log is saved to the chosen file whatever the continuous log setting is; only
        ' an empty file name is skipped.
        If filename <> String.Empty Then
            If My.Computer.FileSystem.DirectoryExists(Mid(filename, 1, Len(filename) - Len(My.Computer.FileSystem.GetName(filename)))) = True Then
                Dim dateinfo As String = ""

                If My.Computer.FileSystem.FileExists(filename) = False Then
                    dateinfo = "[Personal Renamer] Log Created {" & System.DateTime.Now.Month & "/" & System.DateTime.Now.Day & "/" & System.DateTime.Now.Year & " - " & System.DateTime.Now.Hour & ":" & System.DateTime.Now.Minute & ":" & System.DateTime.Now.Second & "}"
                End If

                Dim objWrite = Nothing
                Try
                    objWrite = My.Computer.FileSystem.OpenTextFileWriter(filename, True) 'append to file
                Catch ex As Exception
                    If My.Settings.IMANEXPERT = True Then
                        logitem(ex.Message)
                    Else
                        MsgBox(ex.Message)
                    End If
                    Return
                End Try
                If dateinfo <> String.Empty Then
                    objWrite.writeline(dateinfo)
                    objWrite.writeline("-----------------------------------------------------------")
                End If
                For Each stringtolog As String In stringlist
                    objWrite.writeline(stringtolog)
                Next
                objWrite.close()
            Else
                ' Unlike logitemtofile, a missing folder is reported to the user here.
                MsgBox("Directory for log file does not exist:" & vbLf & Mid(filename, 1, Len(filename) - Len(My.Computer.FileSystem.GetName(filename))), MsgBoxStyle.OkOnly, "Directory Error")
            End If
        End If
    End Sub
    Private Sub savelogtofile()
        Dim toLogstringlist As New List(Of String)
        If SaveFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim filename As String = SaveFileDialog2.FileName
            If filename <> String.Empty And filename <> Nothing Then
                If My.Computer.FileSystem.FileExists(filename) Then
                    ' No deletes the file, so logitems makes it again with a new header; Yes
                    ' appends to the end of the old log.
                    If MsgBox("File Exists, Continue logging on log file? (Yes), Replace log info(No)", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        My.Computer.FileSystem.DeleteFile(filename)
                    End If
                End If
                For Each item In ListBox_log.Items

                    toLogstringlist.Add(CStr(item))
                Next
                logitems(toLogstringlist, filename)
            End If
        End If
    End Sub ' saving the entire log file
    Public Sub setlogfilename() ' saving the log filename
        If SaveFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            Textbox_logfilename.Text = SaveFileDialog2.FileName
            ' This only stores the path; nothing is written until something is logged.
            My.Settings.LOGFILENAME = SaveFileDialog2.FileName

            Button_browselogfile.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            buttonclearlogfilename.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        End If


    End Sub
    '_______________________________________________


    Private Sub setsourcedir() 'set dialog to choose directory
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then


            ComboBox_Source_Dir.Text = FolderBrowserDialog1.SelectedPath

            Populate_listbox1()

        End If
    End Sub
    Private Sub setdestinationdir() 'set dialog to choose directory for destination  
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ComboBox_Destination_dir.Text = FolderBrowserDialog1.SelectedPath


            ' Tag keeps its own copy of the chosen path, apart from the text the user may
            ' edit.
            ComboBox_Destination_dir.Tag = ComboBox_Destination_dir.Text
            Populate_listbox2()
        End If
    End Sub

    Private Sub filter_history_save() ' history of filters save
        Dim filterentries As Object
        Dim isnewentry As Boolean = True
        ' isnewentry ends True when the filter text is not in the history yet, and only
        ' then is it put in front.
        If My.Settings.FILTERHISTORY = String.Empty Then
            isnewentry = True
        Else
            filterentries = Split(My.Settings.FILTERHISTORY, "?")
            For Each entry In filterentries

                If entry = ComboBox_SourceDir_Wildcard.Text Then
                    isnewentry = False
                End If
            Next
        End If

        If isnewentry Then
            My.Settings.FILTERHISTORY = ComboBox_SourceDir_Wildcard.Text & "?" + My.Settings.FILTERHISTORY
        End If
        ' The filter history is saved to disk at once; the directory history saves only set
        ' the value in memory.
        My.Settings.Save()
    End Sub
    Private Sub filter_history_load() ' history of filters load and set
        If My.Settings.FILTERHISTORY <> String.Empty Then
            Dim historyentries As New List(Of String)
            For Each entry As String In Split(My.Settings.FILTERHISTORY, "?")
                historyentries.Add(entry)
            Next 'first add it to a list of text  to see if its already added

            ComboBox_SourceDir_Wildcard.Items.Clear()
            For Each dirtextitem As String In historyentries 'now add the text list items to the combobox
                If (historyentries.IndexOf(dirtextitem) < My.Settings.DirHL) Then
                    ComboBox_SourceDir_Wildcard.Items.Add(dirtextitem)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' The stored history is never trimmed when saved; the cap is applied here. With DirHL =
    ''' 10, only entries at index 0 to 9 are shown.
    ''' </summary>
    Private Sub Source_dir_cache_locations_load() ' history of directories load and set
        If My.Settings.SDHISTORY <> String.Empty Then
            Dim historyentries As New List(Of String)
            For Each entry As String In Split(My.Settings.SDHISTORY, "?")
                historyentries.Add(entry)
            Next 'first add it to a list of text  to see if its already added

            ComboBox_Source_Dir.Items.Clear()
            For Each dirtextitem As String In historyentries 'now add the text list items to the combobox
                If (historyentries.IndexOf(dirtextitem) < My.Settings.DirHL) Then
                    ComboBox_Source_Dir.Items.Add(dirtextitem)
                End If
            Next
        End If
    End Sub
    Private Sub Destination_dir_cache_locations_load() ' history of directories load and set
        If My.Settings.DDHISTORY <> String.Empty Then
            Dim historyentries As New List(Of String)
            For Each entry As String In Split(My.Settings.DDHISTORY, "?")
                historyentries.Add(entry)
            Next 'first add it to a list of text  to see if its already added

            ComboBox_Destination_dir.Items.Clear()
            For Each dirtextitem As String In historyentries 'now add the text list items to the combobox
                If (historyentries.IndexOf(dirtextitem) < My.Settings.DirHL) Then
                    ComboBox_Destination_dir.Items.Add(dirtextitem)
                End If
            Next
        End If
    End Sub


    Private Sub togglelistview1details(ByVal columnindex As Integer, ByVal menuitem As System.Windows.Forms.ToolStripMenuItem) ' listview1
        ' The setting holds the shown column indices as digits, e.g. "013". Toggling 1 gives
        ' "03" and sets width 0, which hides the column. Adding it back appends the digit and
        ' sets width 100. An empty string (every column hidden) is a valid state.
        If My.Settings.listview1shownheaders IsNot Nothing Then
            Dim stringofheaderstoshow As String
            stringofheaderstoshow = My.Settings.listview1shownheaders
            If InStr(stringofheaderstoshow, columnindex.ToString, CompareMethod.Text) Then
                stringofheaderstoshow = Replace(stringofheaderstoshow, columnindex.ToString, "")
                My.Settings.listview1shownheaders = stringofheaderstoshow
                ListView1.Columns.Item(columnindex).Width = 0
                menuitem.Checked = False
            Else
                stringofheaderstoshow = stringofheaderstoshow & columnindex.ToString
                My.Settings.listview1shownheaders = stringofheaderstoshow
                ListView1.Columns.Item(columnindex).Width = 100
                menuitem.Checked = True
            End If
        End If
    End Sub
    Private Sub togglelistview2details(ByVal columnindex As Integer, ByVal menuitem As System.Windows.Forms.ToolStripMenuItem) ' listview2
        If My.Settings.listview2shownheaders IsNot Nothing Then
            Dim stringofheaderstoshow As String
            stringofheaderstoshow = My.Settings.listview2shownheaders
            If InStr(stringofheaderstoshow, columnindex.ToString, CompareMethod.Text) Then
                stringofheaderstoshow = Replace(stringofheaderstoshow, columnindex.ToString, "")
                My.Settings.listview2shownheaders = stringofheaderstoshow
                ListView2.Columns.Item(columnindex).Width = 0
                menuitem.Checked = False
            Else
                stringofheaderstoshow = stringofheaderstoshow & columnindex.ToString
                My.Settings.listview2shownheaders = stringofheaderstoshow
                ListView2.Columns.Item(columnindex).Width = 100
                menuitem.Checked = True
            End If
        End If
    End Sub


    Private Sub Form1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        ' Only file drops are accepted; for any other data Effect stays None and the cursor
        ' shows no-drop.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' If the data is of type filedrop, change the drop effect to include All
            ' standard drop effects.
            e.Effect = DragDropEffects.All
        End If

    End Sub

    ''' <summary>
    ''' Bring the window to the front after a drop. Setting TopMost on and straight off raises
    ''' it without leaving it pinned above other windows.
    ''' </summary>
    Private Sub Form1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop

        Me.Show()
        Me.TopMost = True
        Me.TopMost = False
        Me.Focus()

        ' Drops are refused while Timer2 runs, so the source directory cannot change under the
        ' folder monitor.
        If Timer2.Enabled = False Then
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                Dim DropList, Filepath, Dirpath As Object

                Dirpath = Nothing
                Filepath = Nothing
                Dim droppedfolder As Boolean = True
                DropList = e.Data.GetData(DataFormats.FileDrop)

                ' Only the first dropped item decides the folder. If it is a file, its parent
                ' folder is used; if it is a folder, that folder is used. If it is neither,
                ' Dirpath stays Nothing and the drop ends in the error branch below.
                If My.Computer.FileSystem.FileExists(DropList(0)) Then
                    Filepath = My.Computer.FileSystem.GetName(DropList(0))
                    ' Cut the file name off the end to get its folder, e.g. "C:\docs\a.txt"
                    ' becomes "C:\docs\".
                    Dirpath = Mid(DropList(0), 1, Len(DropList(0)) - Len(Filepath))

                    droppedfolder = False
                ElseIf My.Computer.FileSystem.DirectoryExists(DropList(0)) Then

                    Dirpath = DropList(0)
                    droppedfolder = True

                End If
                ' Keep a trailing backslash so "Dirpath & Filepath" below forms a full path
                ' and the folder compares equal to the combo box text, e.g. "C:\docs" becomes
                ' "C:\docs\".
                If InStrRev(Dirpath, "\") <> Len(Dirpath) Then Dirpath = Dirpath & "\"

                'CHECK IF ITS THE SAME DIRECTORY
                If Not UCase(ComboBox_Source_Dir.Text) = UCase(Dirpath) Then
                    ListView1.Items.Clear()
                    usefilesinlistview1 = True
                    ComboBox_Source_Dir.Text = Dirpath
                    Source_dir_location_save()
                End If
                If My.Computer.FileSystem.DirectoryExists(Dirpath) = True Then
                    If My.Settings.Item("LOGDRAGDROP") = True Then
                        logitem("Directory Drop: [" & Dirpath & "]")
                    End If
                    ' Every dropped item is looked up by name in Dirpath. Subfolders, and
                    ' files that are not in that folder, fail FileExists and are skipped.
                    For Each dropitem In DropList
                        Filepath = My.Computer.FileSystem.GetName(CStr(dropitem))
                        If My.Computer.FileSystem.FileExists(Dirpath & Filepath) And ListView1.Items.ContainsKey(Filepath) = False Then
                            ListView1.Items.Add(Filepath)
                            If My.Settings.Item("LOGDRAGDROP") = True Then
                                logitem("File Drop Success: [" & Filepath & "]")
                            End If
                        End If
                    Next

                    ' droppedfolder is False when the first item was a file: then only the
                    ' dropped files are listed. A dropped folder lists all its files.
                    If droppedfolder Then
                        usefilesinlistview1 = False
                        Populate_listbox1()
                    Else
                        usefilesinlistview1 = True
                        Populate_listbox1()
                    End If
                Else
                    DisableRenameStart("Drop Error: Source directory does not exist.")

                End If
                ' The destination list is refreshed only while its panel is shown.
                If My.Settings.showdestinationpanel = True Then
                    Populate_listbox2()
                End If
            Else
                MsgBox("Sorry there was a file drop error.", MsgBoxStyle.Critical)
            End If
        Else
            MsgBox("Personal Renamer is currently monitoring " & ComboBox_Source_Dir.Text & vbLf & "Drag/Drop is disabled. You must stop the monitor to change the source directory or add files.")
        End If
    End Sub

End Class
