Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents buttonclearlog As System.Windows.Forms.ToolStripButton
    Friend WithEvents buttonsavelogtofile As System.Windows.Forms.ToolStripButton
    Friend WithEvents buttonclearlogfilename As System.Windows.Forms.ToolStripButton
    Friend WithEvents KeepSelectedFilesRemoveAllOthersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KeepSelectedFilesremoveAllOthersToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents labelstatuslistboxlog As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ShowTipsOnStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents QuickRenameAllItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip_advancedmenu As System.Windows.Forms.ToolStrip
    Friend WithEvents buttonstartrename As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents buttoncollapsetreeview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuToolStripButtonselectsourcedir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuToolStripButtonselectdestinationdir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button_opendirectorymonitor As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonselectsourcedir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonselectdestinationdir As System.Windows.Forms.ToolStripButton
    Friend WithEvents treeviewstatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents treeviewstatuslabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents AutoContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SetFolderAsSourceDirectoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetFolderAsDestinaitionDirectoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CollapseAllFoldersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseDirectoryTreeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox_filenamelefttrim As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown_trimright As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_trimleft As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_rtrim As System.Windows.Forms.Label
    Friend WithEvents Checkbox_filetrimright As System.Windows.Forms.CheckBox
    Friend WithEvents Checkbox_filetrimleft As System.Windows.Forms.CheckBox
    Friend WithEvents Checkbox_filetrimright2 As System.Windows.Forms.CheckBox
    Friend WithEvents Checkbox_filetrimleft2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_ltrim As System.Windows.Forms.Label
    Friend WithEvents GroupBox_filenamerighttrim As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_removeallsymbols As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox_filedates As System.Windows.Forms.GroupBox
End Class
