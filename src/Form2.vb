' Acts as a monitor window on top of Form1. While it is shown, Form1 is disabled and hidden. The
' user can start or stop Form1's directory monitor, or start, stop, pause and resume a Windows
' service through ServiceController1. Saved My.Settings flags decide which panels are visible, and
' the same flags decide the form's size and border style. UpdateForm2Status is the central
' refresh: it sets the status text, picks the log panel for the selected tab, starts or stops
' Timer_Servicemonitorinfoupdate and relists the folders. Form2_Shown applies layout, then
' preferences, then status; closing saves the size, and FormClosed and Disposed stop the monitor
' and bring Form1 back.
Imports System.IO

Public Class Form2
    '----------------------------------------------------------------
    '         Load and close form2 region
    '----------------------------------------------------------------
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Remove Service monitor tab if it should not be here.
        TabControl1.TabPages.Remove(TabPage2)

    End Sub
    ' Load preferences from settings.
    Private Sub form2loadpreferences()
        ' Monitor settings
        NumericUpDownmonitorsourcedirtick.Value = My.Settings.currentmonitorseconds
        ' Service monitor settings
        NumericUpDown_ServiceTick.Value = My.Settings.Serviceticktimervalue
        ' The log file name is shown even when logging is off; the checkbox below is ticked only
        ' when the logging flag is set and a name exists.
        TextBox_servicelogfile.Text = My.Settings.servicelogfilename

        ' Servie status  checkbox log service activity true false
        If My.Settings.logserviceinfotofile And My.Settings.servicelogfilename <> String.Empty Then
            ' Changing Checked raises CheckBox_logservicemontitor_CheckedChanged, which checks the
            ' name and its folder again and may untick the box with a message.
            CheckBox_logservicemontitor.Checked = True
        Else
            ' If the box was ticked, unticking it here runs that handler, which stores
            ' logserviceinfotofile as False.
            CheckBox_logservicemontitor.Checked = False
        End If

        ' set timer label min:sec
        Label_MonitorMin.Text = secondstominstring(NumericUpDownmonitorsourcedirtick.Value)
        ' The labels are set directly because ValueChanged fires only when a value differs, so a
        ' loaded value equal to the current one would otherwise leave a label stale.
        Label_SMonitorMin.Text = secondstominstring(NumericUpDown_ServiceTick.Value)

    End Sub

#Region "Convert seconds to MinuteString 00:00"
    '----------------------------------------------------------------
    ' Convert passed in seconds into time string in 00:00 format
    '----------------------------------------------------------------
    Public Function Monitorsectomin(ByVal seconds As Integer)
        ' Gives minutes as a number rounded to two places, e.g. 90 gives 1.5 and 100 gives 1.67;
        ' with no declared return type the result is an Object.
        Return Math.Round(seconds / 60, 2)
    End Function
    ''' <summary>
    ''' Worked example: 90 gives fractionalminutes 1.5, minutes "01" and 30 seconds left, then the
    ''' recursive call with minwasfound adds ":30" for "01:30". 45 gives "00:45", 0 gives "00:00",
    ''' and the 1800 maximum gives "30:00".
    ''' </summary>
    Public Function secondstominstring(seconds As Integer, Optional minwasfound As Boolean = False)
        ' The "00" prefix applies only on the outer call; the recursive call passes minwasfound so
        ' the minutes are not written twice.
        Dim minutes As String = "00"
        If minwasfound Then
            minutes = ""
        End If
        ' Values of 60 and above take the minutes branch; 59 and below are formatted directly as
        ' seconds.
        If seconds > 59 Then
            ' Rounding to 10 places keeps the fraction short before the leftover seconds are
            ' worked out, e.g. 100/60 becomes 1.6666666667.
            Dim fractionalminutes As Double = Math.Round(seconds / 60, 10)
            ' Written with a period whatever the culture, so the split finds the whole minutes.
            minutes = Split(fractionalminutes.ToString(Globalization.CultureInfo.InvariantCulture), ".")(0)
            ' minutes is a String here and is converted back to a number for the subtraction. For
            ' 100: 1.6666666667 - 1 = 0.6666666667, and times 60 this rounds to 40, giving
            ' "01:40".
            seconds = Math.Round(Math.Round(fractionalminutes - minutes, 10) * 60, MidpointRounding.ToEven)
            ' The string is compared numerically, so 9 becomes "09" while 10 and up stay as they
            ' are; 100 minutes or more gives three digits.
            If minutes < 10 Then
                minutes = "0" & minutes
            End If
            ' The leftover is at most 59 because the fraction is at most 59/60. The recursive call
            ' therefore takes the seconds branch and adds only ":ss".
            Return minutes & secondstominstring(seconds, True)
        Else
            If seconds > 9 Then
                ' 10 to 59 already have two digits.
                Return minutes & ":" & seconds.ToString
            Else
                If seconds > 0 Then
                    ' 1 to 9 get a leading zero, e.g. 7 gives ":07".
                    Return minutes & ":0" & seconds.ToString
                Else
                    ' Zero and any negative value both end as ":00".
                    Return minutes & ":00"
                End If
            End If
        End If
    End Function
#End Region


#Region "Monitor Timer"

    '----------------------------------------------------------------
    '                   Form2 Monitor Timer
    '
    '----------------------------------------------------------------
    ' Monitor TImer
    '----------------------------------------------------------------
    Private Sub NumericUpDownmonitorsourcedirtick_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownmonitorsourcedirtick.Validated
        ' Validated fires when focus leaves the control, so the setting is saved once on leaving
        ' rather than on each spinner step.
        My.Settings.currentmonitorseconds = NumericUpDownmonitorsourcedirtick.Value
    End Sub
    ' Monitor time changed
    Private Sub NumericUpDownmonitorsourcedirtick_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownmonitorsourcedirtick.ValueChanged
        ' The button caption doubles as the running state: while it contains "Stop", the new
        ' interval is applied to the live monitor at once.
        If buttonmonitorcontrol.Text Like "*Stop*" Then
            ' Both timers are stopped before the interval changes and restarted together
            ' afterwards.
            Form1.Timer1.Stop()
            Form1.Timer2.Stop()
            ' Timer intervals are in milliseconds, so 90 seconds becomes 90000.
            Form1.Timer1.Interval = NumericUpDownmonitorsourcedirtick.Value * 1000
            ' The title shows the new interval in mm:ss form followed by Form1's current source
            ' folder.
            Text = "< " & secondstominstring(NumericUpDownmonitorsourcedirtick.Value) & " > Monitoring ''" & Form1.ComboBox_Source_Dir.Text & "''"
            NumericUpDownmonitorsourcedirtick.Tag = NumericUpDownmonitorsourcedirtick.Value 'save former timer value to tag..
            Form1.Timer1.Start()
            Form1.Timer2.Start()
        End If
        ' The label is updated whether or not the monitor is running.
        Label_MonitorMin.Text = secondstominstring(NumericUpDownmonitorsourcedirtick.Value)
    End Sub
    ' Monitor start stop button
    Private Sub buttonmonitorcontrol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonmonitorcontrol.Click
        ' With no wildcard characters, Like matches only the exact caption "Start Monitor"; any
        ' other caption is treated as a request to stop.
        If buttonmonitorcontrol.Text Like "Start Monitor" Then
            ' The warning below concerns moving files between different folders, so equal folders
            ' start without it.
            If Form1.aresourceanddestinationequal = True Then
                Form1.startmonitor()
            ElseIf My.Settings("IMANEXPERT") = False And My.Settings.userknowsaboutdirectorymonitor = False Then
                ' OK starts the monitor and records that the warning was seen. Cancel leaves the
                ' monitor off, and the warning appears again on the next start.
                If MsgBox("When monitoring folder, If source directory and destination directory are different" & vbLf &
                          "''Monitor'' will automatically move (not copy) source directory files into the" & vbLf &
                          "desination directory.", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Form1.startmonitor()
                    My.Settings.userknowsaboutdirectorymonitor = True
                End If
            Else
                ' Reached when the folders differ but the user is marked expert or has already
                ' accepted the warning.
                Form1.startmonitor()
            End If
        Else
            Form1.stopmonitor()
            ' Resets the title that the ValueChanged handler rewrites while monitoring.
            Text = "Directory Monitor"
        End If
        ' Refreshes the status label, the refresh timer and the folder lists for the new state.
        UpdateForm2Status()
    End Sub
    ''' <summary>
    ''' Repeats the FormClosed cleanup, so disposal without the closing events still stops the
    ''' monitor and returns Form1.
    ''' </summary>
    Private Sub Form2_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Form1.stopmonitor()
        Timer_Servicemonitorinfoupdate.Stop()
        Form1.Enabled = True
        Form1.Visible = True
    End Sub
#End Region

#Region "Show Log"
    '----------------------------------------------------------------
    '                  Form2 Menu Strip
    '
    '----------------------------------------------------------------
    ' Display all or hide log
    '----------------------------------------------------------------
    Private Sub showmonitorlog()
        ' With the folder lists hidden, the form grows to 660 high to make room for the log alone.
        If My.Settings.showmonitorfolderlists = False Then
            Size = New Size(Width, 660)
            FormBorderStyle = FormBorderStyle.Sizable
            ' form2sizelocked is saved so Form2_Shown can restore the same border style next time.
            My.Settings.form2sizelocked = False
            SplitContainer_foldersandlogs.Panel1Collapsed = True
        End If
        My.Settings.showmonitorlog = True
        Button_togglelistboxmonitor.Checked = True
        HideLogToolStripMenuItem.Checked = True
        ' Panel2 of the outer splitter holds the logs, and Panel1 holds the folder lists.
        SplitContainer_foldersandlogs.Panel2Collapsed = False
        ' Tab 0 shows the monitor log (Panel1 of SplitContainer_logs), and tab 1 shows the service
        ' status (Panel2). Collapsing one SplitContainer panel uncollapses the other, so the
        ' hidden panel is collapsed first.
        If TabControl1.SelectedIndex = 0 Then
            SplitContainer_logs.Panel2Collapsed = True
            SplitContainer_logs.Panel1Collapsed = False
        Else
            SplitContainer_logs.Panel1Collapsed = True
            SplitContainer_logs.Panel2Collapsed = False
        End If
    End Sub
    ''' <summary>
    ''' Mirrors showmonitorlog and shrinks the form only when the folder lists are hidden too.
    ''' </summary>
    Private Sub hidemonitorlog()
        My.Settings.showmonitorlog = False
        Button_togglelistboxmonitor.Checked = False
        HideLogToolStripMenuItem.Checked = False
        SplitContainer_foldersandlogs.Panel2Collapsed = True
        If My.Settings.showmonitorfolderlists = False Then
            ' With neither section showing, the height is the sum of the menu, tab control,
            ' toolbar and status strip, and the fixed border keeps the user from stretching it.
            Size = New Size(Width, MenuStrip1.Height + TabControl1.Height + ToolStrip2.Height + StatusStrip_Form2.Height)
            FormBorderStyle = FormBorderStyle.FixedSingle
            My.Settings.form2sizelocked = True
        End If
    End Sub
#End Region

#Region "Show folder status"
    ''' <summary>
    ''' Mirrors showmonitorlog: if the log is hidden, the form grows to 660 and the log panel is
    ''' collapsed so the folder lists fill the space.
    ''' </summary>
    Private Sub showfolderlists()
        If My.Settings.showmonitorlog = False Then
            Size = New Size(Width, 660)
            FormBorderStyle = FormBorderStyle.Sizable
            My.Settings.form2sizelocked = False
            SplitContainer_foldersandlogs.Panel2Collapsed = True
        End If
        My.Settings.showmonitorfolderlists = True
        Button_showfolderlists.Checked = True
        FolderStatusToolStripMenuItem.Checked = True
        SplitContainer_foldersandlogs.Panel1Collapsed = False
    End Sub
    ''' <summary>
    ''' Mirrors hidemonitorlog; the form is shrunk and locked only if the log is also hidden.
    ''' </summary>
    Private Sub hidefolderlists()
        My.Settings.showmonitorfolderlists = False
        Button_showfolderlists.Checked = False
        FolderStatusToolStripMenuItem.Checked = False
        SplitContainer_foldersandlogs.Panel1Collapsed = True
        If My.Settings.showmonitorlog = False Then
            Size = New Size(Width, MenuStrip1.Height + TabControl1.Height + ToolStrip2.Height + StatusStrip_Form2.Height)
            FormBorderStyle = FormBorderStyle.FixedSingle
            My.Settings.form2sizelocked = True
        End If
    End Sub
    ''' <summary>
    ''' The saved size and border are applied first, and the show/hide routines may then override
    ''' them. Preferences and service status are loaded last.
    ''' </summary>
    Private Sub Form2_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Make Form1 unusable while Form2 is visible
        Form1.Enabled = False
        ' Form1 is enabled and shown again in FormClosed and Disposed.
        Form1.Visible = False

        ' formsize is written back in Form2_FormClosing.
        Size = My.Settings.formsize
        If My.Settings.form2sizelocked Then
            FormBorderStyle = FormBorderStyle.FixedSingle
        Else
            FormBorderStyle = FormBorderStyle.Sizable
        End If
        ' The show/hide routines also rewrite the settings flags and the checked states, so
        ' calling them brings the buttons and menu items in line with the saved settings.
        If My.Settings.showmonitorlog Then
            showmonitorlog()
        Else
            hidemonitorlog()
        End If
        ' Runs after the log step; each routine reads the other section's flag to decide size and
        ' border.
        If My.Settings.showmonitorfolderlists Then
            showfolderlists()
        Else
            hidefolderlists()
        End If

        form2loadpreferences()

        ' Images are assigned at run time from the project resources.
        Button_pauseservicemonitor.Image = My.Resources.Pause
        Button_resumeservicemonitor.Image = My.Resources.Play
        'Form2 Service monitor
        UpdateServiceStatus()

    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        ' Stops the monitor only while the caption shows it running; FormClosed stops it again in
        ' any case.
        If buttonmonitorcontrol.Text Like "Stop*" Then
            Form1.stopmonitor()
        End If
        Close()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' One handler serves both the toolbar button and the menu item, and the settings flag, not
    ''' Checked, decides which way to toggle.
    ''' </summary>
    Private Sub Button_togglelistboxmonitor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_togglelistboxmonitor.Click, HideLogToolStripMenuItem.Click
        If My.Settings.showmonitorlog = False Then
            showmonitorlog()
        Else
            hidemonitorlog()
        End If
    End Sub

    Private Sub Form2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Form1.stopmonitor()
        Form1.Enabled = True
        Form1.Visible = True
    End Sub

    ''' <summary>
    ''' The size is saved before the form goes, and the timer is stopped so no tick refreshes a
    ''' closing form.
    ''' </summary>
    Private Sub Form2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.formsize = Size
        Timer_Servicemonitorinfoupdate.Stop()
    End Sub

#End Region

#Region "Clear Monitor Log"
    '----------------------------------------------------------------
    '    Clear ListBox_monitorlog
    '  it is in Split Container for logs
    '----------------------------------------------------------------
    Private Sub Button_clearmonitorlog_Click(sender As Object, e As EventArgs) Handles Button_clearmonitorlog.ButtonClick
        ' Clears only the monitor log; the service status list is cleared on each
        ' UpdateServiceStatus.
        ListBox_monitorlog.Items.Clear()
    End Sub
#End Region

#Region "WindowsServiceTab"
    '===================================================================
    '=============   Form2 (Monitor) Tab 2 Service Monitor ============
    '===================================================================

    Private Sub Button_startmonitorasservice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_StartMonitorService.Click

    End Sub

    ''' <summary>
    ''' Started and stopped by UpdateForm2Status, so each tick redraws the status and folder lists
    ''' while the monitor reports on.
    ''' </summary>
    Private Sub Timer_Servicemonitorinfoupdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Servicemonitorinfoupdate.Tick
        UpdateServiceStatus()
    End Sub

    Private Sub NumericUpDown_ServiceTick_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_ServiceTick.Validated
        ' The label is also kept current in ValueChanged; only the setting waits for Validated.
        My.Settings.Serviceticktimervalue = NumericUpDown_ServiceTick.Value
        Label_SMonitorMin.Text = secondstominstring(NumericUpDown_ServiceTick.Value)
    End Sub

    ''' <summary>
    ''' Lists file names for the folders that belong to the selected tab's mode. It is called from
    ''' UpdateForm2Status and when the folder lists are turned on.
    ''' </summary>
    Public Sub UpdateMonitorFoldersStatus()
        ' The lists are cleared first, so any failed check below leaves them empty.
        ListBox_src.Items.Clear()
        ListBox_dest.Items.Clear()

        Dim srcfolder As String = Nothing
        Dim destfolder As String = Nothing
        Dim tempfileinfo As FileInfo
        Dim fileattributes As FileAttributes

        ' Set folder labels
        Label_sourcefiles.Text = "Source Folder Status."
        Label_destinationfiles.Text = "Destination Folder Status."
        ' Get Source and Destination folders for the respective listboxes
        Try
            ' Tab 0 takes Form1's folder boxes only while the monitor is on. Tab 1 takes the
            ' folders stored at service start, and only while the service runs. Reading Status
            ' throws if the service is not installed; the empty Catch leaves both folders Nothing.
            If TabControl1.SelectedIndex = 0 And Form1.ismonitoron Then
                srcfolder = Form1.ComboBox_Source_Dir.Text
                destfolder = Form1.ComboBox_Destination_dir.Text
            ElseIf TabControl1.SelectedIndex = 1 And ServiceController1.Status = ServiceProcess.ServiceControllerStatus.Running Then
                ' These are the folders recorded when the service started, not Form1's current
                ' folder text.
                srcfolder = My.Settings.sourcedirsenttoservice
                destfolder = My.Settings.destinationdirsenttoservice
            End If
        Catch ex As Exception

        End Try
        ' A String compared with Nothing counts as "", so each pair of checks only requires that
        ' the folder is non-empty. A folder that is gone or unreachable leaves the lists empty.
        If srcfolder <> Nothing And srcfolder <> String.Empty And destfolder <> Nothing And destfolder <> String.Empty And My.Computer.FileSystem.DirectoryExists(srcfolder) And My.Computer.FileSystem.DirectoryExists(destfolder) Then
            ' Different folders fill both lists; one shared folder fills only the source list and
            ' blanks the destination label.
            If srcfolder <> destfolder Then
                Label_sourcefiles.Text = srcfolder
                Label_destinationfiles.Text = destfolder
                ' GetFiles with no search options returns only the folder's top-level files, not
                ' subfolders.
                For Each tempfile As String In My.Computer.FileSystem.GetFiles(srcfolder)
                    tempfileinfo = My.Computer.FileSystem.GetFileInfo(tempfile)
                    fileattributes = tempfileinfo.Attributes
                    ' Attributes.ToString gives flag names such as "ReadOnly, Hidden". Lowercasing
                    ' and matching "*system*" or "*hidden*" finds the flag, and the file is
                    ' skipped unless the matching show setting is on.
                    If LCase(fileattributes.ToString) Like "*system*" And My.Settings.showsystemitems = False Then Continue For
                    fileattributes = tempfileinfo.Attributes
                    If LCase(fileattributes.ToString) Like "*hidden*" And My.Settings.showhiddenitems = False Then Continue For
                    ' GetName keeps just the file name without its folder.
                    ListBox_src.Items.Add(My.Computer.FileSystem.GetName(tempfile))
                Next
                For Each tempfile As String In My.Computer.FileSystem.GetFiles(destfolder)
                    tempfileinfo = My.Computer.FileSystem.GetFileInfo(tempfile)
                    fileattributes = tempfileinfo.Attributes
                    If LCase(fileattributes.ToString) Like "*system*" And My.Settings.showsystemitems = False Then Continue For
                    fileattributes = tempfileinfo.Attributes
                    If LCase(fileattributes.ToString) Like "*hidden*" And My.Settings.showhiddenitems = False Then Continue For
                    ListBox_dest.Items.Add(My.Computer.FileSystem.GetName(tempfile))
                Next
            Else
                ' For the shared folder, the label shows Form1's source folder text.
                Label_sourcefiles.Text = Form1.ComboBox_Source_Dir.Text
                Label_destinationfiles.Text = ""
                For Each tempfile As String In My.Computer.FileSystem.GetFiles(srcfolder)
                    tempfileinfo = My.Computer.FileSystem.GetFileInfo(tempfile)
                    fileattributes = tempfileinfo.Attributes
                    If LCase(fileattributes.ToString) Like "*system*" And My.Settings.showsystemitems = False Then Continue For
                    fileattributes = tempfileinfo.Attributes
                    If LCase(fileattributes.ToString) Like "*hidden*" And My.Settings.showhiddenitems = False Then Continue For
                    ListBox_src.Items.Add(My.Computer.FileSystem.GetName(tempfile))
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empties the service list, then runs the full refresh; the list is filled again only on tab 1
    ''' with the log shown.
    ''' </summary>
    Private Sub UpdateServiceStatus()
        ListBox_ServiceMonitorStatus.Items.Clear()
        UpdateForm2Status()
    End Sub

    Public Sub UpdateForm2Status()
        Dim serviceisrunning As Boolean = False
        Dim monitorisrunning As Boolean = False
        ' Tab 0 is the directory monitor and tab 1 the Windows service.
        If TabControl1.SelectedIndex = 0 Then
            If SplitContainer_foldersandlogs.Panel2Collapsed = True Then
                SplitContainer_logs.Panel2Collapsed = True
                SplitContainer_logs.Panel1Collapsed = False
            End If
            If Form1.ismonitoron Then
                Label_Form2Status.Text = "Monitor is ON"
                monitorisrunning = True
            Else
                Label_Form2Status.Text = "Monitor is OFF"
            End If

            ' The log label and clear button apply only to the monitor log, so they show on tab 0
            ' and hide on tab 1.
            labelmonitorlog.Visible = True
            Button_clearmonitorlog.Visible = True
            SplitContainer_logs.Panel2Collapsed = True
            SplitContainer_logs.Panel1Collapsed = False

        ElseIf TabControl1.SelectedIndex = 1 Then
            'Service
            If SplitContainer_foldersandlogs.Panel2Collapsed = True Then
                SplitContainer_logs.Panel1Collapsed = True
                SplitContainer_logs.Panel2Collapsed = False
            End If
            If My.Settings.showmonitorlog = True Then
                ' Status.ToString gives the enum name, such as "Running" or "Stopped".
                ListBox_ServiceMonitorStatus.Items.Add("Service Monitor is " & ServiceController1.Status.ToString)
                ListBox_ServiceMonitorStatus.Items.Add("Service Name: " & ServiceController1.ServiceName)
            End If

            labelmonitorlog.Visible = False
            Button_clearmonitorlog.Visible = False
            SplitContainer_logs.Panel1Collapsed = True
            SplitContainer_logs.Panel2Collapsed = False
        End If
        ' The refresh timer runs only while a flag here is True, so an idle window makes no
        ' repeated directory reads.
        If serviceisrunning Or monitorisrunning Then
            Timer_Servicemonitorinfoupdate.Start()
        Else
            Timer_Servicemonitorinfoupdate.Stop()
        End If

        ' Folders are listed only while the lists are visible.
        If My.Settings.showmonitorfolderlists Then
            UpdateMonitorFoldersStatus()
        End If
    End Sub

    Private Sub CheckBox_copytimer_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Switching tabs reruns the refresh so the panels, status and folder lists follow the new tab.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Service Tab selected change status
        UpdateServiceStatus()
    End Sub

    Private Sub Button_showfolderlists_Click(sender As Object, e As EventArgs) Handles Button_showfolderlists.Click, FolderStatusToolStripMenuItem.Click
        ' Showing also fills the lists at once, while hiding leaves their contents as they were.
        If My.Settings.showmonitorfolderlists Then
            hidefolderlists()
        Else
            showfolderlists()
            ' Show status for folder
            UpdateMonitorFoldersStatus()
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        ' Reloads the control values from My.Settings.
        form2loadpreferences()
    End Sub

    Private Sub Button_StartMonitorService_Click(sender As Object, e As EventArgs) Handles Button_StartMonitorService.Click
        ' The caption decides the direction: "Start..." starts a Stopped service, and "Stop..."
        ' stops a Running or Paused one.
        If Button_StartMonitorService.Text Like "Start*" And ServiceController1.Status = ServiceProcess.ServiceControllerStatus.Stopped Then

            ' The string array built by Form1 is passed to the service as its start arguments.
            Dim CommandArgument As String() = Form1.buildrenamesettingslist
            ' Set machine name
            ServiceController1.MachineName = My.Computer.Name
            ' start the service..
            If ServiceController1.Status = ServiceProcess.ServiceControllerStatus.Stopped Then
                Try
                    ' CommandArgument is passed to the service's start arguments. The UI waits up
                    ' to 30 seconds for Running; a service that stops again meanwhile ends the wait
                    ' with a timeout, reported below.
                    ServiceController1.Start(CommandArgument)
                    ServiceController1.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, TimeSpan.FromSeconds(30))
                    ' The folders are stored only after Running is reached. A failed start keeps
                    ' the previous values, and tab 1 lists the folders the service actually
                    ' started with.
                    My.Settings.sourcedirsenttoservice = Form1.ComboBox_Source_Dir.Text
                    My.Settings.destinationdirsenttoservice = Form1.ComboBox_Destination_dir.Text
                Catch ex As Exception
                    MsgBox("Could not start the Personal Renamer Monitor service.")
                    MsgBox(ex.Message)
                End Try
            ElseIf ServiceController1.Status = ServiceProcess.ServiceControllerStatus.Running Then
                MsgBox("Personal Renamer Monitor Service is already running.")
            End If

        ElseIf Button_StartMonitorService.Text Like "Stop*" Then
            ' A Paused service can be stopped as well as a Running one.
            If ServiceController1.Status = ServiceProcess.ServiceControllerStatus.Running Or ServiceController1.Status = ServiceProcess.ServiceControllerStatus.Paused Then
                Try
                    ServiceController1.Stop()
                    ' With no timeout, this waits on the UI thread until the service reports
                    ' Stopped.
                    ServiceController1.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped)
                Catch ex As Exception
                    MsgBox("Could not stop the Personal Renamer Monitor service: " & ex.Message)
                End Try
            ElseIf ServiceController1.Status = ServiceProcess.ServiceControllerStatus.Stopped Then
                MsgBox("Personal Renamer Monitor Service is not running.")
            End If
        End If
        ' Refreshes after either path so the status list and timer match the service.
        UpdateServiceStatus()

    End Sub

    Private Sub Button_resumeservicemonitor_Click(sender As Object, e As EventArgs) Handles Button_resumeservicemonitor.Click
        ' Resume is tried only from Paused and waits with no timeout for Running.
        If ServiceController1.Status = ServiceProcess.ServiceControllerStatus.Paused Then
            Try
                ServiceController1.Continue()
                ServiceController1.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        UpdateServiceStatus()
    End Sub

    Private Sub Button_pauseservicemonitor_Click(sender As Object, e As EventArgs) Handles Button_pauseservicemonitor.Click
        ' Pause is tried only from Running and waits with no timeout for Paused.
        If ServiceController1.Status = ServiceProcess.ServiceControllerStatus.Running Then
            Try
                ServiceController1.Pause()
                ServiceController1.WaitForStatus(ServiceProcess.ServiceControllerStatus.Paused)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        UpdateServiceStatus()
    End Sub

    Private Sub Button_browseforservicelogfile_Click(sender As Object, e As EventArgs) Handles Button_browseforservicelogfile.Click

        Form1.SaveFileDialog1.Filter = "LOG files (*.log)|*.log|Text files (*.txt)|*.txt|All files (*.*)|*.*"
        ' Reuses Form1's dialog; with OverwritePrompt off, choosing an existing file gives no
        ' warning.
        Form1.SaveFileDialog1.OverwritePrompt = False
        If Form1.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox_servicelogfile.Text = Form1.SaveFileDialog1.FileName
            ' The name is saved at once, whatever the state of the logging checkbox.
            My.Settings.servicelogfilename = TextBox_servicelogfile.Text
        End If

    End Sub

    Private Sub CheckBox_logservicemontitor_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_logservicemontitor.CheckedChanged
        ' A tick is kept only if a name is set and its folder exists. Otherwise the box is
        ' unticked, which reruns this handler through the Else and stores False.
        If CheckBox_logservicemontitor.Checked Then
            If TextBox_servicelogfile.Text = String.Empty Then
                CheckBox_logservicemontitor.Checked = False
                MsgBox("Please set log filename before choosing this option.")
            ElseIf My.Computer.FileSystem.DirectoryExists(Mid(TextBox_servicelogfile.Text, 1, Len(TextBox_servicelogfile.Text) - Len(My.Computer.FileSystem.GetName(TextBox_servicelogfile.Text)))) Then
                My.Settings.logserviceinfotofile = True
            Else
                CheckBox_logservicemontitor.Checked = False
                MsgBox("The directory in logfile does not exist.")
            End If
        Else
            My.Settings.logserviceinfotofile = False
        End If

    End Sub

    Private Sub NumericUpDown_ServiceTick_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_ServiceTick.ValueChanged
        ' Updates the label on every step, while the setting itself is saved in the Validated
        ' handler.
        Label_SMonitorMin.Text = secondstominstring(NumericUpDown_ServiceTick.Value)
    End Sub

#End Region

End Class
