Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Mono writes a setting that was never assigned in this run as an empty value, which reads back
        ''' empty at the next start; assigning each one to itself first writes its real value.
        ''' </summary>
        Public Overrides Sub Save()
            For Each setting As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(setting.Name) = Me(setting.Name)
            Next
            MyBase.Save()
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DDHISTORY() As String
            Get
                Return CType(Me("DDHISTORY"), String)
            End Get
            Set
                Me("DDHISTORY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SDHISTORY() As String
            Get
                Return CType(Me("SDHISTORY"), String)
            End Get
            Set
                Me("SDHISTORY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FILTERHISTORY() As String
            Get
                Return CType(Me("FILTERHISTORY"), String)
            End Get
            Set
                Me("FILTERHISTORY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property UNDOLIST() As String
            Get
                Return CType(Me("UNDOLIST"), String)
            End Get
            Set
                Me("UNDOLIST") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property LOGFILENAME() As String
            Get
                Return CType(Me("LOGFILENAME"), String)
            End Get
            Set
                Me("LOGFILENAME") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property copysourcedirtextstring() As String
            Get
                Return CType(Me("copysourcedirtextstring"), String)
            End Get
            Set
                Me("copysourcedirtextstring") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property settingsfiletoloadatstartup() As String
            Get
                Return CType(Me("settingsfiletoloadatstartup"), String)
            End Get
            Set
                Me("settingsfiletoloadatstartup") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property servicelogfilename() As String
            Get
                Return CType(Me("servicelogfilename"), String)
            End Get
            Set
                Me("servicelogfilename") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property sourcedirsenttoservice() As String
            Get
                Return CType(Me("sourcedirsenttoservice"), String)
            End Get
            Set
                Me("sourcedirsenttoservice") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property destinationdirsenttoservice() As String
            Get
                Return CType(Me("destinationdirsenttoservice"), String)
            End Get
            Set
                Me("destinationdirsenttoservice") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property savedkey() As String
            Get
                Return CType(Me("savedkey"), String)
            End Get
            Set
                Me("savedkey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("123456")> _
        Public Property listview1shownheaders() As String
            Get
                Return CType(Me("listview1shownheaders"), String)
            End Get
            Set
                Me("listview1shownheaders") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("123456")> _
        Public Property listview2shownheaders() As String
            Get
                Return CType(Me("listview2shownheaders"), String)
            End Get
            Set
                Me("listview2shownheaders") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Personal Renamer")> _
        Public Property Name() As String
            Get
                Return CType(Me("Name"), String)
            End Get
            Set
                Me("Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1.0.0.0")> _
        Public Property Version() As String
            Get
                Return CType(Me("Version"), String)
            End Get
            Set
                Me("Version") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property DirHL() As Integer
            Get
                Return CType(Me("DirHL"), Integer)
            End Get
            Set
                Me("DirHL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("220")> _
        Public Property SPLITTER1DISTANCE() As Integer
            Get
                Return CType(Me("SPLITTER1DISTANCE"), Integer)
            End Get
            Set
                Me("SPLITTER1DISTANCE") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("30")> _
        Public Property Serviceticktimervalue() As Integer
            Get
                Return CType(Me("Serviceticktimervalue"), Integer)
            End Get
            Set
                Me("Serviceticktimervalue") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("30")> _
        Public Property currentmonitorseconds() As Integer
            Get
                Return CType(Me("currentmonitorseconds"), Integer)
            End Get
            Set
                Me("currentmonitorseconds") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property RenamerOpacity() As Integer
            Get
                Return CType(Me("RenamerOpacity"), Integer)
            End Get
            Set
                Me("RenamerOpacity") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property amiworthyval() As Integer
            Get
                Return CType(Me("amiworthyval"), Integer)
            End Get
            Set
                Me("amiworthyval") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("30")> _
        Public Property tds() As Integer
            Get
                Return CType(Me("tds"), Integer)
            End Get
            Set
                Me("tds") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("PaleVioletRed")> _
        Public Property ERRORCOLOR() As Global.System.Drawing.Color
            Get
                Return CType(Me("ERRORCOLOR"), Global.System.Drawing.Color)
            End Get
            Set
                Me("ERRORCOLOR") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("WindowText")> _
        Public Property Listview1forecolor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Listview1forecolor"), Global.System.Drawing.Color)
            End Get
            Set
                Me("Listview1forecolor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("WindowText")> _
        Public Property Listview2forecolor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Listview2forecolor"), Global.System.Drawing.Color)
            End Get
            Set
                Me("Listview2forecolor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64")> _
        Public Property fileimagesize() As Global.System.Drawing.Size
            Get
                Return CType(Me("fileimagesize"), Global.System.Drawing.Size)
            End Get
            Set
                Me("fileimagesize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("490, 660")> _
        Public Property formsize() As Global.System.Drawing.Size
            Get
                Return CType(Me("formsize"), Global.System.Drawing.Size)
            End Get
            Set
                Me("formsize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")> _
        Public Property listviewfont() As Global.System.Drawing.Font
            Get
                Return CType(Me("listviewfont"), Global.System.Drawing.Font)
            End Get
            Set
                Me("listviewfont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")> _
        Public Property listviewdefaultfont() As Global.System.Drawing.Font
            Get
                Return CType(Me("listviewdefaultfont"), Global.System.Drawing.Font)
            End Get
            Set
                Me("listviewdefaultfont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FILEMODE() As Boolean
            Get
                Return CType(Me("FILEMODE"), Boolean)
            End Get
            Set
                Me("FILEMODE") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property IMANEXPERT() As Boolean
            Get
                Return CType(Me("IMANEXPERT"), Boolean)
            End Get
            Set
                Me("IMANEXPERT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property LOGATTRIBUTECHANGES() As Boolean
            Get
                Return CType(Me("LOGATTRIBUTECHANGES"), Boolean)
            End Get
            Set
                Me("LOGATTRIBUTECHANGES") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property LOGFILEERRORS() As Boolean
            Get
                Return CType(Me("LOGFILEERRORS"), Boolean)
            End Get
            Set
                Me("LOGFILEERRORS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property LOGFILERENAMES() As Boolean
            Get
                Return CType(Me("LOGFILERENAMES"), Boolean)
            End Get
            Set
                Me("LOGFILERENAMES") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property LOGINTERNALCHANGES() As Boolean
            Get
                Return CType(Me("LOGINTERNALCHANGES"), Boolean)
            End Get
            Set
                Me("LOGINTERNALCHANGES") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property LOGDRAGDROP() As Boolean
            Get
                Return CType(Me("LOGDRAGDROP"), Boolean)
            End Get
            Set
                Me("LOGDRAGDROP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property MAINTAINLOGFILE() As Boolean
            Get
                Return CType(Me("MAINTAINLOGFILE"), Boolean)
            End Get
            Set
                Me("MAINTAINLOGFILE") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PANEL1ON() As Boolean
            Get
                Return CType(Me("PANEL1ON"), Boolean)
            End Get
            Set
                Me("PANEL1ON") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property TREEVIEWON() As Boolean
            Get
                Return CType(Me("TREEVIEWON"), Boolean)
            End Get
            Set
                Me("TREEVIEWON") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property quickrenameallfilesdefault() As Boolean
            Get
                Return CType(Me("quickrenameallfilesdefault"), Boolean)
            End Get
            Set
                Me("quickrenameallfilesdefault") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property quickrenamenevergiveup() As Boolean
            Get
                Return CType(Me("quickrenamenevergiveup"), Boolean)
            End Get
            Set
                Me("quickrenamenevergiveup") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property showdestinationpanel() As Boolean
            Get
                Return CType(Me("showdestinationpanel"), Boolean)
            End Get
            Set
                Me("showdestinationpanel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property showmonitorfolderlists() As Boolean
            Get
                Return CType(Me("showmonitorfolderlists"), Boolean)
            End Get
            Set
                Me("showmonitorfolderlists") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property showmonitorlog() As Boolean
            Get
                Return CType(Me("showmonitorlog"), Boolean)
            End Get
            Set
                Me("showmonitorlog") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property showquickrenameoptions() As Boolean
            Get
                Return CType(Me("showquickrenameoptions"), Boolean)
            End Get
            Set
                Me("showquickrenameoptions") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FOLDERMODE() As Boolean
            Get
                Return CType(Me("FOLDERMODE"), Boolean)
            End Get
            Set
                Me("FOLDERMODE") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property autosavecurrentsettings() As Boolean
            Get
                Return CType(Me("autosavecurrentsettings"), Boolean)
            End Get
            Set
                Me("autosavecurrentsettings") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property form2sizelocked() As Boolean
            Get
                Return CType(Me("form2sizelocked"), Boolean)
            End Get
            Set
                Me("form2sizelocked") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property isthisworthy() As Boolean
            Get
                Return CType(Me("isthisworthy"), Boolean)
            End Get
            Set
                Me("isthisworthy") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property loadsettingsfileatstartup() As Boolean
            Get
                Return CType(Me("loadsettingsfileatstartup"), Boolean)
            End Get
            Set
                Me("loadsettingsfileatstartup") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property logserviceinfotofile() As Boolean
            Get
                Return CType(Me("logserviceinfotofile"), Boolean)
            End Get
            Set
                Me("logserviceinfotofile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property quickrenameselectedfilesdefault() As Boolean
            Get
                Return CType(Me("quickrenameselectedfilesdefault"), Boolean)
            End Get
            Set
                Me("quickrenameselectedfilesdefault") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property savelistoffileswithrenamesettings() As Boolean
            Get
                Return CType(Me("savelistoffileswithrenamesettings"), Boolean)
            End Get
            Set
                Me("savelistoffileswithrenamesettings") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property savesettingstofileonshutdown() As Boolean
            Get
                Return CType(Me("savesettingstofileonshutdown"), Boolean)
            End Get
            Set
                Me("savesettingstofileonshutdown") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property showfilelistgridlines() As Boolean
            Get
                Return CType(Me("showfilelistgridlines"), Boolean)
            End Get
            Set
                Me("showfilelistgridlines") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property showhiddenitems() As Boolean
            Get
                Return CType(Me("showhiddenitems"), Boolean)
            End Get
            Set
                Me("showhiddenitems") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property showsystemitems() As Boolean
            Get
                Return CType(Me("showsystemitems"), Boolean)
            End Get
            Set
                Me("showsystemitems") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property showtips() As Boolean
            Get
                Return CType(Me("showtips"), Boolean)
            End Get
            Set
                Me("showtips") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property userknowsaboutdirectorymonitor() As Boolean
            Get
                Return CType(Me("userknowsaboutdirectorymonitor"), Boolean)
            End Get
            Set
                Me("userknowsaboutdirectorymonitor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property userknowsaboutreplacingfilename() As Boolean
            Get
                Return CType(Me("userknowsaboutreplacingfilename"), Boolean)
            End Get
            Set
                Me("userknowsaboutreplacingfilename") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.Personal_Renamer.My.MySettings
            Get
                Return Global.Personal_Renamer.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
