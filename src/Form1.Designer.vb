Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timerblink = New System.Windows.Forms.Timer(Me.components)
        Me.Timerworthy = New System.Windows.Forms.Timer(Me.components)
        Me.imagelisttreeview = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListfiles1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListfiles2 = New System.Windows.Forms.ImageList(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuToolStripButtonselectsourcedir = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuToolStripButtonselectdestinationdir = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveCurrentSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowDirectoryTreeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenameOptionsMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProgramLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExpertModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowTipsOnStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartRenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestRenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.DirectoryMonitorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.EnterKeyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.PurchaseOnlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonselectsourcedir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonselectdestinationdir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Button_filerenamemode = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.Button_Folderrenamemode = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.Button_opendirectorymonitor = New System.Windows.Forms.ToolStripButton()
        Me.Button_form1stopservicemonitor = New System.Windows.Forms.ToolStripButton()
        Me.buttonflipimageccw = New System.Windows.Forms.ToolStripButton()
        Me.buttonflipimagecw = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.buttonopentreeview = New System.Windows.Forms.ToolStripButton()
        Me.Labelviewtype1 = New System.Windows.Forms.ToolStripLabel()
        Me.comboboxlistviewtype = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.LabelImagesize1 = New System.Windows.Forms.ToolStripLabel()
        Me.combobox_fileimagesize = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.buttonclosetreeview = New System.Windows.Forms.ToolStripMenuItem()
        Me.buttoncollapsetreeview = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.buttonexploretreenode = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.Panel_bottomtreeview = New System.Windows.Forms.Panel()
        Me.TextBox_treeviewinfo = New System.Windows.Forms.TextBox()
        Me.treeviewstatusStrip = New System.Windows.Forms.StatusStrip()
        Me.treeviewstatuslabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ContextMenuStrip_treeview1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SetCurrentSelectionAsSourceFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetCurrentSelectionAsDestinationFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExploreCurrentSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateNewFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteThisFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SetFolderAsSourceDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetFolderAsDestinaitionDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.CollapseAllFoldersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseDirectoryTreeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip3 = New System.Windows.Forms.MenuStrip()
        Me.button_sourcedirup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboBox_Source_Dir = New System.Windows.Forms.ToolStripComboBox()
        Me.ComboBox_SourceDir_Wildcard = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.buttonrefreshsourcefiles = New System.Windows.Forms.ToolStripButton()
        Me.Buttonremoveitemsfromlistview1 = New System.Windows.Forms.ToolStripButton()
        Me.buttonexploresourcedir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.buttonviewdetailoptions1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.SizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModifiedDateToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HiddenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.filenameheader = New System.Windows.Forms.ColumnHeader()
        Me.fileSizeheader = New System.Windows.Forms.ColumnHeader()
        Me.filecreatedheader = New System.Windows.Forms.ColumnHeader()
        Me.filedateheader = New System.Windows.Forms.ColumnHeader()
        Me.filereadonlyheader = New System.Windows.Forms.ColumnHeader()
        Me.filehiddenheader = New System.Windows.Forms.ColumnHeader()
        Me.filesystemheader = New System.Windows.Forms.ColumnHeader()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.Listview1status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ContextMenuStrip_listbox1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectSourceDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExploreSourceDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.RefresFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveSelectedItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeepSelectedFilesRemoveAllOthersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuickRenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickRenameAllItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.AdvancedSourceFileOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeSelectedSourceFilesToUppercaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeSelectedSourceFilesToLowercaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ApplyAttributeSettingsToSourceFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectedFilesReadOnlyONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedFilesReadOnlyOFFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectedFilesHiddenONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedFilesHiddenOFFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectedFilesSystemONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedFilesSystemOFFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteSelectedFilesFromMyComputerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip4 = New System.Windows.Forms.MenuStrip()
        Me.button_destinationdirup = New System.Windows.Forms.ToolStripMenuItem()
        Me.buttoncopyormove = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboBox_Destination_dir = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip()
        Me.buttonlistview2testrenamer = New System.Windows.Forms.ToolStripButton()
        Me.Buttonremoveitemsfromlistview2 = New System.Windows.Forms.ToolStripButton()
        Me.buttonexploredestinationdir2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_matchsourcedir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.buttonviewdetailoptions2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.SizeToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModifiedDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadonlyToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HiddenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SystemToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.Filenameheader2 = New System.Windows.Forms.ColumnHeader()
        Me.filesizeheader2 = New System.Windows.Forms.ColumnHeader()
        Me.filecreatedheader2 = New System.Windows.Forms.ColumnHeader()
        Me.filedateheader2 = New System.Windows.Forms.ColumnHeader()
        Me.filereadonlyheader2 = New System.Windows.Forms.ColumnHeader()
        Me.filehiddenheader2 = New System.Windows.Forms.ColumnHeader()
        Me.filesystemheader2 = New System.Windows.Forms.ColumnHeader()
        Me.StatusStrip3 = New System.Windows.Forms.StatusStrip()
        Me.Listview2status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ContextMenuStrip_listbox2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ChangeDestinationDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExploreDestinationDirectoryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.RefreshDestinationFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.RemoveSelectedFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeepSelectedFilesremoveAllOthersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel_QUICKRENAME = New System.Windows.Forms.Panel()
        Me.ToolStrip7 = New System.Windows.Forms.ToolStrip()
        Me.Label_quickrenamesample = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.buttonquickrename = New System.Windows.Forms.ToolStripSplitButton()
        Me.AllFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip8 = New System.Windows.Forms.ToolStrip()
        Me.button_quickreplacefilename = New System.Windows.Forms.ToolStripButton()
        Me.Buttonquickrenamelcase = New System.Windows.Forms.ToolStripButton()
        Me.Buttonquickrenameucase = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitButton_consnumbers1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator()
        Me.textboxquickrenamepadding = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitButton_consletters1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.UcaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LcaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.buttonquickrenameCustomstring = New System.Windows.Forms.ToolStripSplitButton()
        Me.AfterExistingFilenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeforeFilenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.textboxquickrename = New System.Windows.Forms.ToolStripTextBox()
        Me.StatusStrip4 = New System.Windows.Forms.StatusStrip()
        Me.Button_showquickrenameoptions = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NillSpacer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip5 = New System.Windows.Forms.StatusStrip()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip_Quickrename = New System.Windows.Forms.ToolStrip()
        Me.button_toggletabcontrol = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButtonUndo = New System.Windows.Forms.ToolStripButton()
        Me.MenuUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip_advancedmenu = New System.Windows.Forms.ToolStrip()
        Me.buttonstartrename = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.button_applyfileattribues = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox_String_Rename = New System.Windows.Forms.GroupBox()
        Me.CheckBox_replaceentirefilename = New System.Windows.Forms.CheckBox()
        Me.CheckBox_filenamelowercase = New System.Windows.Forms.CheckBox()
        Me.CheckBox_filenameuppercase = New System.Windows.Forms.CheckBox()
        Me.CheckBox_removeallnumbers = New System.Windows.Forms.CheckBox()
        Me.CheckBox_removeallletters = New System.Windows.Forms.CheckBox()
        Me.CheckBox_removeallspaces = New System.Windows.Forms.CheckBox()
        Me.CheckBox_removeallsymbols = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_splitfilename = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox_stringsplitchar = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox_splitstringitems = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox_newdelimeter = New System.Windows.Forms.TextBox()
        Me.GroupBox_replacecharacters = New System.Windows.Forms.GroupBox()
        Me.Label_replacestring = New System.Windows.Forms.Label()
        Me.TextBox_replace_string = New System.Windows.Forms.TextBox()
        Me.Label_replacewith = New System.Windows.Forms.Label()
        Me.TextBox_replace_string_with = New System.Windows.Forms.TextBox()
        Me.Button_addreplacementchars = New System.Windows.Forms.Button()
        Me.ListBox_Replacechars1 = New System.Windows.Forms.ListBox()
        Me.Button_removereplacementchars = New System.Windows.Forms.Button()
        Me.GroupBox_replaceextension = New System.Windows.Forms.GroupBox()
        Me.Label_replacestring2 = New System.Windows.Forms.Label()
        Me.TextBox_replace_string2 = New System.Windows.Forms.TextBox()
        Me.Label_replacewith2 = New System.Windows.Forms.Label()
        Me.TextBox_replace_string_with2 = New System.Windows.Forms.TextBox()
        Me.Button_addreplacementextensions = New System.Windows.Forms.Button()
        Me.ListBox_replacementextensions = New System.Windows.Forms.ListBox()
        Me.Button_removereplacementextensions = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox_filenamelefttrim = New System.Windows.Forms.GroupBox()
        Me.Checkbox_filetrimleft = New System.Windows.Forms.CheckBox()
        Me.Checkbox_filetrimleft2 = New System.Windows.Forms.CheckBox()
        Me.Label_ltrim = New System.Windows.Forms.Label()
        Me.NumericUpDown_trimleft = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDown_trimstart = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox_filenamerighttrim = New System.Windows.Forms.GroupBox()
        Me.Checkbox_filetrimright = New System.Windows.Forms.CheckBox()
        Me.Checkbox_filetrimright2 = New System.Windows.Forms.CheckBox()
        Me.Label_rtrim = New System.Windows.Forms.Label()
        Me.NumericUpDown_trimright = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDown_trimstart2 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox_beginningstring = New System.Windows.Forms.GroupBox()
        Me.CheckBox_custombeginningstring = New System.Windows.Forms.CheckBox()
        Me.TextBox_Beginning_String = New System.Windows.Forms.TextBox()
        Me.GroupBox_beginningstring2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_useconsnumsb4file = New System.Windows.Forms.CheckBox()
        Me.CheckBox_useconslettersb4file = New System.Windows.Forms.CheckBox()
        Me.Label_consecutivenums_beginningstring = New System.Windows.Forms.Label()
        Me.NumericUpDown_beginconsecwithnum1 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox_itlpreview1 = New System.Windows.Forms.TextBox()
        Me.CheckBox_conslettercase = New System.Windows.Forms.CheckBox()
        Me.Label_padbegginingnums = New System.Windows.Forms.Label()
        Me.NumericUpDown_padbeginningnums = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox_addspace1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox_endstring = New System.Windows.Forms.GroupBox()
        Me.CheckBox_customendstring = New System.Windows.Forms.CheckBox()
        Me.TextBox_End_String = New System.Windows.Forms.TextBox()
        Me.GroupBox_endingstring2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_useconsnumsafterfile = New System.Windows.Forms.CheckBox()
        Me.CheckBox_useconslettersafterfile = New System.Windows.Forms.CheckBox()
        Me.Label_consecutivenumsendingstring = New System.Windows.Forms.Label()
        Me.NumericUpDown_beginconsecwithnum2 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox_itlpreview2 = New System.Windows.Forms.TextBox()
        Me.CheckBox_conslettercase2 = New System.Windows.Forms.CheckBox()
        Me.Label_padendingnums = New System.Windows.Forms.Label()
        Me.NumericUpDown_padendingnums = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox_addspace2 = New System.Windows.Forms.CheckBox()
        Me.filenamestringorder = New System.Windows.Forms.ListView()
        Me.Filename = New System.Windows.Forms.ColumnHeader()
        Me.Number = New System.Windows.Forms.ColumnHeader()
        Me.Customcharacters = New System.Windows.Forms.ColumnHeader()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox_applyattributes = New System.Windows.Forms.GroupBox()
        Me.CheckBox_applyfileattributes = New System.Windows.Forms.CheckBox()
        Me.GroupBox_fileattributes = New System.Windows.Forms.GroupBox()
        Me.CheckBox_fileattributereadonly = New System.Windows.Forms.CheckBox()
        Me.CheckBox_fileattributehide = New System.Windows.Forms.CheckBox()
        Me.CheckBox_fileattributesystem = New System.Windows.Forms.CheckBox()
        Me.CheckBox_fileattributereadonlydeleteme = New System.Windows.Forms.CheckBox()
        Me.CheckBox_fileattributehidedeleteme = New System.Windows.Forms.CheckBox()
        Me.Button_applyattributestosrcfiles = New System.Windows.Forms.Button()
        Me.GroupBox_filedates = New System.Windows.Forms.GroupBox()
        Me.CheckBox_filecreateddate = New System.Windows.Forms.CheckBox()
        Me.DateTimePicker_filecreated = New System.Windows.Forms.DateTimePicker()
        Me.CheckBox_filemodifieddate = New System.Windows.Forms.CheckBox()
        Me.DateTimePicker_filemodified = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.Button_browselogfile = New System.Windows.Forms.ToolStripButton()
        Me.Textbox_logfilename = New System.Windows.Forms.ToolStripTextBox()
        Me.buttonclearlogfilename = New System.Windows.Forms.ToolStripButton()
        Me.buttonsavelogtofile = New System.Windows.Forms.ToolStripButton()
        Me.buttonclearlog = New System.Windows.Forms.ToolStripButton()
        Me.labelstatuslistboxlog = New System.Windows.Forms.ToolStripLabel()
        Me.ListBox_log = New System.Windows.Forms.ListBox()
        Me.ContextMenuStrip_listbox_log = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStripUNDO = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SendToSeparateLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_internalfilechanges = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox_findinfile = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox_replaceinfile = New System.Windows.Forms.TextBox()
        Me.CheckBox_replaceinline = New System.Windows.Forms.CheckBox()
        Me.CheckBox_replaceentireline = New System.Windows.Forms.CheckBox()
        Me.Button_runinternalfilechangesnow = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.LabelCancel1 = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.NumericUpDown_trimleft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_trimstart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_trimright, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_trimstart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_beginconsecwithnum1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_padbeginningnums, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_beginconsecwithnum2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_padendingnums, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.Panel_bottomtreeview.SuspendLayout()
        Me.treeviewstatusStrip.SuspendLayout()
        Me.ContextMenuStrip_treeview1.SuspendLayout()
        Me.AutoContextMenuStrip.SuspendLayout()
        Me.MenuStrip3.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.ContextMenuStrip_listbox1.SuspendLayout()
        Me.MenuStrip4.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.StatusStrip3.SuspendLayout()
        Me.ContextMenuStrip_listbox2.SuspendLayout()
        Me.Panel_QUICKRENAME.SuspendLayout()
        Me.ToolStrip7.SuspendLayout()
        Me.ToolStrip8.SuspendLayout()
        Me.StatusStrip4.SuspendLayout()
        Me.StatusStrip5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip_Quickrename.SuspendLayout()
        Me.ToolStrip_advancedmenu.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox_String_Rename.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox_replacecharacters.SuspendLayout()
        Me.GroupBox_replaceextension.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox_filenamelefttrim.SuspendLayout()
        Me.GroupBox_filenamerighttrim.SuspendLayout()
        Me.GroupBox_beginningstring.SuspendLayout()
        Me.GroupBox_beginningstring2.SuspendLayout()
        Me.GroupBox_endstring.SuspendLayout()
        Me.GroupBox_endingstring2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox_applyattributes.SuspendLayout()
        Me.GroupBox_fileattributes.SuspendLayout()
        Me.GroupBox_filedates.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.ContextMenuStrip_listbox_log.SuspendLayout()
        Me.ContextMenuStripUNDO.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ToolStripContainer1.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Timerblink
        '
        Me.Timerblink.Interval = 500
        '
        'Timerworthy
        '
        Me.Timerworthy.Interval = 1000
        '
        'imagelisttreeview
        '
        Me.imagelisttreeview.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imagelisttreeview.ImageSize = New System.Drawing.Size(16, 16)
        Me.imagelisttreeview.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageListfiles1
        '
        Me.ImageListfiles1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageListfiles1.ImageSize = New System.Drawing.Size(64, 64)
        Me.ImageListfiles1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageListfiles2
        '
        Me.ImageListfiles2.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageListfiles2.ImageSize = New System.Drawing.Size(64, 64)
        Me.ImageListfiles2.TransparentColor = System.Drawing.Color.Transparent
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "INI files (*.ini)|*.ini|Text files (*.txt)|*.txt|All files (*.*)|*.*"
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.Filter = "LOG files (*.log)|*.log|Text files (*.txt)|*.txt|All files (*.*)|*.*"
        Me.SaveFileDialog2.OverwritePrompt = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "INI files (*.ini)|*.ini|Text files (*.txt)|*.txt|All files (*.*)|*.*"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ViewToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.RunToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1000, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripButtonselectsourcedir, Me.MenuToolStripButtonselectdestinationdir, Me.ToolStripSeparator3, Me.SaveCurrentSettingsToolStripMenuItem, Me.LoadToolStripMenuItem, Me.ToolStripMenuItem5, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'MenuToolStripButtonselectsourcedir
        '
        Me.MenuToolStripButtonselectsourcedir.Name = "MenuToolStripButtonselectsourcedir"
        Me.MenuToolStripButtonselectsourcedir.Text = "Select Source Directory..."
        '
        'MenuToolStripButtonselectdestinationdir
        '
        Me.MenuToolStripButtonselectdestinationdir.Name = "MenuToolStripButtonselectdestinationdir"
        Me.MenuToolStripButtonselectdestinationdir.Text = "Select Destination Directory..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'SaveCurrentSettingsToolStripMenuItem
        '
        Me.SaveCurrentSettingsToolStripMenuItem.Name = "SaveCurrentSettingsToolStripMenuItem"
        Me.SaveCurrentSettingsToolStripMenuItem.Text = "Save Rename Settings..."
        '
        'LoadToolStripMenuItem
        '
        Me.LoadToolStripMenuItem.Name = "LoadToolStripMenuItem"
        Me.LoadToolStripMenuItem.Text = "Load Rename Settings..."
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowDirectoryTreeToolStripMenuItem, Me.RenameOptionsMenuToolStripMenuItem, Me.ToolStripSeparator33, Me.ProgramLogToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Text = "&View"
        '
        'ShowDirectoryTreeToolStripMenuItem
        '
        Me.ShowDirectoryTreeToolStripMenuItem.Checked = True
        Me.ShowDirectoryTreeToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowDirectoryTreeToolStripMenuItem.Name = "ShowDirectoryTreeToolStripMenuItem"
        Me.ShowDirectoryTreeToolStripMenuItem.Text = "Directory Tree"
        '
        'RenameOptionsMenuToolStripMenuItem
        '
        Me.RenameOptionsMenuToolStripMenuItem.Checked = True
        Me.RenameOptionsMenuToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RenameOptionsMenuToolStripMenuItem.Name = "RenameOptionsMenuToolStripMenuItem"
        Me.RenameOptionsMenuToolStripMenuItem.Text = "Advanced Rename Menu"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        '
        'ProgramLogToolStripMenuItem
        '
        Me.ProgramLogToolStripMenuItem.Name = "ProgramLogToolStripMenuItem"
        Me.ProgramLogToolStripMenuItem.Text = "Program Log"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExpertModeToolStripMenuItem, Me.ShowTipsOnStartToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Text = "Settings..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        '
        'ExpertModeToolStripMenuItem
        '
        Me.ExpertModeToolStripMenuItem.Name = "ExpertModeToolStripMenuItem"
        Me.ExpertModeToolStripMenuItem.Text = "Expert Mode (no messages)"
        '
        'ShowTipsOnStartToolStripMenuItem
        '
        Me.ShowTipsOnStartToolStripMenuItem.Name = "ShowTipsOnStartToolStripMenuItem"
        Me.ShowTipsOnStartToolStripMenuItem.Text = "Show Tips on Start"
        '
        'RunToolStripMenuItem
        '
        Me.RunToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartRenameToolStripMenuItem, Me.TestRenameToolStripMenuItem, Me.ToolStripMenuItem6, Me.DirectoryMonitorToolStripMenuItem})
        Me.RunToolStripMenuItem.Name = "RunToolStripMenuItem"
        Me.RunToolStripMenuItem.Text = "&Run"
        '
        'StartRenameToolStripMenuItem
        '
        Me.StartRenameToolStripMenuItem.Name = "StartRenameToolStripMenuItem"
        Me.StartRenameToolStripMenuItem.Text = "Rename"
        '
        'TestRenameToolStripMenuItem
        '
        Me.TestRenameToolStripMenuItem.Name = "TestRenameToolStripMenuItem"
        Me.TestRenameToolStripMenuItem.Text = "Test Rename (refresh preview)"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        '
        'DirectoryMonitorToolStripMenuItem
        '
        Me.DirectoryMonitorToolStripMenuItem.Name = "DirectoryMonitorToolStripMenuItem"
        Me.DirectoryMonitorToolStripMenuItem.Text = "Directory Monitor..."
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem2, Me.AboutToolStripMenuItem1, Me.ToolStripMenuItem8, Me.EnterKeyToolStripMenuItem, Me.ToolStripSeparator32, Me.PurchaseOnlineToolStripMenuItem})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "&Help"
        '
        'HelpToolStripMenuItem2
        '
        Me.HelpToolStripMenuItem2.Name = "HelpToolStripMenuItem2"
        Me.HelpToolStripMenuItem2.Text = "Help"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Text = "About..."
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        '
        'EnterKeyToolStripMenuItem
        '
        Me.EnterKeyToolStripMenuItem.Name = "EnterKeyToolStripMenuItem"
        Me.EnterKeyToolStripMenuItem.Text = "Enter Key"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        '
        'PurchaseOnlineToolStripMenuItem
        '
        Me.PurchaseOnlineToolStripMenuItem.Name = "PurchaseOnlineToolStripMenuItem"
        Me.PurchaseOnlineToolStripMenuItem.Text = "Purchase online"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonselectsourcedir, Me.ToolStripSeparator5, Me.ToolStripButtonselectdestinationdir, Me.ToolStripSeparator2, Me.Button_filerenamemode, Me.ToolStripSeparator23, Me.Button_Folderrenamemode, Me.ToolStripSeparator25, Me.Button_opendirectorymonitor, Me.Button_form1stopservicemonitor, Me.buttonflipimageccw, Me.buttonflipimagecw})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1000, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'ToolStripButtonselectsourcedir
        '
        Me.ToolStripButtonselectsourcedir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonselectsourcedir.Name = "ToolStripButtonselectsourcedir"
        Me.ToolStripButtonselectsourcedir.Text = "Source Folder..."
        Me.ToolStripButtonselectsourcedir.ToolTipText = "Choose the source folder"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'ToolStripButtonselectdestinationdir
        '
        Me.ToolStripButtonselectdestinationdir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonselectdestinationdir.Name = "ToolStripButtonselectdestinationdir"
        Me.ToolStripButtonselectdestinationdir.Text = "Destination Folder..."
        Me.ToolStripButtonselectdestinationdir.ToolTipText = "Choose the destination folder"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'Button_filerenamemode
        '
        Me.Button_filerenamemode.Checked = True
        Me.Button_filerenamemode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Button_filerenamemode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Button_filerenamemode.Name = "Button_filerenamemode"
        Me.Button_filerenamemode.Text = "Rename Files"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        '
        'Button_Folderrenamemode
        '
        Me.Button_Folderrenamemode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Button_Folderrenamemode.Name = "Button_Folderrenamemode"
        Me.Button_Folderrenamemode.Text = "Rename Folders"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        '
        'Button_opendirectorymonitor
        '
        Me.Button_opendirectorymonitor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Button_opendirectorymonitor.Name = "Button_opendirectorymonitor"
        Me.Button_opendirectorymonitor.Text = "Directory Monitor..."
        '
        'Button_form1stopservicemonitor
        '
        Me.Button_form1stopservicemonitor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Button_form1stopservicemonitor.Name = "Button_form1stopservicemonitor"
        Me.Button_form1stopservicemonitor.Text = "Stop Service Monitor"
        Me.Button_form1stopservicemonitor.Visible = False
        '
        'buttonflipimageccw
        '
        Me.buttonflipimageccw.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.buttonflipimageccw.Name = "buttonflipimageccw"
        Me.buttonflipimageccw.Text = "Rotate Left"
        Me.buttonflipimageccw.Visible = False
        '
        'buttonflipimagecw
        '
        Me.buttonflipimagecw.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.buttonflipimagecw.Name = "buttonflipimagecw"
        Me.buttonflipimagecw.Text = "Rotate Right"
        Me.buttonflipimagecw.Visible = False
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.buttonopentreeview, Me.Labelviewtype1, Me.comboboxlistviewtype, Me.ToolStripSeparator9, Me.LabelImagesize1, Me.combobox_fileimagesize, Me.ToolStripSeparator10})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 49)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1000, 25)
        Me.ToolStrip2.TabIndex = 2
        '
        'buttonopentreeview
        '
        Me.buttonopentreeview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.buttonopentreeview.Image = Global.Personal_Renamer.My.Resources.Resources.Apply
        Me.buttonopentreeview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.buttonopentreeview.Name = "buttonopentreeview"
        Me.buttonopentreeview.Text = "Show Directory Tree"
        Me.buttonopentreeview.Visible = False
        '
        'Labelviewtype1
        '
        Me.Labelviewtype1.Name = "Labelviewtype1"
        Me.Labelviewtype1.Text = "View:"
        '
        'comboboxlistviewtype
        '
        Me.comboboxlistviewtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboboxlistviewtype.Items.AddRange(New Object() {"Large Icons", "Details", "Small Icons"})
        Me.comboboxlistviewtype.Name = "comboboxlistviewtype"
        Me.comboboxlistviewtype.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'LabelImagesize1
        '
        Me.LabelImagesize1.Name = "LabelImagesize1"
        Me.LabelImagesize1.Text = "Image size:"
        '
        'combobox_fileimagesize
        '
        Me.combobox_fileimagesize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combobox_fileimagesize.Items.AddRange(New Object() {"64x64", "128x128"})
        Me.combobox_fileimagesize.Name = "combobox_fileimagesize"
        Me.combobox_fileimagesize.Size = New System.Drawing.Size(80, 25)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'MenuStrip2
        '
        Me.MenuStrip2.ContextMenuStrip = Me.AutoContextMenuStrip
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.buttonclosetreeview, Me.buttoncollapsetreeview})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(220, 24)
        Me.MenuStrip2.TabIndex = 0
        '
        'buttonclosetreeview
        '
        Me.buttonclosetreeview.Name = "buttonclosetreeview"
        Me.buttonclosetreeview.Text = "Close"
        Me.buttonclosetreeview.ToolTipText = "Close the directory tree"
        '
        'buttoncollapsetreeview
        '
        Me.buttoncollapsetreeview.Name = "buttoncollapsetreeview"
        Me.buttoncollapsetreeview.Text = "Collapse All"
        '
        'ToolStrip5
        '
        Me.ToolStrip5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.buttonexploretreenode, Me.ToolStripSeparator16, Me.RefreshToolStripMenuItem})
        Me.ToolStrip5.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Size = New System.Drawing.Size(220, 25)
        Me.ToolStrip5.TabIndex = 1
        '
        'buttonexploretreenode
        '
        Me.buttonexploretreenode.Name = "buttonexploretreenode"
        Me.buttonexploretreenode.Text = "Explore"
        Me.buttonexploretreenode.ToolTipText = "Open the selected folder"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'TreeView1
        '
        Me.TreeView1.ContextMenuStrip = Me.ContextMenuStrip_treeview1
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.HideSelection = False
        Me.TreeView1.ImageList = Me.imagelisttreeview
        Me.TreeView1.Location = New System.Drawing.Point(0, 49)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(220, 500)
        Me.TreeView1.TabIndex = 2
        '
        'Panel_bottomtreeview
        '
        Me.Panel_bottomtreeview.Controls.Add(Me.TextBox_treeviewinfo)
        Me.Panel_bottomtreeview.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_bottomtreeview.Location = New System.Drawing.Point(0, 549)
        Me.Panel_bottomtreeview.Name = "Panel_bottomtreeview"
        Me.Panel_bottomtreeview.Size = New System.Drawing.Size(220, 88)
        Me.Panel_bottomtreeview.TabIndex = 3
        Me.Panel_bottomtreeview.Visible = False
        '
        'TextBox_treeviewinfo
        '
        Me.TextBox_treeviewinfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_treeviewinfo.Location = New System.Drawing.Point(0, 0)
        Me.TextBox_treeviewinfo.Multiline = True
        Me.TextBox_treeviewinfo.Name = "TextBox_treeviewinfo"
        Me.TextBox_treeviewinfo.ReadOnly = True
        Me.TextBox_treeviewinfo.Size = New System.Drawing.Size(220, 88)
        Me.TextBox_treeviewinfo.TabIndex = 0
        '
        'treeviewstatusStrip
        '
        Me.treeviewstatusStrip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.treeviewstatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.treeviewstatuslabel})
        Me.treeviewstatusStrip.Location = New System.Drawing.Point(0, 637)
        Me.treeviewstatusStrip.Name = "treeviewstatusStrip"
        Me.treeviewstatusStrip.Size = New System.Drawing.Size(220, 22)
        Me.treeviewstatusStrip.SizingGrip = False
        Me.treeviewstatusStrip.TabIndex = 4
        '
        'treeviewstatuslabel
        '
        Me.treeviewstatuslabel.Name = "treeviewstatuslabel"
        Me.treeviewstatuslabel.Text = ""
        '
        'ContextMenuStrip_treeview1
        '
        Me.ContextMenuStrip_treeview1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetCurrentSelectionAsSourceFolderToolStripMenuItem, Me.SetCurrentSelectionAsDestinationFolderToolStripMenuItem, Me.ToolStripMenuItem3, Me.ExploreCurrentSelectionToolStripMenuItem, Me.CreateNewFolderToolStripMenuItem, Me.ToolStripSeparator28, Me.DeleteThisFolderToolStripMenuItem})
        Me.ContextMenuStrip_treeview1.Name = "ContextMenuStrip_treeview1"
        '
        'SetCurrentSelectionAsSourceFolderToolStripMenuItem
        '
        Me.SetCurrentSelectionAsSourceFolderToolStripMenuItem.Name = "SetCurrentSelectionAsSourceFolderToolStripMenuItem"
        Me.SetCurrentSelectionAsSourceFolderToolStripMenuItem.Text = "Set Folder as Source"
        '
        'SetCurrentSelectionAsDestinationFolderToolStripMenuItem
        '
        Me.SetCurrentSelectionAsDestinationFolderToolStripMenuItem.Name = "SetCurrentSelectionAsDestinationFolderToolStripMenuItem"
        Me.SetCurrentSelectionAsDestinationFolderToolStripMenuItem.Text = "Set Folder as Destination"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        '
        'ExploreCurrentSelectionToolStripMenuItem
        '
        Me.ExploreCurrentSelectionToolStripMenuItem.Name = "ExploreCurrentSelectionToolStripMenuItem"
        Me.ExploreCurrentSelectionToolStripMenuItem.Text = "Explore Folder"
        '
        'CreateNewFolderToolStripMenuItem
        '
        Me.CreateNewFolderToolStripMenuItem.Name = "CreateNewFolderToolStripMenuItem"
        Me.CreateNewFolderToolStripMenuItem.Text = "Create New Folder..."
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        '
        'DeleteThisFolderToolStripMenuItem
        '
        Me.DeleteThisFolderToolStripMenuItem.Name = "DeleteThisFolderToolStripMenuItem"
        Me.DeleteThisFolderToolStripMenuItem.Text = "Delete This Folder..."
        '
        'AutoContextMenuStrip
        '
        Me.AutoContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetFolderAsSourceDirectoryToolStripMenuItem, Me.SetFolderAsDestinaitionDirectoryToolStripMenuItem, Me.ToolStripSeparator7, Me.CollapseAllFoldersToolStripMenuItem, Me.CloseDirectoryTreeToolStripMenuItem})
        Me.AutoContextMenuStrip.Name = "AutoContextMenuStrip"
        '
        'SetFolderAsSourceDirectoryToolStripMenuItem
        '
        Me.SetFolderAsSourceDirectoryToolStripMenuItem.Name = "SetFolderAsSourceDirectoryToolStripMenuItem"
        Me.SetFolderAsSourceDirectoryToolStripMenuItem.Text = "Set Selected Folder as Source"
        '
        'SetFolderAsDestinaitionDirectoryToolStripMenuItem
        '
        Me.SetFolderAsDestinaitionDirectoryToolStripMenuItem.Name = "SetFolderAsDestinaitionDirectoryToolStripMenuItem"
        Me.SetFolderAsDestinaitionDirectoryToolStripMenuItem.Text = "Set Selected Folder as Destination"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'CollapseAllFoldersToolStripMenuItem
        '
        Me.CollapseAllFoldersToolStripMenuItem.Name = "CollapseAllFoldersToolStripMenuItem"
        Me.CollapseAllFoldersToolStripMenuItem.Text = "Collapse All Folders"
        '
        'CloseDirectoryTreeToolStripMenuItem
        '
        Me.CloseDirectoryTreeToolStripMenuItem.Name = "CloseDirectoryTreeToolStripMenuItem"
        Me.CloseDirectoryTreeToolStripMenuItem.Text = "Close Directory Tree"
        '
        'MenuStrip3
        '
        Me.MenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.button_sourcedirup, Me.ComboBox_Source_Dir, Me.ComboBox_SourceDir_Wildcard})
        Me.MenuStrip3.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.MenuStrip3.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip3.Name = "MenuStrip3"
        Me.MenuStrip3.Size = New System.Drawing.Size(380, 27)
        Me.MenuStrip3.TabIndex = 0
        '
        'button_sourcedirup
        '
        Me.button_sourcedirup.Name = "button_sourcedirup"
        Me.button_sourcedirup.Text = "Up"
        Me.button_sourcedirup.ToolTipText = "Parent folder"
        '
        'ComboBox_Source_Dir
        '
        Me.ComboBox_Source_Dir.Name = "ComboBox_Source_Dir"
        Me.ComboBox_Source_Dir.Size = New System.Drawing.Size(250, 23)
        Me.ComboBox_Source_Dir.ToolTipText = "Source folder: type a path and press Enter"
        '
        'ComboBox_SourceDir_Wildcard
        '
        Me.ComboBox_SourceDir_Wildcard.Name = "ComboBox_SourceDir_Wildcard"
        Me.ComboBox_SourceDir_Wildcard.Size = New System.Drawing.Size(70, 23)
        Me.ComboBox_SourceDir_Wildcard.Text = "*.*"
        Me.ComboBox_SourceDir_Wildcard.ToolTipText = "Source filter"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.buttonrefreshsourcefiles, Me.Buttonremoveitemsfromlistview1, Me.buttonexploresourcedir, Me.ToolStripSeparator13, Me.buttonviewdetailoptions1, Me.ToolStripSeparator8})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 27)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(380, 25)
        Me.ToolStrip3.TabIndex = 1
        '
        'buttonrefreshsourcefiles
        '
        Me.buttonrefreshsourcefiles.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.buttonrefreshsourcefiles.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.buttonrefreshsourcefiles.Name = "buttonrefreshsourcefiles"
        Me.buttonrefreshsourcefiles.Text = "Refresh"
        Me.buttonrefreshsourcefiles.ToolTipText = "Reload the source files"
        '
        'Buttonremoveitemsfromlistview1
        '
        Me.Buttonremoveitemsfromlistview1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Buttonremoveitemsfromlistview1.Enabled = False
        Me.Buttonremoveitemsfromlistview1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Buttonremoveitemsfromlistview1.Name = "Buttonremoveitemsfromlistview1"
        Me.Buttonremoveitemsfromlistview1.Text = "Remove"
        Me.Buttonremoveitemsfromlistview1.ToolTipText = "Remove the selected files from the list"
        '
        'buttonexploresourcedir
        '
        Me.buttonexploresourcedir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.buttonexploresourcedir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.buttonexploresourcedir.Name = "buttonexploresourcedir"
        Me.buttonexploresourcedir.Text = "Explore"
        Me.buttonexploresourcedir.ToolTipText = "Open the source folder"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        '
        'buttonviewdetailoptions1
        '
        Me.buttonviewdetailoptions1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.buttonviewdetailoptions1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SizeToolStripMenuItem, Me.DateToolStripMenuItem, Me.ModifiedDateToolStripMenuItem1, Me.ReadOnlyToolStripMenuItem, Me.HiddenToolStripMenuItem, Me.SystemToolStripMenuItem})
        Me.buttonviewdetailoptions1.Name = "buttonviewdetailoptions1"
        Me.buttonviewdetailoptions1.Text = "Columns"
        Me.buttonviewdetailoptions1.ToolTipText = "Columns shown in Details view"
        '
        'SizeToolStripMenuItem
        '
        Me.SizeToolStripMenuItem.Checked = True
        Me.SizeToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SizeToolStripMenuItem.Name = "SizeToolStripMenuItem"
        Me.SizeToolStripMenuItem.Text = "Size"
        '
        'DateToolStripMenuItem
        '
        Me.DateToolStripMenuItem.Checked = True
        Me.DateToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DateToolStripMenuItem.Name = "DateToolStripMenuItem"
        Me.DateToolStripMenuItem.Text = "Created"
        '
        'ModifiedDateToolStripMenuItem1
        '
        Me.ModifiedDateToolStripMenuItem1.Checked = True
        Me.ModifiedDateToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ModifiedDateToolStripMenuItem1.Name = "ModifiedDateToolStripMenuItem1"
        Me.ModifiedDateToolStripMenuItem1.Text = "Modified"
        '
        'ReadOnlyToolStripMenuItem
        '
        Me.ReadOnlyToolStripMenuItem.Checked = True
        Me.ReadOnlyToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ReadOnlyToolStripMenuItem.Name = "ReadOnlyToolStripMenuItem"
        Me.ReadOnlyToolStripMenuItem.Text = "ReadOnly"
        '
        'HiddenToolStripMenuItem
        '
        Me.HiddenToolStripMenuItem.Checked = True
        Me.HiddenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HiddenToolStripMenuItem.Name = "HiddenToolStripMenuItem"
        Me.HiddenToolStripMenuItem.Text = "Hidden"
        '
        'SystemToolStripMenuItem
        '
        Me.SystemToolStripMenuItem.Checked = True
        Me.SystemToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SystemToolStripMenuItem.Name = "SystemToolStripMenuItem"
        Me.SystemToolStripMenuItem.Text = "System"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.filenameheader, Me.fileSizeheader, Me.filecreatedheader, Me.filedateheader, Me.filereadonlyheader, Me.filehiddenheader, Me.filesystemheader})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip_listbox1
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.LabelEdit = True
        Me.ListView1.LargeImageList = Me.ImageListfiles1
        Me.ListView1.Location = New System.Drawing.Point(0, 52)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ShowItemToolTips = True
        Me.ListView1.Size = New System.Drawing.Size(380, 300)
        Me.ListView1.TabIndex = 2
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'filenameheader
        '
        Me.filenameheader.Name = "filenameheader"
        Me.filenameheader.Text = "File Name"
        Me.filenameheader.Width = 160
        '
        'fileSizeheader
        '
        Me.fileSizeheader.Name = "fileSizeheader"
        Me.fileSizeheader.Text = "Size"
        Me.fileSizeheader.Width = 75
        '
        'filecreatedheader
        '
        Me.filecreatedheader.Name = "filecreatedheader"
        Me.filecreatedheader.Text = "Created"
        Me.filecreatedheader.Width = 75
        '
        'filedateheader
        '
        Me.filedateheader.Name = "filedateheader"
        Me.filedateheader.Text = "Modified"
        Me.filedateheader.Width = 75
        '
        'filereadonlyheader
        '
        Me.filereadonlyheader.Name = "filereadonlyheader"
        Me.filereadonlyheader.Text = "ReadOnly"
        Me.filereadonlyheader.Width = 75
        '
        'filehiddenheader
        '
        Me.filehiddenheader.Name = "filehiddenheader"
        Me.filehiddenheader.Text = "Hidden"
        Me.filehiddenheader.Width = 75
        '
        'filesystemheader
        '
        Me.filesystemheader.Name = "filesystemheader"
        Me.filesystemheader.Text = "System"
        Me.filesystemheader.Width = 75
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Listview1status})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 352)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(380, 22)
        Me.StatusStrip2.SizingGrip = False
        Me.StatusStrip2.TabIndex = 3
        '
        'Listview1status
        '
        Me.Listview1status.Name = "Listview1status"
        Me.Listview1status.Text = "0 Files."
        '
        'ContextMenuStrip_listbox1
        '
        Me.ContextMenuStrip_listbox1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectSourceDirectoryToolStripMenuItem, Me.ExploreSourceDirectoryToolStripMenuItem, Me.ToolStripMenuItem1, Me.RefresFileToolStripMenuItem, Me.RemoveSelectedItemsToolStripMenuItem, Me.KeepSelectedFilesRemoveAllOthersToolStripMenuItem, Me.ToolStripSeparator26, Me.QuickRenameToolStripMenuItem, Me.QuickRenameAllItemsToolStripMenuItem, Me.ToolStripSeparator29, Me.AdvancedSourceFileOptionsToolStripMenuItem, Me.ToolStripSeparator30, Me.DeleteSelectedFilesFromMyComputerToolStripMenuItem})
        Me.ContextMenuStrip_listbox1.Name = "ContextMenuStrip_listbox1"
        '
        'SelectSourceDirectoryToolStripMenuItem
        '
        Me.SelectSourceDirectoryToolStripMenuItem.Name = "SelectSourceDirectoryToolStripMenuItem"
        Me.SelectSourceDirectoryToolStripMenuItem.Text = "Select Source Directory..."
        '
        'ExploreSourceDirectoryToolStripMenuItem
        '
        Me.ExploreSourceDirectoryToolStripMenuItem.Name = "ExploreSourceDirectoryToolStripMenuItem"
        Me.ExploreSourceDirectoryToolStripMenuItem.Text = "Explore Source Directory"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'RefresFileToolStripMenuItem
        '
        Me.RefresFileToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefresFileToolStripMenuItem.Name = "RefresFileToolStripMenuItem"
        Me.RefresFileToolStripMenuItem.Text = "Refresh Files"
        '
        'RemoveSelectedItemsToolStripMenuItem
        '
        Me.RemoveSelectedItemsToolStripMenuItem.Enabled = False
        Me.RemoveSelectedItemsToolStripMenuItem.Name = "RemoveSelectedItemsToolStripMenuItem"
        Me.RemoveSelectedItemsToolStripMenuItem.Text = "Remove Selected Files from List"
        '
        'KeepSelectedFilesRemoveAllOthersToolStripMenuItem
        '
        Me.KeepSelectedFilesRemoveAllOthersToolStripMenuItem.Enabled = False
        Me.KeepSelectedFilesRemoveAllOthersToolStripMenuItem.Name = "KeepSelectedFilesRemoveAllOthersToolStripMenuItem"
        Me.KeepSelectedFilesRemoveAllOthersToolStripMenuItem.Text = "Keep Selected Files, Remove All Others"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        '
        'QuickRenameToolStripMenuItem
        '
        Me.QuickRenameToolStripMenuItem.Enabled = False
        Me.QuickRenameToolStripMenuItem.Name = "QuickRenameToolStripMenuItem"
        Me.QuickRenameToolStripMenuItem.Text = "Quick Rename Selected Files"
        '
        'QuickRenameAllItemsToolStripMenuItem
        '
        Me.QuickRenameAllItemsToolStripMenuItem.Name = "QuickRenameAllItemsToolStripMenuItem"
        Me.QuickRenameAllItemsToolStripMenuItem.Text = "Quick Rename All Files"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        '
        'AdvancedSourceFileOptionsToolStripMenuItem
        '
        Me.AdvancedSourceFileOptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeSelectedSourceFilesToUppercaseToolStripMenuItem, Me.ChangeSelectedSourceFilesToLowercaseToolStripMenuItem, Me.ToolStripMenuItem7, Me.ApplyAttributeSettingsToSourceFilesToolStripMenuItem, Me.ToolStripSeparator19, Me.SelectedFilesReadOnlyONToolStripMenuItem, Me.SelectedFilesReadOnlyOFFToolStripMenuItem, Me.ToolStripSeparator1, Me.SelectedFilesHiddenONToolStripMenuItem, Me.SelectedFilesHiddenOFFToolStripMenuItem, Me.ToolStripSeparator15, Me.SelectedFilesSystemONToolStripMenuItem, Me.SelectedFilesSystemOFFToolStripMenuItem})
        Me.AdvancedSourceFileOptionsToolStripMenuItem.Enabled = False
        Me.AdvancedSourceFileOptionsToolStripMenuItem.Name = "AdvancedSourceFileOptionsToolStripMenuItem"
        Me.AdvancedSourceFileOptionsToolStripMenuItem.Text = "Advanced Source File Options"
        '
        'ChangeSelectedSourceFilesToUppercaseToolStripMenuItem
        '
        Me.ChangeSelectedSourceFilesToUppercaseToolStripMenuItem.Name = "ChangeSelectedSourceFilesToUppercaseToolStripMenuItem"
        Me.ChangeSelectedSourceFilesToUppercaseToolStripMenuItem.Text = "Change Selected Files to UPPERCASE"
        '
        'ChangeSelectedSourceFilesToLowercaseToolStripMenuItem
        '
        Me.ChangeSelectedSourceFilesToLowercaseToolStripMenuItem.Name = "ChangeSelectedSourceFilesToLowercaseToolStripMenuItem"
        Me.ChangeSelectedSourceFilesToLowercaseToolStripMenuItem.Text = "Change Selected Files to lowercase"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        '
        'ApplyAttributeSettingsToSourceFilesToolStripMenuItem
        '
        Me.ApplyAttributeSettingsToSourceFilesToolStripMenuItem.Enabled = False
        Me.ApplyAttributeSettingsToSourceFilesToolStripMenuItem.Name = "ApplyAttributeSettingsToSourceFilesToolStripMenuItem"
        Me.ApplyAttributeSettingsToSourceFilesToolStripMenuItem.Text = "Apply Attribute and Date Settings to Selected Files"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        '
        'SelectedFilesReadOnlyONToolStripMenuItem
        '
        Me.SelectedFilesReadOnlyONToolStripMenuItem.Name = "SelectedFilesReadOnlyONToolStripMenuItem"
        Me.SelectedFilesReadOnlyONToolStripMenuItem.Text = "Selected Files Read-Only ON"
        '
        'SelectedFilesReadOnlyOFFToolStripMenuItem
        '
        Me.SelectedFilesReadOnlyOFFToolStripMenuItem.Name = "SelectedFilesReadOnlyOFFToolStripMenuItem"
        Me.SelectedFilesReadOnlyOFFToolStripMenuItem.Text = "Selected Files Read-Only OFF"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'SelectedFilesHiddenONToolStripMenuItem
        '
        Me.SelectedFilesHiddenONToolStripMenuItem.Name = "SelectedFilesHiddenONToolStripMenuItem"
        Me.SelectedFilesHiddenONToolStripMenuItem.Text = "Selected Files Hidden ON"
        '
        'SelectedFilesHiddenOFFToolStripMenuItem
        '
        Me.SelectedFilesHiddenOFFToolStripMenuItem.Name = "SelectedFilesHiddenOFFToolStripMenuItem"
        Me.SelectedFilesHiddenOFFToolStripMenuItem.Text = "Selected Files Hidden OFF"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        '
        'SelectedFilesSystemONToolStripMenuItem
        '
        Me.SelectedFilesSystemONToolStripMenuItem.Name = "SelectedFilesSystemONToolStripMenuItem"
        Me.SelectedFilesSystemONToolStripMenuItem.Text = "Selected Files System ON"
        '
        'SelectedFilesSystemOFFToolStripMenuItem
        '
        Me.SelectedFilesSystemOFFToolStripMenuItem.Name = "SelectedFilesSystemOFFToolStripMenuItem"
        Me.SelectedFilesSystemOFFToolStripMenuItem.Text = "Selected Files System OFF"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        '
        'DeleteSelectedFilesFromMyComputerToolStripMenuItem
        '
        Me.DeleteSelectedFilesFromMyComputerToolStripMenuItem.Enabled = False
        Me.DeleteSelectedFilesFromMyComputerToolStripMenuItem.Name = "DeleteSelectedFilesFromMyComputerToolStripMenuItem"
        Me.DeleteSelectedFilesFromMyComputerToolStripMenuItem.Text = "Delete Selected Files from Disk..."
        '
        'MenuStrip4
        '
        Me.MenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.button_destinationdirup, Me.buttoncopyormove, Me.ComboBox_Destination_dir})
        Me.MenuStrip4.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.MenuStrip4.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip4.Name = "MenuStrip4"
        Me.MenuStrip4.Size = New System.Drawing.Size(380, 27)
        Me.MenuStrip4.TabIndex = 4
        '
        'button_destinationdirup
        '
        Me.button_destinationdirup.Name = "button_destinationdirup"
        Me.button_destinationdirup.Text = "Up"
        Me.button_destinationdirup.ToolTipText = "Parent folder"
        '
        'buttoncopyormove
        '
        Me.buttoncopyormove.Name = "buttoncopyormove"
        Me.buttoncopyormove.Text = "Copy to:"
        Me.buttoncopyormove.ToolTipText = "Copy or move the files to another destination (click to switch)"
        Me.buttoncopyormove.Visible = False
        '
        'ComboBox_Destination_dir
        '
        Me.ComboBox_Destination_dir.Name = "ComboBox_Destination_dir"
        Me.ComboBox_Destination_dir.Size = New System.Drawing.Size(250, 23)
        Me.ComboBox_Destination_dir.ToolTipText = "Destination folder: type a path and press Enter"
        '
        'ToolStrip6
        '
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.buttonlistview2testrenamer, Me.Buttonremoveitemsfromlistview2, Me.buttonexploredestinationdir2, Me.ToolStripSeparator27, Me.ToolStripButton_matchsourcedir, Me.ToolStripSeparator14, Me.buttonviewdetailoptions2})
        Me.ToolStrip6.Location = New System.Drawing.Point(0, 27)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.Size = New System.Drawing.Size(380, 25)
        Me.ToolStrip6.TabIndex = 5
        '
        'buttonlistview2testrenamer
        '
        Me.buttonlistview2testrenamer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.buttonlistview2testrenamer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.buttonlistview2testrenamer.Name = "buttonlistview2testrenamer"
        Me.buttonlistview2testrenamer.Text = "Refresh"
        Me.buttonlistview2testrenamer.ToolTipText = "Rebuild the preview and test it"
        '
        'Buttonremoveitemsfromlistview2
        '
        Me.Buttonremoveitemsfromlistview2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Buttonremoveitemsfromlistview2.Enabled = False
        Me.Buttonremoveitemsfromlistview2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Buttonremoveitemsfromlistview2.Name = "Buttonremoveitemsfromlistview2"
        Me.Buttonremoveitemsfromlistview2.Text = "Remove"
        Me.Buttonremoveitemsfromlistview2.ToolTipText = "Remove the selected files from both lists"
        '
        'buttonexploredestinationdir2
        '
        Me.buttonexploredestinationdir2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.buttonexploredestinationdir2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.buttonexploredestinationdir2.Name = "buttonexploredestinationdir2"
        Me.buttonexploredestinationdir2.Text = "Explore"
        Me.buttonexploredestinationdir2.ToolTipText = "Open the destination folder"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        '
        'ToolStripButton_matchsourcedir
        '
        Me.ToolStripButton_matchsourcedir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_matchsourcedir.Name = "ToolStripButton_matchsourcedir"
        Me.ToolStripButton_matchsourcedir.Text = "Same as Source"
        Me.ToolStripButton_matchsourcedir.ToolTipText = "Use the source folder as the destination"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        '
        'buttonviewdetailoptions2
        '
        Me.buttonviewdetailoptions2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.buttonviewdetailoptions2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SizeToolStripMenuItem2, Me.DateToolStripMenuItem2, Me.ModifiedDateToolStripMenuItem, Me.ReadonlyToolStripMenuItem2, Me.HiddenToolStripMenuItem2, Me.SystemToolStripMenuItem1})
        Me.buttonviewdetailoptions2.Name = "buttonviewdetailoptions2"
        Me.buttonviewdetailoptions2.Text = "Columns"
        Me.buttonviewdetailoptions2.ToolTipText = "Columns shown in Details view"
        '
        'SizeToolStripMenuItem2
        '
        Me.SizeToolStripMenuItem2.Checked = True
        Me.SizeToolStripMenuItem2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SizeToolStripMenuItem2.Name = "SizeToolStripMenuItem2"
        Me.SizeToolStripMenuItem2.Text = "Size"
        '
        'DateToolStripMenuItem2
        '
        Me.DateToolStripMenuItem2.Checked = True
        Me.DateToolStripMenuItem2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DateToolStripMenuItem2.Name = "DateToolStripMenuItem2"
        Me.DateToolStripMenuItem2.Text = "Created"
        '
        'ModifiedDateToolStripMenuItem
        '
        Me.ModifiedDateToolStripMenuItem.Checked = True
        Me.ModifiedDateToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ModifiedDateToolStripMenuItem.Name = "ModifiedDateToolStripMenuItem"
        Me.ModifiedDateToolStripMenuItem.Text = "Modified"
        '
        'ReadonlyToolStripMenuItem2
        '
        Me.ReadonlyToolStripMenuItem2.Checked = True
        Me.ReadonlyToolStripMenuItem2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ReadonlyToolStripMenuItem2.Name = "ReadonlyToolStripMenuItem2"
        Me.ReadonlyToolStripMenuItem2.Text = "ReadOnly"
        '
        'HiddenToolStripMenuItem2
        '
        Me.HiddenToolStripMenuItem2.Checked = True
        Me.HiddenToolStripMenuItem2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HiddenToolStripMenuItem2.Name = "HiddenToolStripMenuItem2"
        Me.HiddenToolStripMenuItem2.Text = "Hidden"
        '
        'SystemToolStripMenuItem1
        '
        Me.SystemToolStripMenuItem1.Checked = True
        Me.SystemToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SystemToolStripMenuItem1.Name = "SystemToolStripMenuItem1"
        Me.SystemToolStripMenuItem1.Text = "System"
        '
        'ListView2
        '
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Filenameheader2, Me.filesizeheader2, Me.filecreatedheader2, Me.filedateheader2, Me.filereadonlyheader2, Me.filehiddenheader2, Me.filesystemheader2})
        Me.ListView2.ContextMenuStrip = Me.ContextMenuStrip_listbox2
        Me.ListView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView2.FullRowSelect = True
        Me.ListView2.HideSelection = False
        Me.ListView2.LargeImageList = Me.ImageListfiles1
        Me.ListView2.Location = New System.Drawing.Point(0, 52)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(380, 300)
        Me.ListView2.TabIndex = 6
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'Filenameheader2
        '
        Me.Filenameheader2.Name = "Filenameheader2"
        Me.Filenameheader2.Text = "File Name"
        Me.Filenameheader2.Width = 160
        '
        'filesizeheader2
        '
        Me.filesizeheader2.Name = "filesizeheader2"
        Me.filesizeheader2.Text = "Size"
        Me.filesizeheader2.Width = 75
        '
        'filecreatedheader2
        '
        Me.filecreatedheader2.Name = "filecreatedheader2"
        Me.filecreatedheader2.Text = "Created"
        Me.filecreatedheader2.Width = 75
        '
        'filedateheader2
        '
        Me.filedateheader2.Name = "filedateheader2"
        Me.filedateheader2.Text = "Modified"
        Me.filedateheader2.Width = 75
        '
        'filereadonlyheader2
        '
        Me.filereadonlyheader2.Name = "filereadonlyheader2"
        Me.filereadonlyheader2.Text = "ReadOnly"
        Me.filereadonlyheader2.Width = 75
        '
        'filehiddenheader2
        '
        Me.filehiddenheader2.Name = "filehiddenheader2"
        Me.filehiddenheader2.Text = "Hidden"
        Me.filehiddenheader2.Width = 75
        '
        'filesystemheader2
        '
        Me.filesystemheader2.Name = "filesystemheader2"
        Me.filesystemheader2.Text = "System"
        Me.filesystemheader2.Width = 75
        '
        'StatusStrip3
        '
        Me.StatusStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Listview2status})
        Me.StatusStrip3.Location = New System.Drawing.Point(0, 352)
        Me.StatusStrip3.Name = "StatusStrip3"
        Me.StatusStrip3.Size = New System.Drawing.Size(380, 22)
        Me.StatusStrip3.SizingGrip = False
        Me.StatusStrip3.TabIndex = 7
        '
        'Listview2status
        '
        Me.Listview2status.Name = "Listview2status"
        Me.Listview2status.Text = "0 Items."
        '
        'ContextMenuStrip_listbox2
        '
        Me.ContextMenuStrip_listbox2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeDestinationDirectoryToolStripMenuItem, Me.ExploreDestinationDirectoryToolStripMenuItem1, Me.ToolStripMenuItem4, Me.RefreshDestinationFilesToolStripMenuItem, Me.ToolStripSeparator6, Me.RemoveSelectedFilesToolStripMenuItem, Me.KeepSelectedFilesremoveAllOthersToolStripMenuItem1})
        Me.ContextMenuStrip_listbox2.Name = "ContextMenuStrip_listbox2"
        '
        'ChangeDestinationDirectoryToolStripMenuItem
        '
        Me.ChangeDestinationDirectoryToolStripMenuItem.Name = "ChangeDestinationDirectoryToolStripMenuItem"
        Me.ChangeDestinationDirectoryToolStripMenuItem.Text = "Change Destination Directory..."
        '
        'ExploreDestinationDirectoryToolStripMenuItem1
        '
        Me.ExploreDestinationDirectoryToolStripMenuItem1.Name = "ExploreDestinationDirectoryToolStripMenuItem1"
        Me.ExploreDestinationDirectoryToolStripMenuItem1.Text = "Explore Destination Directory"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        '
        'RefreshDestinationFilesToolStripMenuItem
        '
        Me.RefreshDestinationFilesToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefreshDestinationFilesToolStripMenuItem.Name = "RefreshDestinationFilesToolStripMenuItem"
        Me.RefreshDestinationFilesToolStripMenuItem.Text = "Refresh Preview"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'RemoveSelectedFilesToolStripMenuItem
        '
        Me.RemoveSelectedFilesToolStripMenuItem.Enabled = False
        Me.RemoveSelectedFilesToolStripMenuItem.Name = "RemoveSelectedFilesToolStripMenuItem"
        Me.RemoveSelectedFilesToolStripMenuItem.Text = "Remove Selected Files from Lists"
        '
        'KeepSelectedFilesremoveAllOthersToolStripMenuItem1
        '
        Me.KeepSelectedFilesremoveAllOthersToolStripMenuItem1.Enabled = False
        Me.KeepSelectedFilesremoveAllOthersToolStripMenuItem1.Name = "KeepSelectedFilesremoveAllOthersToolStripMenuItem1"
        Me.KeepSelectedFilesremoveAllOthersToolStripMenuItem1.Text = "Keep Selected Files, Remove All Others"
        '
        'Panel_QUICKRENAME
        '
        Me.Panel_QUICKRENAME.Controls.Add(Me.ToolStrip8)
        Me.Panel_QUICKRENAME.Controls.Add(Me.ToolStrip7)
        Me.Panel_QUICKRENAME.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_QUICKRENAME.Location = New System.Drawing.Point(0, 400)
        Me.Panel_QUICKRENAME.Name = "Panel_QUICKRENAME"
        Me.Panel_QUICKRENAME.Size = New System.Drawing.Size(780, 55)
        Me.Panel_QUICKRENAME.TabIndex = 5
        '
        'ToolStrip7
        '
        Me.ToolStrip7.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip7.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Label_quickrenamesample, Me.ToolStripSeparator4, Me.buttonquickrename})
        Me.ToolStrip7.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip7.Name = "ToolStrip7"
        Me.ToolStrip7.Size = New System.Drawing.Size(780, 25)
        Me.ToolStrip7.TabIndex = 0
        '
        'Label_quickrenamesample
        '
        Me.Label_quickrenamesample.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_quickrenamesample.ForeColor = System.Drawing.Color.BlueViolet
        Me.Label_quickrenamesample.Name = "Label_quickrenamesample"
        Me.Label_quickrenamesample.Size = New System.Drawing.Size(115, 22)
        Me.Label_quickrenamesample.Tag = "1"
        Me.Label_quickrenamesample.Text = "[Filename1.ext]"
        Me.Label_quickrenamesample.ToolTipText = "Sample of Quick filerename settings."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'buttonquickrename
        '
        Me.buttonquickrename.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.buttonquickrename.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllFilesToolStripMenuItem, Me.SelectedFilesToolStripMenuItem})
        Me.buttonquickrename.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.buttonquickrename.Name = "buttonquickrename"
        Me.buttonquickrename.Size = New System.Drawing.Size(164, 22)
        Me.buttonquickrename.Text = "Start - Quick Rename"
        Me.buttonquickrename.ToolTipText = "Applies changes on this toolbar to files in left list ""Source files list""  This button will Always work."
        '
        'AllFilesToolStripMenuItem
        '
        Me.AllFilesToolStripMenuItem.Checked = True
        Me.AllFilesToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AllFilesToolStripMenuItem.Name = "AllFilesToolStripMenuItem"
        Me.AllFilesToolStripMenuItem.Text = "All files in source list"
        Me.AllFilesToolStripMenuItem.ToolTipText = "Set this to always  Quick Rename all files in source directory list"
        '
        'SelectedFilesToolStripMenuItem
        '
        Me.SelectedFilesToolStripMenuItem.Name = "SelectedFilesToolStripMenuItem"
        Me.SelectedFilesToolStripMenuItem.Text = "Selected files in source list"
        Me.SelectedFilesToolStripMenuItem.ToolTipText = "Set this to always  Quick Rename selected files in source directory list"
        '
        'ToolStrip8
        '
        Me.ToolStrip8.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip8.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.button_quickreplacefilename, Me.Buttonquickrenamelcase, Me.Buttonquickrenameucase, Me.ToolStripSeparator22, Me.SplitButton_consnumbers1, Me.ToolStripSeparator36, Me.textboxquickrenamepadding, Me.ToolStripSeparator35, Me.SplitButton_consletters1, Me.ToolStripSeparator20, Me.buttonquickrenameCustomstring, Me.textboxquickrename})
        Me.ToolStrip8.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip8.Name = "ToolStrip8"
        Me.ToolStrip8.Size = New System.Drawing.Size(780, 25)
        Me.ToolStrip8.TabIndex = 1
        '
        'button_quickreplacefilename
        '
        Me.button_quickreplacefilename.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.button_quickreplacefilename.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button_quickreplacefilename.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.button_quickreplacefilename.Name = "button_quickreplacefilename"
        Me.button_quickreplacefilename.Size = New System.Drawing.Size(64, 22)
        Me.button_quickreplacefilename.Text = "Filename"
        Me.button_quickreplacefilename.ToolTipText = "Replace filename (not extension)"
        '
        'Buttonquickrenamelcase
        '
        Me.Buttonquickrenamelcase.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Buttonquickrenamelcase.Name = "Buttonquickrenamelcase"
        Me.Buttonquickrenamelcase.Text = "lcase"
        Me.Buttonquickrenamelcase.ToolTipText = "Lowercase file name"
        '
        'Buttonquickrenameucase
        '
        Me.Buttonquickrenameucase.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Buttonquickrenameucase.Name = "Buttonquickrenameucase"
        Me.Buttonquickrenameucase.Text = "UCASE"
        Me.Buttonquickrenameucase.ToolTipText = "Uppercase file name"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        '
        'SplitButton_consnumbers1
        '
        Me.SplitButton_consnumbers1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SplitButton_consnumbers1.Name = "SplitButton_consnumbers1"
        Me.SplitButton_consnumbers1.Size = New System.Drawing.Size(52, 22)
        Me.SplitButton_consnumbers1.Text = "123"
        Me.SplitButton_consnumbers1.ToolTipText = "Use consecutive numbers."
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        '
        'textboxquickrenamepadding
        '
        Me.textboxquickrenamepadding.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxquickrenamepadding.MaxLength = 2
        Me.textboxquickrenamepadding.Name = "textboxquickrenamepadding"
        Me.textboxquickrenamepadding.ReadOnly = True
        Me.textboxquickrenamepadding.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.textboxquickrenamepadding.ShortcutsEnabled = False
        Me.textboxquickrenamepadding.Size = New System.Drawing.Size(32, 25)
        Me.textboxquickrenamepadding.Text = "1"
        Me.textboxquickrenamepadding.ToolTipText = "Number Padding (009,010)  Left click to increase, Right click to decrease."
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        '
        'SplitButton_consletters1
        '
        Me.SplitButton_consletters1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SplitButton_consletters1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UcaseToolStripMenuItem, Me.LcaseToolStripMenuItem})
        Me.SplitButton_consletters1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SplitButton_consletters1.Name = "SplitButton_consletters1"
        Me.SplitButton_consletters1.Size = New System.Drawing.Size(51, 22)
        Me.SplitButton_consletters1.Text = "ABC"
        Me.SplitButton_consletters1.ToolTipText = "Use consecutive letters"
        '
        'UcaseToolStripMenuItem
        '
        Me.UcaseToolStripMenuItem.Checked = True
        Me.UcaseToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UcaseToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.UcaseToolStripMenuItem.Name = "UcaseToolStripMenuItem"
        Me.UcaseToolStripMenuItem.Text = "Ucase A"
        Me.UcaseToolStripMenuItem.ToolTipText = "Uppercase consecutive letters"
        '
        'LcaseToolStripMenuItem
        '
        Me.LcaseToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LcaseToolStripMenuItem.Name = "LcaseToolStripMenuItem"
        Me.LcaseToolStripMenuItem.Text = "Lcase a"
        Me.LcaseToolStripMenuItem.ToolTipText = "Lowercase consecutive letters"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        '
        'buttonquickrenameCustomstring
        '
        Me.buttonquickrenameCustomstring.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.buttonquickrenameCustomstring.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AfterExistingFilenameToolStripMenuItem, Me.BeforeFilenameToolStripMenuItem})
        Me.buttonquickrenameCustomstring.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.buttonquickrenameCustomstring.Name = "buttonquickrenameCustomstring"
        Me.buttonquickrenameCustomstring.Size = New System.Drawing.Size(118, 22)
        Me.buttonquickrenameCustomstring.Text = "Custom Name"
        Me.buttonquickrenameCustomstring.ToolTipText = "Use this to Set the custom name, and also to put the new custom name before or after the existing filename."
        '
        'AfterExistingFilenameToolStripMenuItem
        '
        Me.AfterExistingFilenameToolStripMenuItem.Checked = True
        Me.AfterExistingFilenameToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AfterExistingFilenameToolStripMenuItem.Name = "AfterExistingFilenameToolStripMenuItem"
        Me.AfterExistingFilenameToolStripMenuItem.Text = "After Existing Filename"
        '
        'BeforeFilenameToolStripMenuItem
        '
        Me.BeforeFilenameToolStripMenuItem.Name = "BeforeFilenameToolStripMenuItem"
        Me.BeforeFilenameToolStripMenuItem.Text = "Before Existing Filename"
        '
        'textboxquickrename
        '
        Me.textboxquickrename.Name = "textboxquickrename"
        Me.textboxquickrename.Size = New System.Drawing.Size(100, 25)
        ' Mono sizes a tool strip text box by its text, so an empty box would get no width.
        Me.textboxquickrename.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.textboxquickrename.ToolTipText = "Name to give renamed files"
        '
        'StatusStrip4
        '
        Me.StatusStrip4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button_showquickrenameoptions, Me.NillSpacer})
        Me.StatusStrip4.Location = New System.Drawing.Point(0, 455)
        Me.StatusStrip4.Name = "StatusStrip4"
        Me.StatusStrip4.Size = New System.Drawing.Size(780, 22)
        Me.StatusStrip4.SizingGrip = False
        Me.StatusStrip4.TabIndex = 6
        '
        'Button_showquickrenameoptions
        '
        Me.Button_showquickrenameoptions.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.Button_showquickrenameoptions.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.Button_showquickrenameoptions.Name = "Button_showquickrenameoptions"
        Me.Button_showquickrenameoptions.Text = "X"
        Me.Button_showquickrenameoptions.ToolTipText = "Show or hide the quick rename options"
        '
        'NillSpacer
        '
        Me.NillSpacer.Name = "NillSpacer"
        Me.NillSpacer.Spring = True
        Me.NillSpacer.Text = "Quick Rename"
        Me.NillSpacer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip5
        '
        Me.StatusStrip5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusStrip5.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip5.Name = "StatusStrip5"
        Me.StatusStrip5.Size = New System.Drawing.Size(780, 22)
        Me.StatusStrip5.TabIndex = 0
        Me.StatusStrip5.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Controls.Add(Me.ToolStrip_advancedmenu)
        Me.Panel1.Controls.Add(Me.ToolStrip_Quickrename)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 477)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(780, 300)
        Me.Panel1.TabIndex = 7
        '
        'ToolStrip_Quickrename
        '
        Me.ToolStrip_Quickrename.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip_Quickrename.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.button_toggletabcontrol, Me.ToolStripSeparator21, Me.ButtonUndo, Me.MenuUndo})
        Me.ToolStrip_Quickrename.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip_Quickrename.Name = "ToolStrip_Quickrename"
        Me.ToolStrip_Quickrename.Size = New System.Drawing.Size(780, 25)
        Me.ToolStrip_Quickrename.TabIndex = 0
        '
        'button_toggletabcontrol
        '
        Me.button_toggletabcontrol.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.button_toggletabcontrol.Name = "button_toggletabcontrol"
        Me.button_toggletabcontrol.Text = "Hide Advanced Menu"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        '
        'ButtonUndo
        '
        Me.ButtonUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButtonUndo.Enabled = False
        Me.ButtonUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonUndo.Name = "ButtonUndo"
        Me.ButtonUndo.Text = "Undo"
        Me.ButtonUndo.ToolTipText = "Undo the newest rename, move or copy"
        '
        'MenuUndo
        '
        Me.MenuUndo.Enabled = False
        Me.MenuUndo.Name = "MenuUndo"
        Me.MenuUndo.Text = "Undo List"
        Me.MenuUndo.ToolTipText = "Choose a recorded change to undo"
        '
        'ToolStrip_advancedmenu
        '
        Me.ToolStrip_advancedmenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip_advancedmenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.buttonstartrename, Me.ToolStripSeparator12, Me.ToolStripButton1, Me.ToolStripSeparator18, Me.button_applyfileattribues})
        Me.ToolStrip_advancedmenu.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip_advancedmenu.Name = "ToolStrip_advancedmenu"
        Me.ToolStrip_advancedmenu.Size = New System.Drawing.Size(780, 25)
        Me.ToolStrip_advancedmenu.TabIndex = 1
        '
        'buttonstartrename
        '
        Me.buttonstartrename.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.buttonstartrename.Name = "buttonstartrename"
        Me.buttonstartrename.Text = "Start Rename"
        Me.buttonstartrename.ToolTipText = "Rename, copy or move the source files to the names in the preview"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Test / Refresh Preview"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        '
        'button_applyfileattribues
        '
        Me.button_applyfileattribues.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.button_applyfileattribues.Name = "button_applyfileattribues"
        Me.button_applyfileattribues.Text = "Apply Attributes and Dates to All Source Files"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 50)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(780, 250)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox_String_Rename)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox_replacecharacters)
        Me.TabPage1.Controls.Add(Me.GroupBox_replaceextension)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(772, 224)
        Me.TabPage1.Text = "Name"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox_String_Rename
        '
        Me.GroupBox_String_Rename.Controls.Add(Me.CheckBox_replaceentirefilename)
        Me.GroupBox_String_Rename.Controls.Add(Me.CheckBox_filenamelowercase)
        Me.GroupBox_String_Rename.Controls.Add(Me.CheckBox_filenameuppercase)
        Me.GroupBox_String_Rename.Controls.Add(Me.CheckBox_removeallnumbers)
        Me.GroupBox_String_Rename.Controls.Add(Me.CheckBox_removeallletters)
        Me.GroupBox_String_Rename.Controls.Add(Me.CheckBox_removeallspaces)
        Me.GroupBox_String_Rename.Controls.Add(Me.CheckBox_removeallsymbols)
        Me.GroupBox_String_Rename.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox_String_Rename.Name = "GroupBox_String_Rename"
        Me.GroupBox_String_Rename.Size = New System.Drawing.Size(190, 190)
        Me.GroupBox_String_Rename.TabIndex = 0
        Me.GroupBox_String_Rename.Text = "File Name"
        '
        'CheckBox_replaceentirefilename
        '
        Me.CheckBox_replaceentirefilename.AutoSize = True
        Me.CheckBox_replaceentirefilename.Location = New System.Drawing.Point(8, 20)
        Me.CheckBox_replaceentirefilename.Name = "CheckBox_replaceentirefilename"
        Me.CheckBox_replaceentirefilename.TabIndex = 0
        Me.CheckBox_replaceentirefilename.Text = "Replace entire name"
        '
        'CheckBox_filenamelowercase
        '
        Me.CheckBox_filenamelowercase.AutoSize = True
        Me.CheckBox_filenamelowercase.Location = New System.Drawing.Point(8, 44)
        Me.CheckBox_filenamelowercase.Name = "CheckBox_filenamelowercase"
        Me.CheckBox_filenamelowercase.TabIndex = 1
        Me.CheckBox_filenamelowercase.Text = "lower case"
        '
        'CheckBox_filenameuppercase
        '
        Me.CheckBox_filenameuppercase.AutoSize = True
        Me.CheckBox_filenameuppercase.Location = New System.Drawing.Point(8, 68)
        Me.CheckBox_filenameuppercase.Name = "CheckBox_filenameuppercase"
        Me.CheckBox_filenameuppercase.TabIndex = 2
        Me.CheckBox_filenameuppercase.Text = "UPPER CASE"
        '
        'CheckBox_removeallnumbers
        '
        Me.CheckBox_removeallnumbers.AutoSize = True
        Me.CheckBox_removeallnumbers.Location = New System.Drawing.Point(8, 92)
        Me.CheckBox_removeallnumbers.Name = "CheckBox_removeallnumbers"
        Me.CheckBox_removeallnumbers.TabIndex = 3
        Me.CheckBox_removeallnumbers.Text = "Remove numbers"
        '
        'CheckBox_removeallletters
        '
        Me.CheckBox_removeallletters.AutoSize = True
        Me.CheckBox_removeallletters.Location = New System.Drawing.Point(8, 116)
        Me.CheckBox_removeallletters.Name = "CheckBox_removeallletters"
        Me.CheckBox_removeallletters.TabIndex = 4
        Me.CheckBox_removeallletters.Text = "Remove letters"
        '
        'CheckBox_removeallspaces
        '
        Me.CheckBox_removeallspaces.AutoSize = True
        Me.CheckBox_removeallspaces.Location = New System.Drawing.Point(8, 140)
        Me.CheckBox_removeallspaces.Name = "CheckBox_removeallspaces"
        Me.CheckBox_removeallspaces.TabIndex = 5
        Me.CheckBox_removeallspaces.Text = "Remove spaces"
        '
        'CheckBox_removeallsymbols
        '
        Me.CheckBox_removeallsymbols.AutoSize = True
        Me.CheckBox_removeallsymbols.Location = New System.Drawing.Point(8, 164)
        Me.CheckBox_removeallsymbols.Name = "CheckBox_removeallsymbols"
        Me.CheckBox_removeallsymbols.TabIndex = 6
        Me.CheckBox_removeallsymbols.Text = "Remove symbols"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox_splitfilename)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TextBox_stringsplitchar)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TextBox_splitstringitems)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TextBox_newdelimeter)
        Me.GroupBox1.Location = New System.Drawing.Point(202, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(160, 190)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.Text = "Split Name"
        '
        'CheckBox_splitfilename
        '
        Me.CheckBox_splitfilename.AutoSize = True
        Me.CheckBox_splitfilename.Location = New System.Drawing.Point(8, 20)
        Me.CheckBox_splitfilename.Name = "CheckBox_splitfilename"
        Me.CheckBox_splitfilename.TabIndex = 0
        Me.CheckBox_splitfilename.Text = "Split the name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Split on character:"
        '
        'TextBox_stringsplitchar
        '
        Me.TextBox_stringsplitchar.Location = New System.Drawing.Point(8, 62)
        Me.TextBox_stringsplitchar.Name = "TextBox_stringsplitchar"
        Me.TextBox_stringsplitchar.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_stringsplitchar.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Pieces to keep (e.g. 3,1):"
        '
        'TextBox_splitstringitems
        '
        Me.TextBox_splitstringitems.Location = New System.Drawing.Point(8, 106)
        Me.TextBox_splitstringitems.Name = "TextBox_splitstringitems"
        Me.TextBox_splitstringitems.Size = New System.Drawing.Size(140, 20)
        Me.TextBox_splitstringitems.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 134)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "New delimiter:"
        '
        'TextBox_newdelimeter
        '
        Me.TextBox_newdelimeter.Location = New System.Drawing.Point(8, 150)
        Me.TextBox_newdelimeter.Name = "TextBox_newdelimeter"
        Me.TextBox_newdelimeter.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_newdelimeter.TabIndex = 6
        '
        'GroupBox_replacecharacters
        '
        Me.GroupBox_replacecharacters.Controls.Add(Me.Label_replacestring)
        Me.GroupBox_replacecharacters.Controls.Add(Me.TextBox_replace_string)
        Me.GroupBox_replacecharacters.Controls.Add(Me.Label_replacewith)
        Me.GroupBox_replacecharacters.Controls.Add(Me.TextBox_replace_string_with)
        Me.GroupBox_replacecharacters.Controls.Add(Me.Button_addreplacementchars)
        Me.GroupBox_replacecharacters.Controls.Add(Me.ListBox_Replacechars1)
        Me.GroupBox_replacecharacters.Controls.Add(Me.Button_removereplacementchars)
        Me.GroupBox_replacecharacters.Location = New System.Drawing.Point(368, 6)
        Me.GroupBox_replacecharacters.Name = "GroupBox_replacecharacters"
        Me.GroupBox_replacecharacters.Size = New System.Drawing.Size(280, 190)
        Me.GroupBox_replacecharacters.TabIndex = 2
        Me.GroupBox_replacecharacters.Text = "Find | Replace in Name"
        '
        'Label_replacestring
        '
        Me.Label_replacestring.AutoSize = True
        Me.Label_replacestring.Location = New System.Drawing.Point(8, 20)
        Me.Label_replacestring.Name = "Label_replacestring"
        Me.Label_replacestring.TabIndex = 0
        Me.Label_replacestring.Text = "Find:"
        '
        'TextBox_replace_string
        '
        Me.TextBox_replace_string.Location = New System.Drawing.Point(8, 36)
        Me.TextBox_replace_string.Name = "TextBox_replace_string"
        Me.TextBox_replace_string.Size = New System.Drawing.Size(110, 20)
        Me.TextBox_replace_string.TabIndex = 1
        '
        'Label_replacewith
        '
        Me.Label_replacewith.AutoSize = True
        Me.Label_replacewith.Location = New System.Drawing.Point(8, 62)
        Me.Label_replacewith.Name = "Label_replacewith"
        Me.Label_replacewith.TabIndex = 2
        Me.Label_replacewith.Text = "Replace with:"
        '
        'TextBox_replace_string_with
        '
        Me.TextBox_replace_string_with.Location = New System.Drawing.Point(8, 78)
        Me.TextBox_replace_string_with.Name = "TextBox_replace_string_with"
        Me.TextBox_replace_string_with.Size = New System.Drawing.Size(110, 20)
        Me.TextBox_replace_string_with.TabIndex = 3
        '
        'Button_addreplacementchars
        '
        Me.Button_addreplacementchars.Location = New System.Drawing.Point(8, 106)
        Me.Button_addreplacementchars.Name = "Button_addreplacementchars"
        Me.Button_addreplacementchars.Size = New System.Drawing.Size(110, 23)
        Me.Button_addreplacementchars.TabIndex = 4
        Me.Button_addreplacementchars.Text = "Add >"
        '
        'ListBox_Replacechars1
        '
        Me.ListBox_Replacechars1.FormattingEnabled = True
        Me.ListBox_Replacechars1.HorizontalScrollbar = True
        Me.ListBox_Replacechars1.Location = New System.Drawing.Point(124, 16)
        Me.ListBox_Replacechars1.Name = "ListBox_Replacechars1"
        Me.ListBox_Replacechars1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox_Replacechars1.Size = New System.Drawing.Size(126, 170)
        Me.ListBox_Replacechars1.TabIndex = 5
        '
        'Button_removereplacementchars
        '
        Me.Button_removereplacementchars.Location = New System.Drawing.Point(252, 16)
        Me.Button_removereplacementchars.Name = "Button_removereplacementchars"
        Me.Button_removereplacementchars.Size = New System.Drawing.Size(22, 170)
        Me.Button_removereplacementchars.TabIndex = 6
        Me.Button_removereplacementchars.Text = "X"
        Me.Button_removereplacementchars.Visible = False
        '
        'GroupBox_replaceextension
        '
        Me.GroupBox_replaceextension.Controls.Add(Me.Label_replacestring2)
        Me.GroupBox_replaceextension.Controls.Add(Me.TextBox_replace_string2)
        Me.GroupBox_replaceextension.Controls.Add(Me.Label_replacewith2)
        Me.GroupBox_replaceextension.Controls.Add(Me.TextBox_replace_string_with2)
        Me.GroupBox_replaceextension.Controls.Add(Me.Button_addreplacementextensions)
        Me.GroupBox_replaceextension.Controls.Add(Me.ListBox_replacementextensions)
        Me.GroupBox_replaceextension.Controls.Add(Me.Button_removereplacementextensions)
        Me.GroupBox_replaceextension.Location = New System.Drawing.Point(654, 6)
        Me.GroupBox_replaceextension.Name = "GroupBox_replaceextension"
        Me.GroupBox_replaceextension.Size = New System.Drawing.Size(280, 190)
        Me.GroupBox_replaceextension.TabIndex = 3
        Me.GroupBox_replaceextension.Text = "Find | Replace in Extension"
        '
        'Label_replacestring2
        '
        Me.Label_replacestring2.AutoSize = True
        Me.Label_replacestring2.Location = New System.Drawing.Point(8, 20)
        Me.Label_replacestring2.Name = "Label_replacestring2"
        Me.Label_replacestring2.TabIndex = 0
        Me.Label_replacestring2.Text = "Find:"
        '
        'TextBox_replace_string2
        '
        Me.TextBox_replace_string2.Location = New System.Drawing.Point(8, 36)
        Me.TextBox_replace_string2.Name = "TextBox_replace_string2"
        Me.TextBox_replace_string2.Size = New System.Drawing.Size(110, 20)
        Me.TextBox_replace_string2.TabIndex = 1
        '
        'Label_replacewith2
        '
        Me.Label_replacewith2.AutoSize = True
        Me.Label_replacewith2.Location = New System.Drawing.Point(8, 62)
        Me.Label_replacewith2.Name = "Label_replacewith2"
        Me.Label_replacewith2.TabIndex = 2
        Me.Label_replacewith2.Text = "Replace with:"
        '
        'TextBox_replace_string_with2
        '
        Me.TextBox_replace_string_with2.Location = New System.Drawing.Point(8, 78)
        Me.TextBox_replace_string_with2.Name = "TextBox_replace_string_with2"
        Me.TextBox_replace_string_with2.Size = New System.Drawing.Size(110, 20)
        Me.TextBox_replace_string_with2.TabIndex = 3
        '
        'Button_addreplacementextensions
        '
        Me.Button_addreplacementextensions.Location = New System.Drawing.Point(8, 106)
        Me.Button_addreplacementextensions.Name = "Button_addreplacementextensions"
        Me.Button_addreplacementextensions.Size = New System.Drawing.Size(110, 23)
        Me.Button_addreplacementextensions.TabIndex = 4
        Me.Button_addreplacementextensions.Text = "Add >"
        '
        'ListBox_replacementextensions
        '
        Me.ListBox_replacementextensions.FormattingEnabled = True
        Me.ListBox_replacementextensions.HorizontalScrollbar = True
        Me.ListBox_replacementextensions.Location = New System.Drawing.Point(124, 16)
        Me.ListBox_replacementextensions.Name = "ListBox_replacementextensions"
        Me.ListBox_replacementextensions.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox_replacementextensions.Size = New System.Drawing.Size(126, 170)
        Me.ListBox_replacementextensions.TabIndex = 5
        '
        'Button_removereplacementextensions
        '
        Me.Button_removereplacementextensions.Location = New System.Drawing.Point(252, 16)
        Me.Button_removereplacementextensions.Name = "Button_removereplacementextensions"
        Me.Button_removereplacementextensions.Size = New System.Drawing.Size(22, 170)
        Me.Button_removereplacementextensions.TabIndex = 6
        Me.Button_removereplacementextensions.Text = "X"
        Me.Button_removereplacementextensions.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox_filenamelefttrim)
        Me.TabPage2.Controls.Add(Me.GroupBox_filenamerighttrim)
        Me.TabPage2.Controls.Add(Me.GroupBox_beginningstring)
        Me.TabPage2.Controls.Add(Me.GroupBox_endstring)
        Me.TabPage2.Controls.Add(Me.filenamestringorder)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(772, 224)
        Me.TabPage2.Text = "Trim / Add"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox_filenamelefttrim
        '
        Me.GroupBox_filenamelefttrim.Controls.Add(Me.Checkbox_filetrimleft)
        Me.GroupBox_filenamelefttrim.Controls.Add(Me.Checkbox_filetrimleft2)
        Me.GroupBox_filenamelefttrim.Controls.Add(Me.Label_ltrim)
        Me.GroupBox_filenamelefttrim.Controls.Add(Me.NumericUpDown_trimleft)
        Me.GroupBox_filenamelefttrim.Controls.Add(Me.Label1)
        Me.GroupBox_filenamelefttrim.Controls.Add(Me.NumericUpDown_trimstart)
        Me.GroupBox_filenamelefttrim.Location = New System.Drawing.Point(6, 4)
        Me.GroupBox_filenamelefttrim.Name = "GroupBox_filenamelefttrim"
        Me.GroupBox_filenamelefttrim.Size = New System.Drawing.Size(170, 106)
        Me.GroupBox_filenamelefttrim.TabIndex = 0
        Me.GroupBox_filenamelefttrim.Text = "Left"
        '
        'Checkbox_filetrimleft
        '
        Me.Checkbox_filetrimleft.AutoSize = True
        Me.Checkbox_filetrimleft.Location = New System.Drawing.Point(8, 16)
        Me.Checkbox_filetrimleft.Name = "Checkbox_filetrimleft"
        Me.Checkbox_filetrimleft.TabIndex = 0
        Me.Checkbox_filetrimleft.Text = "Trim left"
        '
        'Checkbox_filetrimleft2
        '
        Me.Checkbox_filetrimleft2.AutoSize = True
        Me.Checkbox_filetrimleft2.Location = New System.Drawing.Point(8, 36)
        Me.Checkbox_filetrimleft2.Name = "Checkbox_filetrimleft2"
        Me.Checkbox_filetrimleft2.TabIndex = 1
        Me.Checkbox_filetrimleft2.Text = "Keep only left"
        '
        'Label_ltrim
        '
        Me.Label_ltrim.AutoSize = True
        Me.Label_ltrim.Location = New System.Drawing.Point(8, 60)
        Me.Label_ltrim.Name = "Label_ltrim"
        Me.Label_ltrim.TabIndex = 2
        Me.Label_ltrim.Text = "Characters:"
        '
        'NumericUpDown_trimleft
        '
        Me.NumericUpDown_trimleft.Location = New System.Drawing.Point(100, 58)
        Me.NumericUpDown_trimleft.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown_trimleft.Name = "NumericUpDown_trimleft"
        Me.NumericUpDown_trimleft.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown_trimleft.TabIndex = 3
        Me.NumericUpDown_trimleft.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Protect first:"
        '
        'NumericUpDown_trimstart
        '
        Me.NumericUpDown_trimstart.Location = New System.Drawing.Point(100, 81)
        Me.NumericUpDown_trimstart.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown_trimstart.Name = "NumericUpDown_trimstart"
        Me.NumericUpDown_trimstart.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown_trimstart.TabIndex = 5
        Me.NumericUpDown_trimstart.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox_filenamerighttrim
        '
        Me.GroupBox_filenamerighttrim.Controls.Add(Me.Checkbox_filetrimright)
        Me.GroupBox_filenamerighttrim.Controls.Add(Me.Checkbox_filetrimright2)
        Me.GroupBox_filenamerighttrim.Controls.Add(Me.Label_rtrim)
        Me.GroupBox_filenamerighttrim.Controls.Add(Me.NumericUpDown_trimright)
        Me.GroupBox_filenamerighttrim.Controls.Add(Me.Label2)
        Me.GroupBox_filenamerighttrim.Controls.Add(Me.NumericUpDown_trimstart2)
        Me.GroupBox_filenamerighttrim.Location = New System.Drawing.Point(6, 114)
        Me.GroupBox_filenamerighttrim.Name = "GroupBox_filenamerighttrim"
        Me.GroupBox_filenamerighttrim.Size = New System.Drawing.Size(170, 106)
        Me.GroupBox_filenamerighttrim.TabIndex = 1
        Me.GroupBox_filenamerighttrim.Text = "Right"
        '
        'Checkbox_filetrimright
        '
        Me.Checkbox_filetrimright.AutoSize = True
        Me.Checkbox_filetrimright.Location = New System.Drawing.Point(8, 16)
        Me.Checkbox_filetrimright.Name = "Checkbox_filetrimright"
        Me.Checkbox_filetrimright.TabIndex = 0
        Me.Checkbox_filetrimright.Text = "Trim right"
        '
        'Checkbox_filetrimright2
        '
        Me.Checkbox_filetrimright2.AutoSize = True
        Me.Checkbox_filetrimright2.Location = New System.Drawing.Point(8, 36)
        Me.Checkbox_filetrimright2.Name = "Checkbox_filetrimright2"
        Me.Checkbox_filetrimright2.TabIndex = 1
        Me.Checkbox_filetrimright2.Text = "Keep only right"
        '
        'Label_rtrim
        '
        Me.Label_rtrim.AutoSize = True
        Me.Label_rtrim.Location = New System.Drawing.Point(8, 60)
        Me.Label_rtrim.Name = "Label_rtrim"
        Me.Label_rtrim.TabIndex = 2
        Me.Label_rtrim.Text = "Characters:"
        '
        'NumericUpDown_trimright
        '
        Me.NumericUpDown_trimright.Location = New System.Drawing.Point(100, 58)
        Me.NumericUpDown_trimright.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown_trimright.Name = "NumericUpDown_trimright"
        Me.NumericUpDown_trimright.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown_trimright.TabIndex = 3
        Me.NumericUpDown_trimright.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Protect last:"
        '
        'NumericUpDown_trimstart2
        '
        Me.NumericUpDown_trimstart2.Location = New System.Drawing.Point(100, 81)
        Me.NumericUpDown_trimstart2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown_trimstart2.Name = "NumericUpDown_trimstart2"
        Me.NumericUpDown_trimstart2.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown_trimstart2.TabIndex = 5
        Me.NumericUpDown_trimstart2.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox_beginningstring
        '
        Me.GroupBox_beginningstring.Controls.Add(Me.CheckBox_custombeginningstring)
        Me.GroupBox_beginningstring.Controls.Add(Me.TextBox_Beginning_String)
        Me.GroupBox_beginningstring.Controls.Add(Me.GroupBox_beginningstring2)
        Me.GroupBox_beginningstring.Location = New System.Drawing.Point(182, 6)
        Me.GroupBox_beginningstring.Name = "GroupBox_beginningstring"
        Me.GroupBox_beginningstring.Size = New System.Drawing.Size(270, 210)
        Me.GroupBox_beginningstring.TabIndex = 2
        Me.GroupBox_beginningstring.Text = "Beginning"
        '
        'CheckBox_custombeginningstring
        '
        Me.CheckBox_custombeginningstring.AutoSize = True
        Me.CheckBox_custombeginningstring.Location = New System.Drawing.Point(8, 20)
        Me.CheckBox_custombeginningstring.Name = "CheckBox_custombeginningstring"
        Me.CheckBox_custombeginningstring.TabIndex = 0
        Me.CheckBox_custombeginningstring.Text = "Custom text at the beginning"
        '
        'TextBox_Beginning_String
        '
        Me.TextBox_Beginning_String.Location = New System.Drawing.Point(8, 42)
        Me.TextBox_Beginning_String.Name = "TextBox_Beginning_String"
        Me.TextBox_Beginning_String.Size = New System.Drawing.Size(250, 20)
        Me.TextBox_Beginning_String.TabIndex = 1
        '
        'GroupBox_beginningstring2
        '
        Me.GroupBox_beginningstring2.Controls.Add(Me.CheckBox_useconsnumsb4file)
        Me.GroupBox_beginningstring2.Controls.Add(Me.CheckBox_useconslettersb4file)
        Me.GroupBox_beginningstring2.Controls.Add(Me.Label_consecutivenums_beginningstring)
        Me.GroupBox_beginningstring2.Controls.Add(Me.NumericUpDown_beginconsecwithnum1)
        Me.GroupBox_beginningstring2.Controls.Add(Me.TextBox_itlpreview1)
        Me.GroupBox_beginningstring2.Controls.Add(Me.CheckBox_conslettercase)
        Me.GroupBox_beginningstring2.Controls.Add(Me.Label_padbegginingnums)
        Me.GroupBox_beginningstring2.Controls.Add(Me.NumericUpDown_padbeginningnums)
        Me.GroupBox_beginningstring2.Controls.Add(Me.CheckBox_addspace1)
        Me.GroupBox_beginningstring2.Location = New System.Drawing.Point(8, 68)
        Me.GroupBox_beginningstring2.Name = "GroupBox_beginningstring2"
        Me.GroupBox_beginningstring2.Size = New System.Drawing.Size(254, 136)
        Me.GroupBox_beginningstring2.TabIndex = 2
        Me.GroupBox_beginningstring2.Text = "Consecutive"
        '
        'CheckBox_useconsnumsb4file
        '
        Me.CheckBox_useconsnumsb4file.AutoSize = True
        Me.CheckBox_useconsnumsb4file.Location = New System.Drawing.Point(8, 18)
        Me.CheckBox_useconsnumsb4file.Name = "CheckBox_useconsnumsb4file"
        Me.CheckBox_useconsnumsb4file.TabIndex = 0
        Me.CheckBox_useconsnumsb4file.Text = "Numbers"
        '
        'CheckBox_useconslettersb4file
        '
        Me.CheckBox_useconslettersb4file.AutoSize = True
        Me.CheckBox_useconslettersb4file.Location = New System.Drawing.Point(90, 18)
        Me.CheckBox_useconslettersb4file.Name = "CheckBox_useconslettersb4file"
        Me.CheckBox_useconslettersb4file.TabIndex = 1
        Me.CheckBox_useconslettersb4file.Text = "Letters"
        '
        'Label_consecutivenums_beginningstring
        '
        Me.Label_consecutivenums_beginningstring.AutoSize = True
        Me.Label_consecutivenums_beginningstring.Location = New System.Drawing.Point(8, 44)
        Me.Label_consecutivenums_beginningstring.Name = "Label_consecutivenums_beginningstring"
        Me.Label_consecutivenums_beginningstring.TabIndex = 2
        Me.Label_consecutivenums_beginningstring.Text = "Start with:"
        '
        'NumericUpDown_beginconsecwithnum1
        '
        Me.NumericUpDown_beginconsecwithnum1.Location = New System.Drawing.Point(80, 42)
        Me.NumericUpDown_beginconsecwithnum1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_beginconsecwithnum1.Name = "NumericUpDown_beginconsecwithnum1"
        Me.NumericUpDown_beginconsecwithnum1.Size = New System.Drawing.Size(70, 20)
        Me.NumericUpDown_beginconsecwithnum1.TabIndex = 3
        Me.NumericUpDown_beginconsecwithnum1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TextBox_itlpreview1
        '
        Me.TextBox_itlpreview1.Location = New System.Drawing.Point(156, 42)
        Me.TextBox_itlpreview1.Name = "TextBox_itlpreview1"
        Me.TextBox_itlpreview1.ReadOnly = True
        Me.TextBox_itlpreview1.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_itlpreview1.TabIndex = 4
        Me.TextBox_itlpreview1.Text = "A"
        '
        'CheckBox_conslettercase
        '
        Me.CheckBox_conslettercase.AutoSize = True
        Me.CheckBox_conslettercase.Location = New System.Drawing.Point(8, 68)
        Me.CheckBox_conslettercase.Name = "CheckBox_conslettercase"
        Me.CheckBox_conslettercase.TabIndex = 5
        Me.CheckBox_conslettercase.Text = "lower case letters"
        '
        'Label_padbegginingnums
        '
        Me.Label_padbegginingnums.AutoSize = True
        Me.Label_padbegginingnums.Location = New System.Drawing.Point(8, 94)
        Me.Label_padbegginingnums.Name = "Label_padbegginingnums"
        Me.Label_padbegginingnums.TabIndex = 6
        Me.Label_padbegginingnums.Text = "Pad numbers to:"
        '
        'NumericUpDown_padbeginningnums
        '
        Me.NumericUpDown_padbeginningnums.Location = New System.Drawing.Point(110, 92)
        Me.NumericUpDown_padbeginningnums.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_padbeginningnums.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_padbeginningnums.Name = "NumericUpDown_padbeginningnums"
        Me.NumericUpDown_padbeginningnums.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown_padbeginningnums.TabIndex = 7
        Me.NumericUpDown_padbeginningnums.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CheckBox_addspace1
        '
        Me.CheckBox_addspace1.AutoSize = True
        Me.CheckBox_addspace1.Location = New System.Drawing.Point(8, 114)
        Me.CheckBox_addspace1.Name = "CheckBox_addspace1"
        Me.CheckBox_addspace1.TabIndex = 8
        Me.CheckBox_addspace1.Text = "Add a space"
        '
        'GroupBox_endstring
        '
        Me.GroupBox_endstring.Controls.Add(Me.CheckBox_customendstring)
        Me.GroupBox_endstring.Controls.Add(Me.TextBox_End_String)
        Me.GroupBox_endstring.Controls.Add(Me.GroupBox_endingstring2)
        Me.GroupBox_endstring.Location = New System.Drawing.Point(458, 6)
        Me.GroupBox_endstring.Name = "GroupBox_endstring"
        Me.GroupBox_endstring.Size = New System.Drawing.Size(270, 210)
        Me.GroupBox_endstring.TabIndex = 3
        Me.GroupBox_endstring.Text = "End"
        '
        'CheckBox_customendstring
        '
        Me.CheckBox_customendstring.AutoSize = True
        Me.CheckBox_customendstring.Location = New System.Drawing.Point(8, 20)
        Me.CheckBox_customendstring.Name = "CheckBox_customendstring"
        Me.CheckBox_customendstring.TabIndex = 0
        Me.CheckBox_customendstring.Text = "Custom text at the end"
        '
        'TextBox_End_String
        '
        Me.TextBox_End_String.Location = New System.Drawing.Point(8, 42)
        Me.TextBox_End_String.Name = "TextBox_End_String"
        Me.TextBox_End_String.Size = New System.Drawing.Size(250, 20)
        Me.TextBox_End_String.TabIndex = 1
        '
        'GroupBox_endingstring2
        '
        Me.GroupBox_endingstring2.Controls.Add(Me.CheckBox_useconsnumsafterfile)
        Me.GroupBox_endingstring2.Controls.Add(Me.CheckBox_useconslettersafterfile)
        Me.GroupBox_endingstring2.Controls.Add(Me.Label_consecutivenumsendingstring)
        Me.GroupBox_endingstring2.Controls.Add(Me.NumericUpDown_beginconsecwithnum2)
        Me.GroupBox_endingstring2.Controls.Add(Me.TextBox_itlpreview2)
        Me.GroupBox_endingstring2.Controls.Add(Me.CheckBox_conslettercase2)
        Me.GroupBox_endingstring2.Controls.Add(Me.Label_padendingnums)
        Me.GroupBox_endingstring2.Controls.Add(Me.NumericUpDown_padendingnums)
        Me.GroupBox_endingstring2.Controls.Add(Me.CheckBox_addspace2)
        Me.GroupBox_endingstring2.Location = New System.Drawing.Point(8, 68)
        Me.GroupBox_endingstring2.Name = "GroupBox_endingstring2"
        Me.GroupBox_endingstring2.Size = New System.Drawing.Size(254, 136)
        Me.GroupBox_endingstring2.TabIndex = 2
        Me.GroupBox_endingstring2.Text = "Consecutive"
        '
        'CheckBox_useconsnumsafterfile
        '
        Me.CheckBox_useconsnumsafterfile.AutoSize = True
        Me.CheckBox_useconsnumsafterfile.Location = New System.Drawing.Point(8, 18)
        Me.CheckBox_useconsnumsafterfile.Name = "CheckBox_useconsnumsafterfile"
        Me.CheckBox_useconsnumsafterfile.TabIndex = 0
        Me.CheckBox_useconsnumsafterfile.Text = "Numbers"
        '
        'CheckBox_useconslettersafterfile
        '
        Me.CheckBox_useconslettersafterfile.AutoSize = True
        Me.CheckBox_useconslettersafterfile.Location = New System.Drawing.Point(90, 18)
        Me.CheckBox_useconslettersafterfile.Name = "CheckBox_useconslettersafterfile"
        Me.CheckBox_useconslettersafterfile.TabIndex = 1
        Me.CheckBox_useconslettersafterfile.Text = "Letters"
        '
        'Label_consecutivenumsendingstring
        '
        Me.Label_consecutivenumsendingstring.AutoSize = True
        Me.Label_consecutivenumsendingstring.Location = New System.Drawing.Point(8, 44)
        Me.Label_consecutivenumsendingstring.Name = "Label_consecutivenumsendingstring"
        Me.Label_consecutivenumsendingstring.TabIndex = 2
        Me.Label_consecutivenumsendingstring.Text = "Start with:"
        '
        'NumericUpDown_beginconsecwithnum2
        '
        Me.NumericUpDown_beginconsecwithnum2.Location = New System.Drawing.Point(80, 42)
        Me.NumericUpDown_beginconsecwithnum2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_beginconsecwithnum2.Name = "NumericUpDown_beginconsecwithnum2"
        Me.NumericUpDown_beginconsecwithnum2.Size = New System.Drawing.Size(70, 20)
        Me.NumericUpDown_beginconsecwithnum2.TabIndex = 3
        Me.NumericUpDown_beginconsecwithnum2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TextBox_itlpreview2
        '
        Me.TextBox_itlpreview2.Location = New System.Drawing.Point(156, 42)
        Me.TextBox_itlpreview2.Name = "TextBox_itlpreview2"
        Me.TextBox_itlpreview2.ReadOnly = True
        Me.TextBox_itlpreview2.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_itlpreview2.TabIndex = 4
        Me.TextBox_itlpreview2.Text = "A"
        '
        'CheckBox_conslettercase2
        '
        Me.CheckBox_conslettercase2.AutoSize = True
        Me.CheckBox_conslettercase2.Location = New System.Drawing.Point(8, 68)
        Me.CheckBox_conslettercase2.Name = "CheckBox_conslettercase2"
        Me.CheckBox_conslettercase2.TabIndex = 5
        Me.CheckBox_conslettercase2.Text = "lower case letters"
        '
        'Label_padendingnums
        '
        Me.Label_padendingnums.AutoSize = True
        Me.Label_padendingnums.Location = New System.Drawing.Point(8, 94)
        Me.Label_padendingnums.Name = "Label_padendingnums"
        Me.Label_padendingnums.TabIndex = 6
        Me.Label_padendingnums.Text = "Pad numbers to:"
        '
        'NumericUpDown_padendingnums
        '
        Me.NumericUpDown_padendingnums.Location = New System.Drawing.Point(110, 92)
        Me.NumericUpDown_padendingnums.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_padendingnums.Name = "NumericUpDown_padendingnums"
        Me.NumericUpDown_padendingnums.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown_padendingnums.TabIndex = 7
        Me.NumericUpDown_padendingnums.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CheckBox_addspace2
        '
        Me.CheckBox_addspace2.AutoSize = True
        Me.CheckBox_addspace2.Location = New System.Drawing.Point(8, 114)
        Me.CheckBox_addspace2.Name = "CheckBox_addspace2"
        Me.CheckBox_addspace2.TabIndex = 8
        Me.CheckBox_addspace2.Text = "Add a space"
        '
        'filenamestringorder
        '
        Me.filenamestringorder.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Filename, Me.Number, Me.Customcharacters})
        Me.filenamestringorder.Location = New System.Drawing.Point(734, 6)
        Me.filenamestringorder.Name = "filenamestringorder"
        Me.filenamestringorder.Size = New System.Drawing.Size(30, 30)
        Me.filenamestringorder.TabIndex = 4
        Me.filenamestringorder.UseCompatibleStateImageBehavior = False
        Me.filenamestringorder.View = System.Windows.Forms.View.Details
        Me.filenamestringorder.Visible = False
        '
        'Filename
        '
        Me.Filename.Name = "Filename"
        Me.Filename.Text = "Filename"
        Me.Filename.Width = 60
        '
        'Number
        '
        Me.Number.Name = "Number"
        Me.Number.Text = "Number"
        Me.Number.Width = 60
        '
        'Customcharacters
        '
        Me.Customcharacters.Name = "Customcharacters"
        Me.Customcharacters.Text = "Custom characters"
        Me.Customcharacters.Width = 60
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox_applyattributes)
        Me.TabPage3.Controls.Add(Me.GroupBox_filedates)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(772, 224)
        Me.TabPage3.Text = "Attributes / Dates"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox_applyattributes
        '
        Me.GroupBox_applyattributes.Controls.Add(Me.CheckBox_applyfileattributes)
        Me.GroupBox_applyattributes.Controls.Add(Me.GroupBox_fileattributes)
        Me.GroupBox_applyattributes.Controls.Add(Me.CheckBox_fileattributereadonlydeleteme)
        Me.GroupBox_applyattributes.Controls.Add(Me.CheckBox_fileattributehidedeleteme)
        Me.GroupBox_applyattributes.Controls.Add(Me.Button_applyattributestosrcfiles)
        Me.GroupBox_applyattributes.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox_applyattributes.Name = "GroupBox_applyattributes"
        Me.GroupBox_applyattributes.Size = New System.Drawing.Size(250, 180)
        Me.GroupBox_applyattributes.TabIndex = 0
        Me.GroupBox_applyattributes.Text = "Attributes"
        '
        'CheckBox_applyfileattributes
        '
        Me.CheckBox_applyfileattributes.AutoSize = True
        Me.CheckBox_applyfileattributes.Location = New System.Drawing.Point(8, 20)
        Me.CheckBox_applyfileattributes.Name = "CheckBox_applyfileattributes"
        Me.CheckBox_applyfileattributes.TabIndex = 0
        Me.CheckBox_applyfileattributes.Text = "Set attributes"
        '
        'GroupBox_fileattributes
        '
        Me.GroupBox_fileattributes.Controls.Add(Me.CheckBox_fileattributereadonly)
        Me.GroupBox_fileattributes.Controls.Add(Me.CheckBox_fileattributehide)
        Me.GroupBox_fileattributes.Controls.Add(Me.CheckBox_fileattributesystem)
        Me.GroupBox_fileattributes.Enabled = False
        Me.GroupBox_fileattributes.Location = New System.Drawing.Point(8, 44)
        Me.GroupBox_fileattributes.Name = "GroupBox_fileattributes"
        Me.GroupBox_fileattributes.Size = New System.Drawing.Size(230, 96)
        Me.GroupBox_fileattributes.TabIndex = 1
        Me.GroupBox_fileattributes.Text = ""
        '
        'CheckBox_fileattributereadonly
        '
        Me.CheckBox_fileattributereadonly.AutoSize = True
        Me.CheckBox_fileattributereadonly.Location = New System.Drawing.Point(8, 14)
        Me.CheckBox_fileattributereadonly.Name = "CheckBox_fileattributereadonly"
        Me.CheckBox_fileattributereadonly.TabIndex = 0
        Me.CheckBox_fileattributereadonly.Text = "Read-only"
        '
        'CheckBox_fileattributehide
        '
        Me.CheckBox_fileattributehide.AutoSize = True
        Me.CheckBox_fileattributehide.Location = New System.Drawing.Point(8, 40)
        Me.CheckBox_fileattributehide.Name = "CheckBox_fileattributehide"
        Me.CheckBox_fileattributehide.TabIndex = 1
        Me.CheckBox_fileattributehide.Text = "Hidden"
        '
        'CheckBox_fileattributesystem
        '
        Me.CheckBox_fileattributesystem.AutoSize = True
        Me.CheckBox_fileattributesystem.Location = New System.Drawing.Point(8, 66)
        Me.CheckBox_fileattributesystem.Name = "CheckBox_fileattributesystem"
        Me.CheckBox_fileattributesystem.TabIndex = 2
        Me.CheckBox_fileattributesystem.Text = "System"
        '
        'CheckBox_fileattributereadonlydeleteme
        '
        Me.CheckBox_fileattributereadonlydeleteme.AutoSize = True
        Me.CheckBox_fileattributereadonlydeleteme.Location = New System.Drawing.Point(120, 20)
        Me.CheckBox_fileattributereadonlydeleteme.Name = "CheckBox_fileattributereadonlydeleteme"
        Me.CheckBox_fileattributereadonlydeleteme.TabIndex = 2
        Me.CheckBox_fileattributereadonlydeleteme.Text = "Read-only"
        Me.CheckBox_fileattributereadonlydeleteme.Visible = False
        '
        'CheckBox_fileattributehidedeleteme
        '
        Me.CheckBox_fileattributehidedeleteme.AutoSize = True
        Me.CheckBox_fileattributehidedeleteme.Location = New System.Drawing.Point(180, 20)
        Me.CheckBox_fileattributehidedeleteme.Name = "CheckBox_fileattributehidedeleteme"
        Me.CheckBox_fileattributehidedeleteme.TabIndex = 3
        Me.CheckBox_fileattributehidedeleteme.Text = "Hidden"
        Me.CheckBox_fileattributehidedeleteme.Visible = False
        '
        'Button_applyattributestosrcfiles
        '
        Me.Button_applyattributestosrcfiles.Enabled = False
        Me.Button_applyattributestosrcfiles.Location = New System.Drawing.Point(8, 146)
        Me.Button_applyattributestosrcfiles.Name = "Button_applyattributestosrcfiles"
        Me.Button_applyattributestosrcfiles.Size = New System.Drawing.Size(230, 23)
        Me.Button_applyattributestosrcfiles.TabIndex = 4
        Me.Button_applyattributestosrcfiles.Text = "Apply to Source Files Now"
        '
        'GroupBox_filedates
        '
        Me.GroupBox_filedates.Controls.Add(Me.CheckBox_filecreateddate)
        Me.GroupBox_filedates.Controls.Add(Me.DateTimePicker_filecreated)
        Me.GroupBox_filedates.Controls.Add(Me.CheckBox_filemodifieddate)
        Me.GroupBox_filedates.Controls.Add(Me.DateTimePicker_filemodified)
        Me.GroupBox_filedates.Location = New System.Drawing.Point(262, 6)
        Me.GroupBox_filedates.Name = "GroupBox_filedates"
        Me.GroupBox_filedates.Size = New System.Drawing.Size(300, 120)
        Me.GroupBox_filedates.TabIndex = 1
        Me.GroupBox_filedates.Text = "Dates"
        '
        'CheckBox_filecreateddate
        '
        Me.CheckBox_filecreateddate.AutoSize = True
        Me.CheckBox_filecreateddate.Location = New System.Drawing.Point(8, 20)
        Me.CheckBox_filecreateddate.Name = "CheckBox_filecreateddate"
        Me.CheckBox_filecreateddate.TabIndex = 0
        Me.CheckBox_filecreateddate.Text = "Set created date"
        '
        'DateTimePicker_filecreated
        '
        Me.DateTimePicker_filecreated.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DateTimePicker_filecreated.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker_filecreated.Location = New System.Drawing.Point(8, 42)
        Me.DateTimePicker_filecreated.Name = "DateTimePicker_filecreated"
        Me.DateTimePicker_filecreated.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker_filecreated.TabIndex = 1
        '
        'CheckBox_filemodifieddate
        '
        Me.CheckBox_filemodifieddate.AutoSize = True
        Me.CheckBox_filemodifieddate.Location = New System.Drawing.Point(8, 68)
        Me.CheckBox_filemodifieddate.Name = "CheckBox_filemodifieddate"
        Me.CheckBox_filemodifieddate.TabIndex = 2
        Me.CheckBox_filemodifieddate.Text = "Set modified date"
        '
        'DateTimePicker_filemodified
        '
        Me.DateTimePicker_filemodified.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DateTimePicker_filemodified.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker_filemodified.Location = New System.Drawing.Point(8, 90)
        Me.DateTimePicker_filemodified.Name = "DateTimePicker_filemodified"
        Me.DateTimePicker_filemodified.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker_filemodified.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(262, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Attributes and dates are set during Start, or now with the apply buttons."
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ListBox_log)
        Me.TabPage4.Controls.Add(Me.ToolStrip4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(772, 224)
        Me.TabPage4.Text = "Program Log"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ToolStrip4
        '
        Me.ToolStrip4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button_browselogfile, Me.Textbox_logfilename, Me.buttonclearlogfilename, Me.ToolStripSeparator11, Me.buttonsavelogtofile, Me.buttonclearlog, Me.ToolStripSeparator17, Me.labelstatuslistboxlog})
        Me.ToolStrip4.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(766, 25)
        Me.ToolStrip4.TabIndex = 0
        '
        'Button_browselogfile
        '
        Me.Button_browselogfile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Button_browselogfile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button_browselogfile.Name = "Button_browselogfile"
        Me.Button_browselogfile.Text = "Log File..."
        Me.Button_browselogfile.ToolTipText = "Choose a file that every logged line is also written to"
        '
        'Textbox_logfilename
        '
        Me.Textbox_logfilename.Name = "Textbox_logfilename"
        Me.Textbox_logfilename.Size = New System.Drawing.Size(250, 25)
        Me.Textbox_logfilename.TextBox.MinimumSize = New System.Drawing.Size(250, 0)
        Me.Textbox_logfilename.ToolTipText = "Log file"
        '
        'buttonclearlogfilename
        '
        Me.buttonclearlogfilename.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.buttonclearlogfilename.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.buttonclearlogfilename.Name = "buttonclearlogfilename"
        Me.buttonclearlogfilename.Text = "Clear Log File Name"
        '
        'buttonsavelogtofile
        '
        Me.buttonsavelogtofile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.buttonsavelogtofile.Name = "buttonsavelogtofile"
        Me.buttonsavelogtofile.Text = "Save Log to File..."
        '
        'buttonclearlog
        '
        Me.buttonclearlog.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.buttonclearlog.Name = "buttonclearlog"
        Me.buttonclearlog.Text = "Clear Log"
        '
        'labelstatuslistboxlog
        '
        Me.labelstatuslistboxlog.Name = "labelstatuslistboxlog"
        Me.labelstatuslistboxlog.Text = "0 Files Processed"
        '
        'ListBox_log
        '
        Me.ListBox_log.ContextMenuStrip = Me.ContextMenuStrip_listbox_log
        Me.ListBox_log.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox_log.FormattingEnabled = True
        Me.ListBox_log.HorizontalScrollbar = True
        Me.ListBox_log.Location = New System.Drawing.Point(3, 28)
        Me.ListBox_log.Name = "ListBox_log"
        Me.ListBox_log.Size = New System.Drawing.Size(766, 193)
        Me.ListBox_log.TabIndex = 1
        '
        'ContextMenuStrip_listbox_log
        '
        Me.ContextMenuStrip_listbox_log.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendToSeparateLogFileToolStripMenuItem, Me.ToolStripSeparator34, Me.ClearLogFileToolStripMenuItem})
        Me.ContextMenuStrip_listbox_log.Name = "ContextMenuStrip_listbox_log"
        '
        'ContextMenuStripUNDO
        '
        Me.ContextMenuStripUNDO.Name = "ContextMenuStripUNDO"
        '
        'SendToSeparateLogFileToolStripMenuItem
        '
        Me.SendToSeparateLogFileToolStripMenuItem.Name = "SendToSeparateLogFileToolStripMenuItem"
        Me.SendToSeparateLogFileToolStripMenuItem.Text = "Save Log to File..."
        '
        'ClearLogFileToolStripMenuItem
        '
        Me.ClearLogFileToolStripMenuItem.Name = "ClearLogFileToolStripMenuItem"
        Me.ClearLogFileToolStripMenuItem.Text = "Clear Log"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox2)
        Me.TabPage5.Controls.Add(Me.Label4)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(772, 224)
        Me.TabPage5.Text = "Text in Files"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox_internalfilechanges)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TextBox_findinfile)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.TextBox_replaceinfile)
        Me.GroupBox2.Controls.Add(Me.CheckBox_replaceinline)
        Me.GroupBox2.Controls.Add(Me.CheckBox_replaceentireline)
        Me.GroupBox2.Controls.Add(Me.Button_runinternalfilechangesnow)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(420, 180)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.Text = "Change the text inside the files"
        '
        'CheckBox_internalfilechanges
        '
        Me.CheckBox_internalfilechanges.AutoSize = True
        Me.CheckBox_internalfilechanges.Location = New System.Drawing.Point(8, 20)
        Me.CheckBox_internalfilechanges.Name = "CheckBox_internalfilechanges"
        Me.CheckBox_internalfilechanges.TabIndex = 0
        Me.CheckBox_internalfilechanges.Text = "Change the text inside each file during Start"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Find:"
        '
        'TextBox_findinfile
        '
        Me.TextBox_findinfile.Location = New System.Drawing.Point(100, 46)
        Me.TextBox_findinfile.Name = "TextBox_findinfile"
        Me.TextBox_findinfile.Size = New System.Drawing.Size(300, 20)
        Me.TextBox_findinfile.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Replace with:"
        '
        'TextBox_replaceinfile
        '
        Me.TextBox_replaceinfile.Location = New System.Drawing.Point(100, 74)
        Me.TextBox_replaceinfile.Name = "TextBox_replaceinfile"
        Me.TextBox_replaceinfile.Size = New System.Drawing.Size(300, 20)
        Me.TextBox_replaceinfile.TabIndex = 4
        '
        'CheckBox_replaceinline
        '
        Me.CheckBox_replaceinline.AutoSize = True
        Me.CheckBox_replaceinline.Checked = True
        Me.CheckBox_replaceinline.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_replaceinline.Location = New System.Drawing.Point(8, 104)
        Me.CheckBox_replaceinline.Name = "CheckBox_replaceinline"
        Me.CheckBox_replaceinline.TabIndex = 5
        Me.CheckBox_replaceinline.Text = "Replace the found text"
        '
        'CheckBox_replaceentireline
        '
        Me.CheckBox_replaceentireline.AutoSize = True
        Me.CheckBox_replaceentireline.Location = New System.Drawing.Point(180, 104)
        Me.CheckBox_replaceentireline.Name = "CheckBox_replaceentireline"
        Me.CheckBox_replaceentireline.TabIndex = 6
        Me.CheckBox_replaceentireline.Text = "Replace whole lines that contain it"
        '
        'Button_runinternalfilechangesnow
        '
        Me.Button_runinternalfilechangesnow.Location = New System.Drawing.Point(8, 134)
        Me.Button_runinternalfilechangesnow.Name = "Button_runinternalfilechangesnow"
        Me.Button_runinternalfilechangesnow.Size = New System.Drawing.Size(200, 23)
        Me.Button_runinternalfilechangesnow.TabIndex = 7
        Me.Button_runinternalfilechangesnow.Text = "Run Now on Source Files"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Text files only: the replacement is written back into each file."
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Panel1.Controls.Add(Me.ListView1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.StatusStrip2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ToolStrip3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.MenuStrip3)
        Me.SplitContainer2.Panel2.Controls.Add(Me.ListView2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.StatusStrip3)
        Me.SplitContainer2.Panel2.Controls.Add(Me.ToolStrip6)
        Me.SplitContainer2.Panel2.Controls.Add(Me.MenuStrip4)
        Me.SplitContainer2.Size = New System.Drawing.Size(780, 400)
        Me.SplitContainer2.SplitterDistance = 390
        Me.SplitContainer2.TabIndex = 8
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel_bottomtreeview)
        Me.SplitContainer1.Panel1.Controls.Add(Me.treeviewstatusStrip)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ToolStrip5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.MenuStrip2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.StatusStrip4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel_QUICKRENAME)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1000, 659)
        Me.SplitContainer1.TabIndex = 1
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.BottomToolStripPanel.Controls.Add(Me.StatusStrip5)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.SplitContainer1)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(1000, 684)
        Me.ToolStripContainer1.TabIndex = 3
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel, Me.ToolStripProgressBar1, Me.LabelCancel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 708)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 22)
        Me.StatusStrip1.TabIndex = 4
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Spring = True
        Me.StatusLabel.Text = "Ready"
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(150, 16)
        Me.ToolStripProgressBar1.Visible = False
        '
        'LabelCancel1
        '
        Me.LabelCancel1.IsLink = True
        Me.LabelCancel1.Name = "LabelCancel1"
        Me.LabelCancel1.Text = "Cancel"
        Me.LabelCancel1.Visible = False
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 730)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Personal Renamer"
        CType(Me.NumericUpDown_trimleft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_trimstart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_trimright, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_trimstart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_beginconsecwithnum1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_padbeginningnums, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_beginconsecwithnum2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_padendingnums, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.PerformLayout()
        Me.ToolStripContainer1.BottomToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.BottomToolStripPanel.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.ContextMenuStripUNDO.ResumeLayout(False)
        Me.ContextMenuStrip_listbox_log.ResumeLayout(False)
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox_filedates.ResumeLayout(False)
        Me.GroupBox_filedates.PerformLayout()
        Me.GroupBox_fileattributes.ResumeLayout(False)
        Me.GroupBox_fileattributes.PerformLayout()
        Me.GroupBox_applyattributes.ResumeLayout(False)
        Me.GroupBox_applyattributes.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox_endingstring2.ResumeLayout(False)
        Me.GroupBox_endingstring2.PerformLayout()
        Me.GroupBox_endstring.ResumeLayout(False)
        Me.GroupBox_endstring.PerformLayout()
        Me.GroupBox_beginningstring2.ResumeLayout(False)
        Me.GroupBox_beginningstring2.PerformLayout()
        Me.GroupBox_beginningstring.ResumeLayout(False)
        Me.GroupBox_beginningstring.PerformLayout()
        Me.GroupBox_filenamerighttrim.ResumeLayout(False)
        Me.GroupBox_filenamerighttrim.PerformLayout()
        Me.GroupBox_filenamelefttrim.ResumeLayout(False)
        Me.GroupBox_filenamelefttrim.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox_replaceextension.ResumeLayout(False)
        Me.GroupBox_replaceextension.PerformLayout()
        Me.GroupBox_replacecharacters.ResumeLayout(False)
        Me.GroupBox_replacecharacters.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox_String_Rename.ResumeLayout(False)
        Me.GroupBox_String_Rename.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ToolStrip_advancedmenu.ResumeLayout(False)
        Me.ToolStrip_advancedmenu.PerformLayout()
        Me.ToolStrip_Quickrename.ResumeLayout(False)
        Me.ToolStrip_Quickrename.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.StatusStrip5.ResumeLayout(False)
        Me.StatusStrip5.PerformLayout()
        Me.StatusStrip4.ResumeLayout(False)
        Me.StatusStrip4.PerformLayout()
        Me.ToolStrip8.ResumeLayout(False)
        Me.ToolStrip8.PerformLayout()
        Me.ToolStrip7.ResumeLayout(False)
        Me.ToolStrip7.PerformLayout()
        Me.Panel_QUICKRENAME.ResumeLayout(False)
        Me.Panel_QUICKRENAME.PerformLayout()
        Me.ContextMenuStrip_listbox2.ResumeLayout(False)
        Me.StatusStrip3.ResumeLayout(False)
        Me.StatusStrip3.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.MenuStrip4.ResumeLayout(False)
        Me.MenuStrip4.PerformLayout()
        Me.ContextMenuStrip_listbox1.ResumeLayout(False)
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.MenuStrip3.ResumeLayout(False)
        Me.MenuStrip3.PerformLayout()
        Me.AutoContextMenuStrip.ResumeLayout(False)
        Me.ContextMenuStrip_treeview1.ResumeLayout(False)
        Me.treeviewstatusStrip.ResumeLayout(False)
        Me.treeviewstatusStrip.PerformLayout()
        Me.Panel_bottomtreeview.ResumeLayout(False)
        Me.Panel_bottomtreeview.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents imagelisttreeview As System.Windows.Forms.ImageList
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveCurrentSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowDirectoryTreeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExpertModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RunToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartRenameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestRenameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox_String_Rename As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox_replaceextension As System.Windows.Forms.GroupBox
    Friend WithEvents Button_removereplacementextensions As System.Windows.Forms.Button
    Friend WithEvents Button_addreplacementextensions As System.Windows.Forms.Button
    Friend WithEvents ListBox_replacementextensions As System.Windows.Forms.ListBox
    Friend WithEvents Label_replacewith2 As System.Windows.Forms.Label
    Friend WithEvents Label_replacestring2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_replace_string2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_replace_string_with2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_filenameuppercase As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_removeallspaces As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_removeallletters As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_filenamelowercase As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_removeallnumbers As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox_replacecharacters As System.Windows.Forms.GroupBox
    Friend WithEvents Button_addreplacementchars As System.Windows.Forms.Button
    Friend WithEvents Button_removereplacementchars As System.Windows.Forms.Button
    Friend WithEvents ListBox_Replacechars1 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox_replace_string As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_replace_string_with As System.Windows.Forms.TextBox
    Friend WithEvents Label_replacewith As System.Windows.Forms.Label
    Friend WithEvents Label_replacestring As System.Windows.Forms.Label
    Friend WithEvents CheckBox_replaceentirefilename As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox_endstring As System.Windows.Forms.GroupBox
End Class
