Imports Personal_Renamer
Imports PR = Personal_Renamer

''' <summary>Settings files, the Settings dialog, the window's options, Help.</summary>
<Collection("UI")>
Public Class SettingsTests

    ''' <summary>The settings file named in the settings, saved at shutdown and loaded at start.</summary>
    Private Shared Sub UseSettingsFile(path As String)
        ' Points the startup file setting at the path and turns on both saving at shutdown and
        ' loading at start. All three must be set before the main window closes, because closing
        ' is what writes the file that the next UI.NextStart reads back.
        PR.My.Settings.settingsfiletoloadatstartup = path
        PR.My.Settings.savesettingstofileonshutdown = True
        PR.My.Settings.loadsettingsfileatstartup = True
    End Sub

    ''' <summary>Every value that saveallrenamesettings writes, as text.</summary>
    Private Shared Function Snapshot(f As Form1) As String()
        ' The text fields, the monitor tick held on Form2 and both date pickers are collected
        ' first. Dates use the sortable "s" format, so two snapshots match only when every part of
        ' each date down to the second is equal.
        Dim s As New List(Of String) From {f.ComboBox_SourceDir_Wildcard.Text, f.ComboBox_Source_Dir.Text, f.ComboBox_Destination_dir.Text,
            f.buttoncopyormove.Text, CStr(PR.My.MyProject.Forms.Form2.NumericUpDownmonitorsourcedirtick.Value),
            f.TextBox_Beginning_String.Text, f.TextBox_End_String.Text, f.TextBox_stringsplitchar.Text, f.TextBox_splitstringitems.Text,
            f.TextBox_newdelimeter.Text, f.TextBox_findinfile.Text, f.TextBox_replaceinfile.Text,
            f.DateTimePicker_filecreated.Value.ToString("s"), f.DateTimePicker_filemodified.Value.ToString("s")}
        ' UI.AllControls walks every control nested under the tab pages, so a checkbox on any tab
        ' is included. Each entry is keyed by the control's name, so a mismatch shows which box
        ' differs.
        For Each c In f.TabControl1.Controls.Cast(Of Control).SelectMany(AddressOf UI.AllControls).OfType(Of CheckBox)()
            s.Add(c.Name & "=" & c.Checked)
        Next
        ' The counters are listed by hand, so a counter that is not in this list is never
        ' compared.
        For Each n In {f.NumericUpDown_trimleft, f.NumericUpDown_trimright, f.NumericUpDown_beginconsecwithnum1, f.NumericUpDown_padbeginningnums,
                       f.NumericUpDown_beginconsecwithnum2, f.NumericUpDown_padendingnums, f.NumericUpDown_trimstart, f.NumericUpDown_trimstart2}
            s.Add(n.Name & "=" & n.Value)
        Next
        ' The R1 and R2 prefixes keep the two list boxes apart, so an item that turns up in the
        ' other list counts as a difference.
        s.AddRange(f.ListBox_Replacechars1.Items.Cast(Of Object).Select(Function(o) "R1:" & CStr(o)))
        s.AddRange(f.ListBox_replacementextensions.Items.Cast(Of Object).Select(Function(o) "R2:" & CStr(o)))
        ' An array lets Assert.Equal compare the entries one by one and in order.
        Return s.ToArray()
    End Function

    ''' <summary>
    ''' Sets every option to a value other than its default and saves through the shutdown path. It
    ''' then checks the order of the sections in the file and the saved file list, and changes the
    ''' folder so that the next start must rebuild the list from disk.
    ''' </summary>
    <Fact>
    Public Sub RenameSettingsFileBringsEveryOptionBackAtTheNextStart()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim src = UI.NewFolder("a1.txt", "b2.txt")
                   Dim ini = UI.NewFolder() & "rename.ini"
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, src)
                   UI.TypeAndEnter(f.ComboBox_Destination_dir, UI.NewFolder())
                   f.ComboBox_SourceDir_Wildcard.Text = "*.txt"
                   ' One click switches the copy/move button, and the file check below expects
                   ' "Move to:" after it.
                   f.buttoncopyormove.PerformClick()
                   PR.My.MyProject.Forms.Form2.NumericUpDownmonitorsourcedirtick.Value = 45
                   For Each c In {f.CheckBox_filenamelowercase, f.CheckBox_removeallnumbers, f.CheckBox_removeallspaces, f.CheckBox_removeallsymbols,
                                  f.CheckBox_conslettercase, f.CheckBox_addspace2, f.Checkbox_filetrimleft, f.Checkbox_filetrimright,
                                  f.CheckBox_custombeginningstring, f.CheckBox_useconsnumsb4file, f.CheckBox_customendstring, f.CheckBox_useconslettersafterfile,
                                  f.CheckBox_splitfilename, f.CheckBox_internalfilechanges, f.CheckBox_applyfileattributes, f.CheckBox_fileattributereadonly,
                                  f.CheckBox_filecreateddate}
                       c.Checked = True
                   Next
                   ' The counters get 2, 3 and so on up to 9 in list order. Each value is
                   ' different, so a value read back into the wrong counter makes the snapshots
                   ' differ.
                   Dim n = 2
                   For Each c In {f.NumericUpDown_trimleft, f.NumericUpDown_trimright, f.NumericUpDown_beginconsecwithnum1, f.NumericUpDown_padbeginningnums,
                                  f.NumericUpDown_beginconsecwithnum2, f.NumericUpDown_padendingnums, f.NumericUpDown_trimstart, f.NumericUpDown_trimstart2}
                       c.Value = n
                       n += 1
                   Next
                   f.TextBox_Beginning_String.Text = "pre"
                   f.TextBox_End_String.Text = "post"
                   f.TextBox_stringsplitchar.Text = "-"
                   f.TextBox_splitstringitems.Text = "21"
                   f.TextBox_newdelimeter.Text = "_"
                   f.TextBox_findinfile.Text = "old"
                   f.TextBox_replaceinfile.Text = "new"
                   f.ListBox_Replacechars1.Items.Add("a | b")
                   f.ListBox_replacementextensions.Items.Add("txt | log")
                   f.DateTimePicker_filecreated.Value = New Date(2020, 3, 4, 5, 6, 7)
                   f.DateTimePicker_filemodified.Value = New Date(2021, 8, 9, 10, 11, 12)
                   ' The snapshot is taken while the window still exists, since f is closed below.
                   Dim before = Snapshot(f)
                   ' Makes the save include the source folder's file list, which the "=Existing"
                   ' lines below check.
                   PR.My.Settings.savelistoffileswithrenamesettings = True
                   UseSettingsFile(ini)
                   ' Closing the main window is the shutdown that writes the settings file.
                   f.Close()
                   Dim lines = IO.File.ReadAllLines(ini)
                   Dim order = {"[PRSAVEDATA]", "[Filter]", "FText=*.txt", "[Source Directory]", "SD=" & src, "[Destination Directory]",
                                "[FORM1SETTINGS]", "MOVEORCOPY=Move to:", "[LISTBOXREPLACE1]", "a | b", "[ENDLISTBOXREPLACE1]", "[EndForm1]"}
                   ' Keeping only the expected lines and dropping repeats leaves their first
                   ' occurrences in file order. This checks that each marker is present and that
                   ' they appear in this order, while other lines between them are ignored.
                   Assert.Equal(order, lines.Where(Function(l) order.Contains(l)).Distinct().ToArray())
                   ' The file list sits between the source folder line and the destination header.
                   ' Sorting makes the check independent of the order in which the folder was
                   ' listed.
                   Dim listed = lines.SkipWhile(Function(l) l <> "SD=" & src).Skip(1).TakeWhile(Function(l) l <> "[Destination Directory]")
                   Assert.Equal({"a1.txt=Existing", "b2.txt=Existing"}, listed.OrderBy(Function(l) l).ToArray())
                   ' The saved files are gone, so the list is made from the folder and no question is asked.
                   IO.File.Delete(src & "a1.txt")
                   ' After this neither saved name exists: a1.txt is deleted and b2.txt now
                   ' carries another name.
                   IO.File.Move(src & "b2.txt", src & "c3.txt")
                   Dim g = UI.NextStart()
                   ' Every option comes back the same as before the restart, including the tick
                   ' value on Form2 and both replacement lists.
                   Assert.Equal(before, Snapshot(g))
                   ' ListView1 shows only what the folder holds now, not the names saved in the
                   ' file.
                   Assert.Equal({"c3.txt"}, UI.Texts(g.ListView1))
               End Sub)
    End Sub

    ''' <summary>
    ''' The settings file is written by hand, with a date that cannot be parsed in the middle of the
    ''' form block.
    ''' </summary>
    <Fact>
    Public Sub SettingsFileStopsReadingAtABadValueAndKeepsWhatCameBefore()
        UI.Run(Sub()
                   UI.Fresh()
                   Dim src = UI.NewFolder("a.txt")
                   Dim ini = UI.NewFolder() & "bad.ini"
                   IO.File.WriteAllLines(ini, {"[PRSAVEDATA]", "[Filter]", "FText=*.txt", "[Source Directory]", "SD=" & src, "[Destination Directory]",
                                               "DD=" & src, "[FORM1SETTINGS]", "MOVEORCOPY=Copy to:", "NumericUpDownmonitorsourcedirtick=30",
                                               "CheckBox_filenameuppercase=True", "DateTimePicker_filecreated=not a date",
                                               "CheckBox_removeallletters=True", "[EndForm1]"})
                   UseSettingsFile(ini)
                   ' Save stores the three startup settings so that the Reload inside NextStart
                   ' reads them. Without it, Reload would bring back the values stored before.
                   PR.My.Settings.Save()
                   Dim g = UI.NextStart()
                   ' A value that comes before the bad date is applied.
                   Assert.True(g.CheckBox_filenameuppercase.Checked)
                   ' A value that comes after the bad date is not applied, so reading stopped at
                   ' that line.
                   Assert.False(g.CheckBox_removeallletters.Checked)
                   ' With uppercase on and the destination equal to the source, ListView2 shows
                   ' a.txt as A.txt. This shows that the filter, the source and the destination
                   ' from before the bad line were all used.
                   Assert.Equal({"A.txt"}, UI.Texts(g.ListView2))
                   ' A file that ends inside its settings block, or right after its first line, is read to its end.
                   IO.File.WriteAllLines(ini, {"[PRSAVEDATA]", "[Filter]", "FText=*.txt", "[Source Directory]", "SD=" & src, "[Destination Directory]",
                                               "DD=" & src, "[FORM1SETTINGS]", "MOVEORCOPY=Copy to:", "NumericUpDownmonitorsourcedirtick=30",
                                               "CheckBox_filenameuppercase=True"})
                   ' The file has no end marker, yet everything in it is still applied.
                   Assert.Equal({"A.txt"}, UI.Texts(UI.NextStart().ListView2))
                   ' When the file holds only its header line, no source folder is set and the box
                   ' stays empty.
                   IO.File.WriteAllLines(ini, {"[PRSAVEDATA]"})
                   Assert.Equal("", UI.NextStart().ComboBox_Source_Dir.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' The startup file is set through Form3's text box and checkboxes rather than directly, so the
    ''' dialog must pass its values to the settings before Exit saves them.
    ''' </summary>
    <Fact>
    Public Sub SettingsFileTypedInTheDialogIsSavedAtExitAndLoadedAtStart()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim ini = UI.NewFolder() & "start.ini"
                   f.SettingsToolStripMenuItem.PerformClick()
                   Dim d = PR.My.MyProject.Forms.Form3
                   d.TextBox_loadsettingsfileatstartup.Text = ini
                   d.CheckBox_loadsettingsfileatstartup.Checked = True
                   d.CheckBox_savesettinstofileatshutdown.Checked = True
                   f.TextBox_Beginning_String.Text = "pre"
                   f.ExitToolStripMenuItem.PerformClick()
                   ' The first line written is the header that the loader expects.
                   Assert.Equal("[PRSAVEDATA]", IO.File.ReadLines(ini).First())
                   Assert.Equal("pre", UI.NextStart().TextBox_Beginning_String.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Changes options in Form3 and checks that the main window applies them at once, that colours
    ''' and fonts can be reset, and that the values survive a restart.
    ''' </summary>
    <Fact>
    Public Sub SettingsDialogStoresItsOptionsAndShowsThemInTheMainWindow()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   f.SettingsToolStripMenuItem.PerformClick()
                   Dim d = PR.My.MyProject.Forms.Form3
                   d.NumericUpDown_directoryhistorylines.Value = 3
                   ' The history value is committed through the box's Validated event, which is
                   ' raised here just as leaving the box would raise it.
                   UI.Raise(d.NumericUpDown_directoryhistorylines, "OnValidated", EventArgs.Empty)
                   For Each c In {d.CheckBox_log_renames, d.CheckBox_log_filerenamerrors, d.CheckBox_log_Dragdrop, d.CheckBox_log_attributechanges, d.CheckBox_loginternalfilechanges}
                       c.Checked = False
                   Next
                   For Each c In {d.CheckBox_savefilelistatsettingsave, d.CheckBox_showhiddenitems, d.CheckBox_showsystemitems, d.CheckBox_showgridlines}
                       c.Checked = True
                   Next
                   ' Ticking grid lines applies them to both lists at once, before anything is
                   ' saved.
                   Assert.True(f.ListView1.GridLines And f.ListView2.GridLines)
                   d.TabControl1.SelectedIndex = 1
                   d.HScrollBar_Form1Opacity.Value = 60
                   ' An EndScroll at 60 sets the main window's opacity to 0.6, which is compared
                   ' to two decimals.
                   UI.Raise(d.HScrollBar_Form1Opacity, "OnScroll", New ScrollEventArgs(ScrollEventType.EndScroll, 60))
                   Assert.Equal(0.6, f.Opacity, 2)
                   ' Colours and font as if chosen in their dialogs, then back to the defaults.
                   PR.My.Settings.Listview1forecolor = Drawing.Color.Red
                   PR.My.Settings.Listview2forecolor = Drawing.Color.Red
                   PR.My.Settings.ERRORCOLOR = Drawing.Color.Blue
                   PR.My.Settings.listviewfont = New Drawing.Font(Drawing.FontFamily.GenericSerif, 14)
                   ' Applies the changed settings to the window, so the dialog has colours and a
                   ' font to show and then restore.
                   f.loadallcolors()
                   f.loadfonts()
                   ' Selecting the first colour entry shows red in the preview. The restore below
                   ' then resets only ListView1, so this entry is ListView1's text colour.
                   d.ListBox1.SelectedIndex = 0
                   Assert.Equal(Drawing.Color.Red, d.Button_colorpreview.BackColor)
                   ' Restoring the current colour resets only the selected entry, so ListView2
                   ' stays red.
                   d.Button_restorecurrentcolor.PerformClick()
                   Assert.Equal(Drawing.SystemColors.WindowText, f.ListView1.ForeColor)
                   Assert.Equal(Drawing.Color.Red, f.ListView2.ForeColor)
                   ' Restoring the defaults resets every colour, including the error colour, whose
                   ' default is PaleVioletRed.
                   d.ButtonRestoredefaultcolors.PerformClick()
                   Assert.Equal(Drawing.SystemColors.WindowText, f.ListView2.ForeColor)
                   Assert.Equal(Drawing.Color.PaleVioletRed, PR.My.Settings.ERRORCOLOR)
                   ' The font reset uses the listviewdefaultfont setting rather than the font
                   ' chosen above.
                   d.Button_resetfilenamefont.PerformClick()
                   Assert.Equal(PR.My.Settings.listviewdefaultfont, f.ListView2.Font)
                   ' Exit saves the settings; the checks after the restart read the stored values.
                   f.ExitToolStripMenuItem.PerformClick()
                   Dim g = UI.NextStart()
                   With PR.My.Settings
                       Assert.Equal(3, .DirHL)
                       Assert.False(.LOGFILERENAMES Or .LOGFILEERRORS Or .LOGDRAGDROP Or .LOGATTRIBUTECHANGES Or .LOGINTERNALCHANGES)
                       Assert.True(.savelistoffileswithrenamesettings And .showhiddenitems And .showsystemitems)
                   End With
                   ' Grid lines and opacity are applied again to the new window at start.
                   Assert.True(g.ListView1.GridLines)
                   Assert.Equal(0.6, g.Opacity, 2)
               End Sub)
    End Sub

    <Fact>
    Public Sub WindowOptionsAreRestoredAtTheNextStart()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   ' The distance is set before the tree is hidden and checked after it is
                   ' reopened at the end.
                   f.SplitContainer1.SplitterDistance = 300
                   f.ShowDirectoryTreeToolStripMenuItem.PerformClick()
                   Assert.True(f.SplitContainer1.Panel1Collapsed)
                   f.RenameOptionsMenuToolStripMenuItem.PerformClick()
                   Assert.True(f.SplitContainer2.Panel2Collapsed)
                   ' The quick rename panel closes to a height of zero.
                   f.Button_showquickrenameoptions.PerformClick()
                   Assert.Equal(0, f.Panel_QUICKRENAME.Height)
                   ' Each click flips its item. Expert mode, which Fresh turned on, ends off, and
                   ' tips end on, as the checks after the restart show.
                   f.ExpertModeToolStripMenuItem.PerformClick()
                   f.ShowTipsOnStartToolStripMenuItem.PerformClick()
                   f.ExitToolStripMenuItem.PerformClick()
                   Dim g = UI.NextStart()
                   Assert.True(g.SplitContainer1.Panel1Collapsed)
                   Assert.False(g.ShowDirectoryTreeToolStripMenuItem.Checked)
                   ' The button's text shows that the rename options panel was still collapsed at
                   ' the restart.
                   Assert.Equal("Show Advanced Menu", g.button_toggletabcontrol.Text)
                   Assert.True(g.SplitContainer2.Panel2Collapsed)
                   ' "^" on the button means the quick rename panel came back closed.
                   Assert.Equal("^", g.Button_showquickrenameoptions.Text)
                   Assert.False(g.ExpertModeToolStripMenuItem.Checked)
                   Assert.True(g.ShowTipsOnStartToolStripMenuItem.Checked)
                   ' Reopening the tree brings back the splitter at 300, so the distance survived
                   ' both the hidden state and the restart.
                   g.ShowDirectoryTreeToolStripMenuItem.PerformClick()
                   Assert.Equal(300, g.SplitContainer1.SplitterDistance)
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpMenuShowsTheHelpWindow()
        UI.Run(Sub()
                   UI.Fresh().HelpToolStripMenuItem2.PerformClick()
                   Assert.True(PR.My.MyProject.Forms.Helpform.Visible)
               End Sub)
    End Sub

End Class
