Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox_endingstring2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_addspace2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_conslettercase2 As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown_beginconsecwithnum2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_itlpreview2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_useconslettersafterfile As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_useconsnumsafterfile As System.Windows.Forms.CheckBox
    Friend WithEvents Label_consecutivenumsendingstring As System.Windows.Forms.Label
    Friend WithEvents Label_padendingnums As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_padendingnums As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox_customendstring As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox_End_String As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox_beginningstring As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox_beginningstring2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_addspace1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_conslettercase As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown_beginconsecwithnum1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_itlpreview1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_useconslettersb4file As System.Windows.Forms.CheckBox
    Friend WithEvents Label_consecutivenums_beginningstring As System.Windows.Forms.Label
    Friend WithEvents CheckBox_useconsnumsb4file As System.Windows.Forms.CheckBox
    Friend WithEvents Label_padbegginingnums As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_padbeginningnums As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox_custombeginningstring As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox_Beginning_String As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents buttonclosetreeview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ContextMenuStrip_treeview1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SetCurrentSelectionAsSourceFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetCurrentSelectionAsDestinationFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExploreCurrentSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip_listbox2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ChangeDestinationDirectoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExploreDestinationDirectoryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefreshDestinationFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RemoveSelectedFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

End Class
