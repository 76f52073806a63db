' Declares, as fields of a partial Form class marked as designer-generated, the controls that make
' up much of the main window and three Boolean flags. Every control field is declared WithEvents,
' so a method in the class can subscribe to that control's events with a Handles clause, and
' assigning a different control to the field moves those handlers to the new instance. Each field
' starts as Nothing until something assigns it, so code that touches a control must run after that
' assignment. The Boolean flags start as False.
Imports System.IO.Stream
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.Win32
Imports Microsoft.Win32.RegistryKey
Imports System.Net.Sockets
Imports System.Net.Mail
Imports System.ServiceProcess
Imports System.Media.SystemSounds
Imports System.Security.Cryptography
Imports System.Threading


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Nothing in these declarations ties each DateTimePicker to the CheckBox with the similar name
    ''' below; any link between them exists only in code that reads both.
    ''' </summary>
    Friend WithEvents DateTimePicker_filecreated As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker_filemodified As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBox_filemodifieddate As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_filecreateddate As System.Windows.Forms.CheckBox
    Friend WithEvents filecreatedheader As System.Windows.Forms.ColumnHeader
    Friend WithEvents filecreatedheader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ModifiedDateToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifiedDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DirectoryMonitorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal bounded by the control's Minimum and Maximum, so code that
    ''' uses it as a character count or index has to convert it to an integer first.
    ''' </summary>
    Friend WithEvents NumericUpDown_trimstart As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_trimstart2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A ToolStripButton is a ToolStripItem rather than a Control, so it sits in a ToolStrip's
    ''' Items collection and is not found by walking the form's Controls tree, although it still
    ''' raises Click for a Handles clause.
    ''' </summary>
    Friend WithEvents button_applyfileattribues As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The ColumnHeader fields declared after this ListView only appear once they are added to a
    ''' ListView's Columns collection, and their order in that collection sets the order of the
    ''' columns on screen.
    ''' </summary>
    Friend WithEvents filenamestringorder As System.Windows.Forms.ListView
    Friend WithEvents Filename As System.Windows.Forms.ColumnHeader
    Friend WithEvents Number As System.Windows.Forms.ColumnHeader
    Friend WithEvents Customcharacters As System.Windows.Forms.ColumnHeader
    Friend WithEvents CheckBox_fileattributesystem As System.Windows.Forms.CheckBox
    Friend WithEvents filesystemheader As System.Windows.Forms.ColumnHeader
    Friend WithEvents filesystemheader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents SystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SystemToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button_applyattributestosrcfiles As System.Windows.Forms.Button
    Friend WithEvents ClearLogFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateNewFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox_treeviewinfo As System.Windows.Forms.TextBox
    Friend WithEvents Panel_bottomtreeview As System.Windows.Forms.Panel
    Friend WithEvents DeleteThisFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteSelectedFilesFromMyComputerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdvancedSourceFileOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeSelectedSourceFilesToUppercaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeSelectedSourceFilesToLowercaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ApplyAttributeSettingsToSourceFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectedFilesReadOnlyONToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectedFilesReadOnlyOFFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectedFilesHiddenONToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_splitfilename As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Text from this box is a String that may be empty or hold more than one character, so any
    ''' code that takes a split character from it has to decide what those two cases mean.
    ''' </summary>
    Friend WithEvents TextBox_stringsplitchar As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox_splitstringitems As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox_newdelimeter As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton_matchsourcedir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_replaceentireline As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_internalfilechanges As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_replaceinline As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox_findinfile As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_replaceinfile As System.Windows.Forms.TextBox
    Friend WithEvents Button_runinternalfilechangesnow As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EnterKeyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread and only while Enabled is True, so a Tick
    ''' handler can safely update the controls above, but a long-running handler will freeze the
    ''' window.
    ''' </summary>
    Friend WithEvents Timerworthy As System.Windows.Forms.Timer
    Friend WithEvents PurchaseOnlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region " Class Vars "
    ''' <summary>
    ''' Public, so code outside this form can read or set it directly, and it stays False until
    ''' something assigns it.
    ''' </summary>
    Public autopopulatelistbox2 As Boolean
    ''' <summary>
    ''' Private, so only code inside Form1 can change it, and it starts as False like the other
    ''' flags.
    ''' </summary>
    Private trialenabled As Boolean
    Public usefilesinlistview1 As Boolean

#End Region

End Class
