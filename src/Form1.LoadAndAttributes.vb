' Restores the main window's saved look and state at load time, and holds the helpers that switch
' renaming on or off and apply timestamps and attributes to a file. Form1_Load is the entry point.
' It loads the filter and directory histories, then calls loadpreferences for fonts, colours,
' panels, quick-rename defaults, visible list columns, an optional startup settings file and the
' log file name. It then sets the icons, starts the explorer view and, only when trialenabled is
' set, sets up the trial title and timer. DisableRenameStart and EnableRenameStart move the rename
' button, menu item and status label between an error state and Ready. applyattributestofile reads
' the date and attribute check boxes and passes each flag to filereadonly, filehidden or
' filesystem, which change a flag only when it differs from the wanted state.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub loadfonts()
        ListView1.Font = My.Settings.listviewfont
        ListView2.Font = My.Settings.listviewfont

    End Sub
    Sub loadallcolors()
        ListView1.ForeColor = My.Settings.Listview1forecolor
        ListView2.ForeColor = My.Settings.Listview2forecolor
        ' The setting is kept as a percentage, so a stored 85 becomes an Opacity of 0.85.
        Me.Opacity = My.Settings("RenamerOpacity") / 100

    End Sub
    ''' <summary>
    ''' Each saved setting is pushed onto its control, in a fixed order that ends with the optional
    ''' startup settings file and the log file name.
    ''' </summary>
    Sub loadpreferences()
        loadfonts()
        loadallcolors()
        If My.Settings("IMANEXPERT") = True Then
            ExpertModeToolStripMenuItem.Checked = True
        Else
            ExpertModeToolStripMenuItem.Checked = False
        End If
        If My.Settings.TREEVIEWON = True Then
            showtreeview()
        Else
            hidetreeview()
        End If
        If My.Settings.PANEL1ON = True Then
            showpanel1()
        Else
            hidepanel1()
        End If
        If My.Settings.showdestinationpanel = True Then
            showdestinationpanel()
        Else
            hidedestinationpanel()
        End If
        ' All-files wins if both defaults are set. If neither is set, the all-files default is
        ' written back to the settings so the two menu checks always end up opposite.
        If My.Settings.quickrenameallfilesdefault = True Then
            AllFilesToolStripMenuItem.Checked = True
            SelectedFilesToolStripMenuItem.Checked = False
        ElseIf My.Settings.quickrenameselectedfilesdefault = True Then
            SelectedFilesToolStripMenuItem.Checked = True
            AllFilesToolStripMenuItem.Checked = False
        Else
            My.Settings.quickrenameallfilesdefault = True
            AllFilesToolStripMenuItem.Checked = True
            SelectedFilesToolStripMenuItem.Checked = False
        End If
        If My.Settings.showquickrenameoptions = False Then
            hidequickrenameoptions()
        Else
            showquickrenameoptions()
        End If
        If My.Settings.showfilelistgridlines = True Then
            ListView1.GridLines = True
            ListView2.GridLines = True
        Else
            ListView1.GridLines = False
            ListView2.GridLines = False
        End If
        ' The list view type is always forced to the second entry, whatever was saved. Setting
        ' SelectedIndex can raise the combo's SelectedIndexChanged event during loading.
        comboboxlistviewtype.SelectedIndex = 1

        ' FILEMODE takes precedence over FOLDERMODE. When both are False, neither mode routine is
        ' called and the current mode is left as it is.
        If My.Settings.FILEMODE = True Then
            filemodeon()
        ElseIf My.Settings.FOLDERMODE = True Then
            foldermodeon()
        End If
        ' The saved size is matched as text, so a size whose text contains 64 (for example
        ' "{Width=64, Height=64}") picks the first entry, and any other size picks the second.
        If My.Settings.fileimagesize.ToString Like "*64*" Then
            combobox_fileimagesize.SelectedIndex = 0
        Else
            combobox_fileimagesize.SelectedIndex = 1
        End If
        SplitContainer1.SplitterDistance = My.Settings.SPLITTER1DISTANCE
        If My.Settings.showtips = True Then
            ShowTipsOnStartToolStripMenuItem.Checked = True
        End If
        ' An empty saved string hides every column but the first.
        If My.Settings.listview1shownheaders IsNot Nothing Then
            Dim shownheaders As String = My.Settings.listview1shownheaders
            For Each a As Object In ListView1.Columns
                ' Column 0 is always left visible, and column n corresponds to drop-down item n -
                ' 1 of the detail-options button.
                If a.index > 0 Then


                    ' InStr returns the match position, and any non-zero position counts as True.
                    ' With a saved "1,3", column 1 gets width 75 and a checked item, while column
                    ' 2 gets width 0 and an unchecked item.
                    If InStr(shownheaders, a.index.ToString, CompareMethod.Text) Then
                        a.Width = 75
                        buttonviewdetailoptions1.DropDownItems(a.index - 1).checked = True

                    Else
                        a.width = 0
                        buttonviewdetailoptions1.DropDownItems(a.index - 1).checked = False
                    End If
                End If
            Next


        End If

        ' Same rule as for ListView1, using the second list's saved headers and its own
        ' detail-options button.
        If My.Settings.listview2shownheaders IsNot Nothing Then
            Dim shownheaders As String = My.Settings.listview2shownheaders
            For Each a As Object In ListView2.Columns
                If a.index > 0 Then


                    If InStr(shownheaders, a.index.ToString, CompareMethod.Text) Then
                        a.Width = 75
                        buttonviewdetailoptions2.DropDownItems(a.index - 1).checked = True

                    Else
                        a.width = 0
                        buttonviewdetailoptions2.DropDownItems(a.index - 1).checked = False
                    End If
                End If
            Next


        End If
        ' A startup settings file is loaded only when autosave is off, the load-at-startup flag is
        ' on and the named file exists. It is read after the panels and columns above have been
        ' set.
        If My.Settings.autosavecurrentsettings = False Then


            If My.Settings.loadsettingsfileatstartup = True And My.Computer.FileSystem.FileExists(My.Settings.settingsfiletoloadatstartup) Then
                loadallrenamesettings(My.Settings.settingsfiletoloadatstartup)


            End If
        End If
        If My.Settings("LOGFILENAME") <> String.Empty Or My.Settings("LOGFILENAME") <> Nothing Then
            Textbox_logfilename.Text = My.Settings("LOGFILENAME")


        End If
    End Sub

    Private Sub addimagesandicons()

        ' Images are assigned in code rather than in the designer, and several buttons share one
        ' resource (Refresh, Apply, folder_explorer_icon, clock_48, _Erase).
        Me.Icon = My.Resources.Mainicon
        Buttonremoveitemsfromlistview1.Image = My.Resources._Erase
        Buttonremoveitemsfromlistview2.Image = My.Resources._Erase
        buttonclosetreeview.DisplayStyle = ToolStripItemDisplayStyle.Image
        buttonclosetreeview.Image = My.Resources.Close
        buttonopentreeview.DisplayStyle = ToolStripItemDisplayStyle.Image
        buttonopentreeview.Image = My.Resources.Right
        buttonsavelogtofile.Image = My.Resources.Save
        SaveCurrentSettingsToolStripMenuItem.Image = My.Resources.Save
        buttonexploresourcedir.Image = My.Resources.folder_explorer_icon
        buttonexploredestinationdir2.Image = My.Resources.folder_explorer_icon
        buttonrefreshsourcefiles.Image = My.Resources.Refresh
        buttonlistview2testrenamer.Image = My.Resources.Refresh
        ToolStripButton1.Image = My.Resources.Refresh
        TestRenameToolStripMenuItem.Image = My.Resources.Refresh
        RefreshDestinationFilesToolStripMenuItem.Image = My.Resources.Refresh
        buttonexploretreenode.Image = My.Resources.folder_explorer_icon
        button_toggletabcontrol.Image = My.Resources.tabs_48
        SplitButton_consnumbers1.Image = My.Resources.Apply
        Button_browselogfile.Image = My.Resources.Apply
        SplitButton_consletters1.Image = My.Resources.Apply
        UcaseToolStripMenuItem.Image = My.Resources.Apply
        LcaseToolStripMenuItem.Image = My.Resources.Apply
        buttonquickrename.Image = My.Resources.clock_48
        QuickRenameToolStripMenuItem.Image = My.Resources.clock_48
        QuickRenameAllItemsToolStripMenuItem.Image = My.Resources.clock_48
        RefresFileToolStripMenuItem.Image = My.Resources.Refresh
        RemoveSelectedItemsToolStripMenuItem.Image = My.Resources._Erase
        RemoveSelectedFilesToolStripMenuItem.Image = My.Resources._Erase

        ButtonUndo.Image = My.Resources.Undo
        buttonclearlogfilename.Image = My.Resources.No
        ' These two images go onto controls of Form2's default instance, not of this form.
        Form2.Button_pauseservicemonitor.Image = My.Resources.Pause
        Form2.Button_resumeservicemonitor.Image = My.Resources.Play

    End Sub

    Private Sub Form1_Disposed(sender As Object, e As EventArgs)

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString()
        autopopulatelistbox2 = True
        ' Mono's ToolStripTextBox passes no mouse events on to the item, so the padding box's
        ' clicks are taken from its TextBox (on .NET the item only relays these same events).
        AddHandler textboxquickrenamepadding.TextBox.MouseDown, AddressOf textboxquickrenamepadding_MouseDown
        ' Histories and directory caches are loaded before loadpreferences, which is followed by
        ' images, the explorer view and then the column sizing.
        filter_history_load()
        Source_dir_cache_locations_load()
        Destination_dir_cache_locations_load()
        loadpreferences()
        addimagesandicons()
        beginexplorer()
        For Each a As Object In filenamestringorder.Columns
            ' The three columns split the control's width evenly, so a 300-pixel-wide list gets
            ' three 100-pixel columns.
            a.width = filenamestringorder.Size.Width / 3
        Next
        If trialenabled = True Then
            Text &= " - Trial Version (Full)"
            Me.PurchaseOnlineToolStripMenuItem.Text = "Purchase online"

            ' An empty or missing registry value is first seeded from the setting. Otherwise the
            ' registry value replaces the setting, being parsed as a Double and converted to
            ' Integer, so the registry copy wins from then on.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\", "Default", "") = String.Empty Or My.Computer.Registry.GetValue("HKEY_CURRENT_USER\", "Default", "") = Nothing Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\", "Default", My.Settings.amiworthyval.ToString)
            Else
                My.Settings.amiworthyval = CInt(Convert.ToDouble(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\", "Default", Nothing)))


            End If

            ' Timerworthy runs only in trial mode and is stopped explicitly in the other branch.
            Timerworthy.Enabled = True
            Timerworthy.Start()
        Else
            EnterKeyToolStripMenuItem.Text = "Personal Renamer Website"
            Timerworthy.Enabled = False
            Timerworthy.Stop()

        End If

    End Sub

    Private Sub checkservicestatus()

    End Sub

    ''' <summary>
    ''' Called when the quick-rename input has an invalid character. It blocks every quick-rename
    ''' entry point and replaces the sample with an error text in ERRORCOLOR.
    ''' </summary>
    Private Sub disablequickrename()
        QuickRenameToolStripMenuItem.Enabled = False
        QuickRenameAllItemsToolStripMenuItem.Enabled = False
        buttonquickrename.Enabled = False
        Label_quickrenamesample.ForeColor = My.Settings.ERRORCOLOR
        Label_quickrenamesample.Text = "[Invalid Character used]"
    End Sub
    ''' <summary>
    ''' Re-enables the same three entry points and rebuilds the sample through
    ''' createquickrenamelabel, because disablequickrename overwrote the label text.
    ''' </summary>
    Private Sub enablequickrename()
        QuickRenameToolStripMenuItem.Enabled = True
        QuickRenameAllItemsToolStripMenuItem.Enabled = True
        buttonquickrename.Enabled = True
        Label_quickrenamesample.ForeColor = Color.BlueViolet
        createquickrenamelabel()
    End Sub

    ''' <summary>
    ''' The reason text is shown in the status bar and also matched against wildcard patterns to
    ''' decide which input to colour with ERRORCOLOR. A reason such as "Source directory does not
    ''' exist" colours the source combo.
    ''' </summary>
    Public Sub DisableRenameStart(ByVal reasonfordisable As String)
        StatusLabel.Image = My.Resources._Error
        StatusLabel.ForeColor = My.Settings.ERRORCOLOR
        StatusLabel.Text = reasonfordisable
        StartRenameToolStripMenuItem.Enabled = False
        StartRenameToolStripMenuItem.Image = My.Resources.Bad_mark
        buttonstartrename.Enabled = False
        buttonstartrename.Image = My.Resources.Bad_mark
        StartRenameToolStripMenuItem.Text = "Start error:"
        ' The directory monitor is disabled along with renaming while a start error is shown.
        Button_opendirectorymonitor.Enabled = False
        DirectoryMonitorToolStripMenuItem.Enabled = False
        If StatusLabel.Text Like "Source*not*xist*" Then


            ComboBox_Source_Dir.BackColor = My.Settings.ERRORCOLOR
        End If
        ' A message containing "source" followed later by "filter" marks the wildcard box rather
        ' than the directory box.
        If StatusLabel.Text Like "*source*filter*" Then


            ComboBox_SourceDir_Wildcard.BackColor = My.Settings.ERRORCOLOR
        End If
        If StatusLabel.Text Like "Destination*not*xist*" Then

            ComboBox_Destination_dir.BackColor = My.Settings.ERRORCOLOR
        End If

    End Sub
    Public Sub EnableRenameStart()

        ' While the monitor is running, nothing is reset, so the status label and buttons keep
        ' whatever the monitor set.
        If Not ismonitoron() Then


            StatusLabel.Image = Nothing
            StatusLabel.ForeColor = System.Drawing.Color.FromKnownColor(KnownColor.ControlText)
            Button_opendirectorymonitor.Enabled = True
            DirectoryMonitorToolStripMenuItem.Enabled = True
            StatusLabel.BorderSides = ToolStripStatusLabelBorderSides.None
            StatusLabel.Text = "Ready"
            StartRenameToolStripMenuItem.Enabled = True
            StartRenameToolStripMenuItem.Image = My.Resources.Good_mark
            buttonstartrename.Enabled = True
            buttonstartrename.Image = My.Resources.Good_mark
            StartRenameToolStripMenuItem.Text = "Rename"
        End If

    End Sub
    ''' <summary>
    ''' Sets or clears the read-only flag on an existing file. Nothing happens if the file is
    ''' missing or the flag is already in the wanted state.
    ''' </summary>
    Private Sub filereadonly(ByVal fname As String, ByVal turnon As Boolean)
        If My.Computer.FileSystem.FileExists(fname) Then
            Dim fi As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(fname)
            If turnon = True Then
                ' The flag enum's text is lowercased and searched, so attributes such as
                ' "ReadOnly, Archive" become "readonly, archive" and match.
                If Not LCase(fi.Attributes.ToString) Like "*readonly*" Then
                    ' Plain addition and subtraction of the flag are correct only because the
                    ' check above guarantees it is absent before adding and present before
                    ' removing.
                    SetAttr(fname, GetAttr(fname) + FileAttribute.ReadOnly)
                    If My.Settings.LOGATTRIBUTECHANGES = True Then
                        logitem("Read-Only attribute applied: " & "[" & fname & "]")
                    End If
                End If
            Else

                If LCase(fi.Attributes.ToString) Like "*readonly*" Then
                    SetAttr(fname, GetAttr(fname) - FileAttribute.ReadOnly)
                    If My.Settings.LOGATTRIBUTECHANGES = True Then
                        logitem("Read-Only attribute removed: " & "[" & fname & "]")
                    End If

                End If

            End If

        End If

    End Sub


    ''' <summary>
    ''' Same pattern as filereadonly, applied to the Hidden flag.
    ''' </summary>
    Private Sub filehidden(ByVal fname As String, ByVal turnon As Boolean)
        If My.Computer.FileSystem.FileExists(fname) Then
            Dim fi As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(fname)
            If turnon = True Then
                If Not LCase(fi.Attributes.ToString) Like "*hidden*" Then
                    SetAttr(fname, GetAttr(fname) + FileAttribute.Hidden)
                    If My.Settings.LOGATTRIBUTECHANGES = True Then
                        logitem("Hidden attribute applied: " & "[" & fname & "]")
                    End If
                End If
            Else

                If LCase(fi.Attributes.ToString) Like "*hidden*" Then
                    SetAttr(fname, GetAttr(fname) - FileAttribute.Hidden)
                    If My.Settings.LOGATTRIBUTECHANGES = True Then
                        logitem("Hidden attribute removed: " & "[" & fname & "]")
                    End If

                End If

            End If

        End If
    End Sub
    ''' <summary>
    ''' Same pattern as filereadonly, applied to the System flag.
    ''' </summary>
    Private Sub filesystem(ByVal fname As String, ByVal turnon As Boolean)
        If My.Computer.FileSystem.FileExists(fname) Then
            Dim fi As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(fname)
            If turnon = True Then
                If Not LCase(fi.Attributes.ToString) Like "*system*" Then
                    SetAttr(fname, GetAttr(fname) + FileAttribute.System)
                    If My.Settings.LOGATTRIBUTECHANGES = True Then
                        logitem("System attribute applied: " & "[" & fname & "]")
                    End If
                End If
            Else

                If LCase(fi.Attributes.ToString) Like "*system*" Then
                    SetAttr(fname, GetAttr(fname) - FileAttribute.System)
                    If My.Settings.LOGATTRIBUTECHANGES = True Then
                        logitem("System attribute removed: " & "[" & fname & "]")
                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Updates the timestamps chosen in the date pickers and then, if requested, brings the three
    ''' attribute flags in line with their check boxes. A missing file is skipped entirely.
    ''' </summary>
    Private Sub applyattributestofile(ByVal filepath As String)
        Dim fi As IO.FileInfo = Nothing
        If My.Computer.FileSystem.FileExists(filepath) Then
            fi = My.Computer.FileSystem.GetFileInfo(filepath)
            ' Only the timestamp changes are inside this Try. A failure there is logged when
            ' LOGFILEERRORS is set, and the attribute step still runs.
            Try

                If CheckBox_filecreateddate.Checked = True Then
                    ' The previous time is captured before the change so the log line can show the
                    ' old and new values.
                    Dim old As String = fi.CreationTime.ToString
                    fi.CreationTime = DateTimePicker_filecreated.Value
                    If My.Settings.LOGATTRIBUTECHANGES = True Then
                        logitem("File Creation time changed: " & "[" & filepath & "]" & " [" & old & "]" & " to [" & DateTimePicker_filecreated.Value)
                    End If
                End If
                If CheckBox_filemodifieddate.Checked = True Then
                    Dim old As String = fi.LastWriteTime.ToString
                    fi.LastWriteTime = DateTimePicker_filemodified.Value
                    If My.Settings.LOGATTRIBUTECHANGES = True Then
                        logitem("File Write time changed: " & "[" & filepath & "]" & " [" & old & "]" & " to [" & DateTimePicker_filemodified.Value)
                    End If
                End If

            Catch ex As Exception
                If My.Settings("LOGFILEERRORS") = True Then


                    logitem("Error: Unable to apply attributes  " & "[" & filepath & "]" & "    " & ex.Message)
                End If
            End Try
            ' With the apply box checked, each unchecked attribute box actively clears that flag
            ' instead of leaving it alone. These calls are outside the Try, so their exceptions
            ' reach the caller.
            If CheckBox_applyfileattributes.Checked = True Then
                If CheckBox_fileattributereadonly.Checked = True Then
                    filereadonly(filepath, True)
                Else
                    filereadonly(filepath, False)
                End If
                If CheckBox_fileattributehide.Checked = True Then
                    filehidden(filepath, True)
                Else
                    filehidden(filepath, False)
                End If
                If CheckBox_fileattributesystem.Checked = True Then
                    filesystem(filepath, True)
                Else
                    filesystem(filepath, False)
                End If
            End If
        End If
    End Sub
End Class
