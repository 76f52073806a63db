Imports Personal_Renamer
Imports App = Personal_Renamer.My

<Collection("UI")>
Public Class MonitorTests

    ''' <summary>
    ''' My.Forms hands out a new default instance once the old one is disposed, so tests fetch the
    ''' monitor again after reopening it instead of keeping an old reference.
    ''' </summary>
    Private Shared Function Monitor() As Form2
        Return App.MyProject.Forms.Form2
    End Function

    ''' <summary>Raises a timer's Tick as its interval running out would.</summary>
    Private Shared Sub Tick(t As Timer)
        UI.Raise(t, "OnTick", EventArgs.Empty)
    End Sub

    ''' <summary>A main window on src and dst folders with the monitor window open.</summary>
    Private Shared Function Open(src As String, dst As String) As Form1
        Dim f = UI.Fresh()
        UI.TypeAndEnter(f.ComboBox_Source_Dir, src)
        UI.TypeAndEnter(f.ComboBox_Destination_dir, dst)
        f.Button_opendirectorymonitor.PerformClick()
        ' DoEvents lets the messages queued by the click run before the test looks at the monitor.
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Stored settings shape the monitor when it opens. The main window must be both hidden and
    ''' disabled while the monitor is open. Closing from the menu stores the new width and gives the
    ''' main window back.
    ''' </summary>
    <Fact>
    Public Sub OpeningTheMonitorHidesTheMainWindowUntilItCloses()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   App.Settings.showmonitorlog = False
                   App.Settings.formsize = New Drawing.Size(600, 500)
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, UI.NewFolder("a.txt"))
                   UI.TypeAndEnter(f.ComboBox_Destination_dir, UI.NewFolder())
                   f.Button_opendirectorymonitor.PerformClick()
                   Application.DoEvents()
                   Dim m = Monitor()
                   Assert.True(m.Visible)
                   ' Or on Booleans evaluates both sides, so the assert fails if either is still
                   ' True.
                   Assert.False(f.Visible Or f.Enabled)
                   ' The log is hidden by the settings, so the folder lists get the full height.
                   Assert.Equal(New Drawing.Size(600, 660), m.Size)
                   Assert.True(m.SplitContainer_foldersandlogs.Panel2Collapsed)
                   Assert.False(m.SplitContainer_foldersandlogs.Panel1Collapsed)
                   m.Width = 620
                   m.ExitToolStripMenuItem.PerformClick()
                   Assert.True(f.Visible And f.Enabled)
                   Assert.Equal(620, App.Settings.formsize.Width)

                   ' Opening again from the menu instead of the button must apply the width stored
                   ' at the last close.
                   f.DirectoryMonitorToolStripMenuItem.PerformClick()
                   Application.DoEvents()
                   m = Monitor()
                   Assert.False(f.Visible)
                   Assert.Equal(620, m.Width)
                   ' Starting monitoring and then closing the window directly must still stop both
                   ' main-window timers, not only the monitor's own controls.
                   m.buttonmonitorcontrol.PerformClick()
                   m.Close()
                   Assert.False(f.Timer1.Enabled Or f.Timer2.Enabled)
                   Assert.True(f.Visible And f.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub IntervalShowsAsMinutesIsStoredOnLeavingAndRestartsTheTimers()
        UI.Run(Sub()
                   Dim dir = UI.NewFolder()
                   Dim f = Open(dir, dir)
                   Dim m = Monitor()
                   ' Setting Value shows 90 seconds as 01:30 at once, but the stored interval
                   ' keeps its earlier 30 until Validated, the event raised when focus leaves the
                   ' box.
                   m.NumericUpDownmonitorsourcedirtick.Value = 90
                   Assert.Equal("01:30", m.Label_MonitorMin.Text)
                   Assert.Equal(30, App.Settings.currentmonitorseconds)
                   UI.Raise(m.NumericUpDownmonitorsourcedirtick, "OnValidated", EventArgs.Empty)
                   Assert.Equal(90, App.Settings.currentmonitorseconds)
                   ' Storing the interval while the monitor is stopped must not start Timer1.
                   Assert.False(f.Timer1.Enabled)

                   m.buttonmonitorcontrol.PerformClick()
                   ' A change while running takes effect at once: 5 seconds gives Timer1 a 5000 ms
                   ' interval, and the title counts down in the same mm:ss form.
                   m.NumericUpDownmonitorsourcedirtick.Value = 5
                   Assert.Equal(5000, f.Timer1.Interval)
                   Assert.True(f.Timer1.Enabled And f.Timer2.Enabled)
                   Assert.StartsWith("< 00:05 > Monitoring", m.Text)
                   m.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub EachPassMovesNumbersAndCountsTheNewFiles()
        UI.Run(Sub()
                   Dim src = UI.NewFolder("a.txt", "b.txt")
                   Dim dst = UI.NewFolder()
                   Dim f = Open(src, dst)
                   f.CheckBox_useconsnumsb4file.Checked = True
                   Dim m = Monitor()
                   m.NumericUpDownmonitorsourcedirtick.Value = 5
                   m.buttonmonitorcontrol.PerformClick()
                   Assert.Equal("Stop Monitor", m.buttonmonitorcontrol.Text)
                   ' Timer2 drives the countdown in the title: one tick takes it from 00:05 to
                   ' 00:04. A Timer1 tick runs a pass and resets the countdown to the full
                   ' interval.
                   Tick(f.Timer2)
                   Assert.StartsWith("< 00:04 > Monitoring", m.Text)
                   Tick(f.Timer1)
                   Assert.StartsWith("< 00:05 >", m.Text)
                   ' The first pass moved both files out of the source folder.
                   Assert.Empty(IO.Directory.GetFiles(src))
                   IO.File.WriteAllText(src & "c.txt", "c")
                   Tick(f.Timer1)
                   ' The folder's own listing order pairs the first batch with 1 and 2.
                   Dim moved = IO.Directory.GetFiles(dst).Select(AddressOf IO.Path.GetFileName).OrderBy(Function(s) s).ToArray()
                   ' With numbers before the name, the first batch gets 1 and 2, and the file
                   ' added before the second pass becomes 3c.txt. The count goes on across passes
                   ' instead of starting again at 1. Only the leading digit of the first two names
                   ' is compared.
                   Assert.Equal("12 3c.txt", moved(0)(0) & moved(1)(0) & " " & moved(2))
                   ' The running total shows on both windows, and each moved file adds one Moved
                   ' File entry to the monitor log.
                   Assert.Equal("3 Files Processed", m.labelmonitorlog.Text)
                   Assert.Equal("3 Files Processed", f.labelstatuslistboxlog.Text)
                   Assert.Equal(3, m.ListBox_monitorlog.Items.Cast(Of String)().Count(Function(s) s.StartsWith("Moved File")))

                   ' The status refresh timer runs while monitoring. Stopping turns it off along
                   ' with both main-window timers and puts both titles back.
                   Assert.True(m.Timer_Servicemonitorinfoupdate.Enabled)
                   m.buttonmonitorcontrol.PerformClick()
                   Assert.False(f.Timer1.Enabled Or f.Timer2.Enabled Or m.Timer_Servicemonitorinfoupdate.Enabled)
                   Assert.Equal("Directory Monitor", m.Text)
                   Assert.Equal("Personal Renamer 1.0.0.0", f.Text)
                   m.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' A pass whose destination folder is gone must stop the timers, close and dispose the monitor,
    ''' give the main window back, and leave the source file in place.
    ''' </summary>
    <Fact>
    Public Sub APassThatCannotStartStopsTheMonitorAndGivesTheMainWindowBack()
        UI.Run(Sub()
                   Dim src = UI.NewFolder("a.txt")
                   Dim dst = UI.NewFolder()
                   Dim f = Open(src, dst)
                   Dim m = Monitor()
                   m.buttonmonitorcontrol.PerformClick()
                   ' Deleting the destination after monitoring starts makes the next pass fail
                   ' before it moves anything.
                   IO.Directory.Delete(dst)
                   Tick(f.Timer1)
                   Assert.False(f.Timer1.Enabled Or f.Timer2.Enabled)
                   Assert.True(m.IsDisposed)
                   Assert.True(f.Visible And f.Enabled)
                   Assert.True(IO.File.Exists(src & "a.txt"))
               End Sub)
    End Sub

    <Fact>
    Public Sub FolderListsLogAndTheirToggles()
        UI.Run(Sub()
                   Dim src = UI.NewFolder("a.txt")
                   Dim dst = UI.NewFolder("z.txt")
                   Dim f = Open(src, dst)
                   Dim m = Monitor()
                   m.buttonmonitorcontrol.PerformClick()
                   Assert.Equal({"a.txt"}, m.ListBox_src.Items.Cast(Of String)().ToArray())
                   Assert.Equal({"z.txt"}, m.ListBox_dest.Items.Cast(Of String)().ToArray())
                   ' After one pass the source list is empty, and the destination list shows the
                   ' moved file alongside the file already there.
                   Tick(f.Timer1)
                   Assert.Empty(m.ListBox_src.Items)
                   Assert.Equal({"a.txt", "z.txt"}, m.ListBox_dest.Items.Cast(Of String)().ToArray())
                   ' PerformButtonClick clicks the main part of the split button, not its
                   ' drop-down.
                   m.Button_clearmonitorlog.PerformButtonClick()
                   Assert.Empty(m.ListBox_monitorlog.Items)

                   ' Each panel has a button and a menu item. The button collapses the panel and
                   ' stores the choice in settings, and the menu item shows the panel again.
                   m.Button_togglelistboxmonitor.PerformClick()
                   Assert.True(m.SplitContainer_foldersandlogs.Panel2Collapsed)
                   Assert.False(App.Settings.showmonitorlog)
                   m.HideLogToolStripMenuItem.PerformClick()
                   Assert.False(m.SplitContainer_foldersandlogs.Panel2Collapsed)
                   m.Button_showfolderlists.PerformClick()
                   Assert.True(m.SplitContainer_foldersandlogs.Panel1Collapsed)
                   Assert.False(App.Settings.showmonitorfolderlists)
                   m.FolderStatusToolStripMenuItem.PerformClick()
                   Assert.False(m.SplitContainer_foldersandlogs.Panel1Collapsed)
                   ' A folder removed between passes leaves the lists empty at the next status refresh.
                   IO.Directory.Delete(dst, True)
                   ' Ticking only the status timer refreshes the lists without running a pass.
                   Tick(m.Timer_Servicemonitorinfoupdate)
                   Assert.Empty(m.ListBox_dest.Items)
                   m.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' With the same folder as source and destination, a pass renames in place. The numbered name
    ''' shows in the source list, while the destination list and its label stay empty.
    ''' </summary>
    <Fact>
    Public Sub SameFolderFillsOnlyTheSourceList()
        UI.Run(Sub()
                   Dim dir = UI.NewFolder("a.txt")
                   Dim f = Open(dir, dir)
                   f.CheckBox_useconsnumsb4file.Checked = True
                   Dim m = Monitor()
                   m.buttonmonitorcontrol.PerformClick()
                   Tick(f.Timer1)
                   Assert.Equal({"1a.txt"}, m.ListBox_src.Items.Cast(Of String)().ToArray())
                   Assert.Empty(m.ListBox_dest.Items)
                   Assert.Equal("", m.Label_destinationfiles.Text)
                   m.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' On opening, the second tab is removed and the service buttons are hidden. The status still
    ''' reads off even though the window is open.
    ''' </summary>
    <Fact>
    Public Sub ServiceMonitorStaysSwitchedOff()
        UI.Run(Sub()
                   Dim dir = UI.NewFolder()
                   Open(dir, dir)
                   Dim m = Monitor()
                   Assert.Equal(1, m.TabControl1.TabCount)
                   Assert.False(m.TabControl1.TabPages.Contains(m.TabPage2))
                   Assert.False(m.Button_StartMonitorService.Available Or m.Button_pauseservicemonitor.Available Or m.Button_resumeservicemonitor.Available)
                   Assert.Equal("Monitor is OFF", m.Label_Form2Status.Text)
                   m.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Seconds show as zero-padded minutes and seconds with no hours part: 119 is 1 minute 59, so
    ''' 01:59, and 1800 is 30:00.
    ''' </summary>
    <Theory>
    <InlineData(0, "00:00")>
    <InlineData(5, "00:05")>
    <InlineData(45, "00:45")>
    <InlineData(60, "01:00")>
    <InlineData(65, "01:05")>
    <InlineData(119, "01:59")>
    <InlineData(600, "10:00")>
    <InlineData(1800, "30:00")>
    Public Sub SecondsShowAsMinutesAndSeconds(seconds As Integer, shown As String)
        UI.Run(Sub() Assert.Equal(shown, Monitor().secondstominstring(seconds)))
    End Sub

End Class
