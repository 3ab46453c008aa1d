Partial Class frmScanner
    Inherits System.Windows.Forms.Form

    Friend WithEvents EnableCheckingPathsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JolietToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UDFJolietToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogPathViolationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayMessageForPathViolationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewLogFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents lblTopSeparator As System.Windows.Forms.Label
    Friend WithEvents lblBottomSeparator As System.Windows.Forms.Label
    Friend WithEvents picDrive As System.Windows.Forms.PictureBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents rbtFolder As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDrive As System.Windows.Forms.RadioButton
    Friend WithEvents cboDrive As System.Windows.Forms.ComboBox
    Friend WithEvents pnlChkPaths As System.Windows.Forms.Panel
    Friend WithEvents lblChkPaths As System.Windows.Forms.Label
    Friend WithEvents btnViewLog As System.Windows.Forms.Button
    Friend WithEvents rbtUdfJoliet As System.Windows.Forms.RadioButton
    Friend WithEvents rbtJoliet As System.Windows.Forms.RadioButton
    Friend WithEvents chkLog As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnable As System.Windows.Forms.CheckBox
    Friend WithEvents pnlDrvStats As System.Windows.Forms.Panel
    Friend WithEvents lblDriveStats As System.Windows.Forms.Label
    Friend WithEvents chkEnableStats As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisplayPath As System.Windows.Forms.CheckBox
    Friend WithEvents ScanningToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DriveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrowseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayPathToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayDriveFolderStatisticsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboMenuDrive As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlHeading As System.Windows.Forms.Panel
    Friend WithEvents VisitUsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DonateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblSelect As System.Windows.Forms.Label
End Class
