Option Explicit On

Partial Public Class frmScanner
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScanner))
        Me.btnScan = New System.Windows.Forms.Button()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.lblPath = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.prgFolders = New System.Windows.Forms.ProgressBar()
        Me.lblRootFolder = New System.Windows.Forms.Label()
        Me.txtDriveInfo = New System.Windows.Forms.TextBox()
        Me.lblVolumeInfo = New System.Windows.Forms.Label()
        Me.lblTotalFiles = New System.Windows.Forms.Label()
        Me.lblSystemFiles = New System.Windows.Forms.Label()
        Me.lblHiddenFiles = New System.Windows.Forms.Label()
        Me.lblCompressedFiles = New System.Windows.Forms.Label()
        Me.lblNormalFiles = New System.Windows.Forms.Label()
        Me.lblTotalFolders = New System.Windows.Forms.Label()
        Me.lblCompressedFolders = New System.Windows.Forms.Label()
        Me.lblNormalFolders = New System.Windows.Forms.Label()
        Me.lblSystemFolders = New System.Windows.Forms.Label()
        Me.lblHiddenFolders = New System.Windows.Forms.Label()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScanningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DriveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboMenuDrive = New System.Windows.Forms.ToolStripComboBox()
        Me.FolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrowseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayPathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayDriveFolderStatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PriorityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IdleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BelowNormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboveNormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RealTimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckPathsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableCheckingPathsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JolietToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UDFJolietToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogPathViolationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayMessageForPathViolationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.lblTopSeparator = New System.Windows.Forms.Label()
        Me.lblBottomSeparator = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.picDrive = New System.Windows.Forms.PictureBox()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkDisplayPath = New System.Windows.Forms.CheckBox()
        Me.lblSelect = New System.Windows.Forms.Label()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.rbtFolder = New System.Windows.Forms.RadioButton()
        Me.rbtDrive = New System.Windows.Forms.RadioButton()
        Me.cboDrive = New System.Windows.Forms.ComboBox()
        Me.pnlChkPaths = New System.Windows.Forms.Panel()
        Me.btnViewLog = New System.Windows.Forms.Button()
        Me.rbtUdfJoliet = New System.Windows.Forms.RadioButton()
        Me.rbtJoliet = New System.Windows.Forms.RadioButton()
        Me.chkLog = New System.Windows.Forms.CheckBox()
        Me.chkDisplay = New System.Windows.Forms.CheckBox()
        Me.chkEnable = New System.Windows.Forms.CheckBox()
        Me.lblChkPaths = New System.Windows.Forms.Label()
        Me.pnlDrvStats = New System.Windows.Forms.Panel()
        Me.chkEnableStats = New System.Windows.Forms.CheckBox()
        Me.lblDriveStats = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlHeading = New System.Windows.Forms.Panel()
        Me.VisitUsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DonateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip.SuspendLayout()
        CType(Me.picDrive, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlChkPaths.SuspendLayout()
        Me.pnlDrvStats.SuspendLayout()
        Me.pnlHeading.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnScan
        '
        Me.btnScan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnScan.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnScan.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScan.Location = New System.Drawing.Point(208, 88)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(72, 22)
        Me.btnScan.TabIndex = 1
        Me.btnScan.Text = "&Scan"
        '
        'txtPath
        '
        Me.txtPath.BackColor = System.Drawing.Color.White
        Me.txtPath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPath.Location = New System.Drawing.Point(12, 348)
        Me.txtPath.Multiline = True
        Me.txtPath.Name = "txtPath"
        Me.txtPath.ReadOnly = True
        Me.txtPath.Size = New System.Drawing.Size(660, 56)
        Me.txtPath.TabIndex = 10
        Me.txtPath.TabStop = False
        '
        'btnExit
        '
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(408, 88)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(72, 22)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "E&xit"
        '
        'lblPath
        '
        Me.lblPath.AutoSize = True
        Me.lblPath.BackColor = System.Drawing.Color.Transparent
        Me.lblPath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPath.Location = New System.Drawing.Point(16, 330)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(73, 13)
        Me.lblPath.TabIndex = 9
        Me.lblPath.Text = "Current Path:"
        Me.lblPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(308, 88)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 22)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'prgFolders
        '
        Me.prgFolders.Location = New System.Drawing.Point(12, 244)
        Me.prgFolders.Name = "prgFolders"
        Me.prgFolders.Size = New System.Drawing.Size(468, 16)
        Me.prgFolders.TabIndex = 16
        '
        'lblRootFolder
        '
        Me.lblRootFolder.BackColor = System.Drawing.Color.Transparent
        Me.lblRootFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRootFolder.Location = New System.Drawing.Point(12, 268)
        Me.lblRootFolder.Name = "lblRootFolder"
        Me.lblRootFolder.Size = New System.Drawing.Size(464, 16)
        Me.lblRootFolder.TabIndex = 15
        Me.lblRootFolder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDriveInfo
        '
        Me.txtDriveInfo.BackColor = System.Drawing.Color.White
        Me.txtDriveInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDriveInfo.Location = New System.Drawing.Point(12, 308)
        Me.txtDriveInfo.Multiline = True
        Me.txtDriveInfo.Name = "txtDriveInfo"
        Me.txtDriveInfo.ReadOnly = True
        Me.txtDriveInfo.Size = New System.Drawing.Size(660, 18)
        Me.txtDriveInfo.TabIndex = 8
        Me.txtDriveInfo.TabStop = False
        '
        'lblVolumeInfo
        '
        Me.lblVolumeInfo.AutoSize = True
        Me.lblVolumeInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblVolumeInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVolumeInfo.Location = New System.Drawing.Point(16, 290)
        Me.lblVolumeInfo.Name = "lblVolumeInfo"
        Me.lblVolumeInfo.Size = New System.Drawing.Size(364, 13)
        Me.lblVolumeInfo.TabIndex = 7
        Me.lblVolumeInfo.Text = "Information for Current Volume:  (Drive Letter: C:\  Volume Label: System)"
        Me.lblVolumeInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalFiles
        '
        Me.lblTotalFiles.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalFiles.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalFiles.Location = New System.Drawing.Point(12, 176)
        Me.lblTotalFiles.Name = "lblTotalFiles"
        Me.lblTotalFiles.Size = New System.Drawing.Size(150, 16)
        Me.lblTotalFiles.TabIndex = 28
        Me.lblTotalFiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSystemFiles
        '
        Me.lblSystemFiles.BackColor = System.Drawing.Color.Transparent
        Me.lblSystemFiles.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSystemFiles.Location = New System.Drawing.Point(12, 160)
        Me.lblSystemFiles.Name = "lblSystemFiles"
        Me.lblSystemFiles.Size = New System.Drawing.Size(150, 16)
        Me.lblSystemFiles.TabIndex = 27
        Me.lblSystemFiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHiddenFiles
        '
        Me.lblHiddenFiles.BackColor = System.Drawing.Color.Transparent
        Me.lblHiddenFiles.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHiddenFiles.Location = New System.Drawing.Point(12, 144)
        Me.lblHiddenFiles.Name = "lblHiddenFiles"
        Me.lblHiddenFiles.Size = New System.Drawing.Size(150, 16)
        Me.lblHiddenFiles.TabIndex = 26
        Me.lblHiddenFiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompressedFiles
        '
        Me.lblCompressedFiles.BackColor = System.Drawing.Color.Transparent
        Me.lblCompressedFiles.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompressedFiles.Location = New System.Drawing.Point(12, 128)
        Me.lblCompressedFiles.Name = "lblCompressedFiles"
        Me.lblCompressedFiles.Size = New System.Drawing.Size(150, 16)
        Me.lblCompressedFiles.TabIndex = 25
        Me.lblCompressedFiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNormalFiles
        '
        Me.lblNormalFiles.BackColor = System.Drawing.Color.Transparent
        Me.lblNormalFiles.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNormalFiles.Location = New System.Drawing.Point(12, 112)
        Me.lblNormalFiles.Name = "lblNormalFiles"
        Me.lblNormalFiles.Size = New System.Drawing.Size(150, 16)
        Me.lblNormalFiles.TabIndex = 24
        Me.lblNormalFiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalFolders
        '
        Me.lblTotalFolders.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalFolders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalFolders.Location = New System.Drawing.Point(12, 96)
        Me.lblTotalFolders.Name = "lblTotalFolders"
        Me.lblTotalFolders.Size = New System.Drawing.Size(150, 16)
        Me.lblTotalFolders.TabIndex = 23
        Me.lblTotalFolders.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompressedFolders
        '
        Me.lblCompressedFolders.BackColor = System.Drawing.Color.Transparent
        Me.lblCompressedFolders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompressedFolders.Location = New System.Drawing.Point(12, 48)
        Me.lblCompressedFolders.Name = "lblCompressedFolders"
        Me.lblCompressedFolders.Size = New System.Drawing.Size(150, 16)
        Me.lblCompressedFolders.TabIndex = 20
        Me.lblCompressedFolders.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNormalFolders
        '
        Me.lblNormalFolders.BackColor = System.Drawing.Color.Transparent
        Me.lblNormalFolders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNormalFolders.Location = New System.Drawing.Point(12, 32)
        Me.lblNormalFolders.Name = "lblNormalFolders"
        Me.lblNormalFolders.Size = New System.Drawing.Size(150, 16)
        Me.lblNormalFolders.TabIndex = 19
        Me.lblNormalFolders.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSystemFolders
        '
        Me.lblSystemFolders.BackColor = System.Drawing.Color.Transparent
        Me.lblSystemFolders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSystemFolders.Location = New System.Drawing.Point(12, 80)
        Me.lblSystemFolders.Name = "lblSystemFolders"
        Me.lblSystemFolders.Size = New System.Drawing.Size(150, 16)
        Me.lblSystemFolders.TabIndex = 22
        Me.lblSystemFolders.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHiddenFolders
        '
        Me.lblHiddenFolders.BackColor = System.Drawing.Color.Transparent
        Me.lblHiddenFolders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHiddenFolders.Location = New System.Drawing.Point(12, 64)
        Me.lblHiddenFolders.Name = "lblHiddenFolders"
        Me.lblHiddenFolders.Size = New System.Drawing.Size(150, 16)
        Me.lblHiddenFolders.TabIndex = 21
        Me.lblHiddenFolders.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MenuStrip
        '
        Me.MenuStrip.BackgroundImage = My.Resources.Resources.BackgroundOffWhite
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ScanningToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.PriorityToolStripMenuItem, Me.CheckPathsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(689, 24)
        Me.MenuStrip.TabIndex = 37
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ClearToolStripMenuItem
        '
        Me.ClearToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.ClearToolStripMenuItem.Image = My.Resources.Resources.Delete
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ClearToolStripMenuItem.Text = "C&lear"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources.Quit
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ScanningToolStripMenuItem
        '
        Me.ScanningToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DriveToolStripMenuItem, Me.FolderToolStripMenuItem, Me.BrowseToolStripMenuItem, Me.ScanToolStripMenuItem, Me.CancelToolStripMenuItem})
        Me.ScanningToolStripMenuItem.Name = "ScanningToolStripMenuItem"
        Me.ScanningToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.ScanningToolStripMenuItem.Text = "&Scanning"
        '
        'DriveToolStripMenuItem
        '
        Me.DriveToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cboMenuDrive})
        Me.DriveToolStripMenuItem.Image = My.Resources.Resources.Drive
        Me.DriveToolStripMenuItem.Name = "DriveToolStripMenuItem"
        Me.DriveToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DriveToolStripMenuItem.Text = "&Drive"
        '
        'cboMenuDrive
        '
        Me.cboMenuDrive.Name = "cboMenuDrive"
        Me.cboMenuDrive.Size = New System.Drawing.Size(121, 23)
        '
        'FolderToolStripMenuItem
        '
        Me.FolderToolStripMenuItem.Image = My.Resources.Resources.Folder
        Me.FolderToolStripMenuItem.Name = "FolderToolStripMenuItem"
        Me.FolderToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.FolderToolStripMenuItem.Text = "&Folder"
        '
        'BrowseToolStripMenuItem
        '
        Me.BrowseToolStripMenuItem.Image = My.Resources.Resources.Browse
        Me.BrowseToolStripMenuItem.Name = "BrowseToolStripMenuItem"
        Me.BrowseToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BrowseToolStripMenuItem.Text = "&Browse"
        '
        'ScanToolStripMenuItem
        '
        Me.ScanToolStripMenuItem.Image = My.Resources.Resources.Scan
        Me.ScanToolStripMenuItem.Name = "ScanToolStripMenuItem"
        Me.ScanToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ScanToolStripMenuItem.Text = "&Scan"
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.Image = My.Resources.Resources.Remove
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CancelToolStripMenuItem.Text = "&Cancel"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DisplayPathToolStripMenuItem, Me.DisplayDriveFolderStatisticsToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'DisplayPathToolStripMenuItem
        '
        Me.DisplayPathToolStripMenuItem.Name = "DisplayPathToolStripMenuItem"
        Me.DisplayPathToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.DisplayPathToolStripMenuItem.Text = "&Display Current Path"
        '
        'DisplayDriveFolderStatisticsToolStripMenuItem
        '
        Me.DisplayDriveFolderStatisticsToolStripMenuItem.Name = "DisplayDriveFolderStatisticsToolStripMenuItem"
        Me.DisplayDriveFolderStatisticsToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.DisplayDriveFolderStatisticsToolStripMenuItem.Text = "&Enable Statistics"
        '
        'PriorityToolStripMenuItem
        '
        Me.PriorityToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.PriorityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IdleToolStripMenuItem, Me.BelowNormalToolStripMenuItem, Me.NormalToolStripMenuItem, Me.AboveNormalToolStripMenuItem, Me.RealTimeToolStripMenuItem})
        Me.PriorityToolStripMenuItem.Name = "PriorityToolStripMenuItem"
        Me.PriorityToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.PriorityToolStripMenuItem.Text = "&Priority"
        '
        'IdleToolStripMenuItem
        '
        Me.IdleToolStripMenuItem.Image = My.Resources.Resources.White
        Me.IdleToolStripMenuItem.Name = "IdleToolStripMenuItem"
        Me.IdleToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.IdleToolStripMenuItem.Text = "&Idle"
        '
        'BelowNormalToolStripMenuItem
        '
        Me.BelowNormalToolStripMenuItem.Image = My.Resources.Resources.Yellow
        Me.BelowNormalToolStripMenuItem.Name = "BelowNormalToolStripMenuItem"
        Me.BelowNormalToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BelowNormalToolStripMenuItem.Text = "&Below Normal"
        '
        'NormalToolStripMenuItem
        '
        Me.NormalToolStripMenuItem.Image = My.Resources.Resources.Green
        Me.NormalToolStripMenuItem.Name = "NormalToolStripMenuItem"
        Me.NormalToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.NormalToolStripMenuItem.Text = "&Normal"
        '
        'AboveNormalToolStripMenuItem
        '
        Me.AboveNormalToolStripMenuItem.Image = My.Resources.Resources.Orange
        Me.AboveNormalToolStripMenuItem.Name = "AboveNormalToolStripMenuItem"
        Me.AboveNormalToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboveNormalToolStripMenuItem.Text = "&Above Normal"
        '
        'RealTimeToolStripMenuItem
        '
        Me.RealTimeToolStripMenuItem.Image = My.Resources.Resources.Red
        Me.RealTimeToolStripMenuItem.Name = "RealTimeToolStripMenuItem"
        Me.RealTimeToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.RealTimeToolStripMenuItem.Text = "&Real Time"
        '
        'CheckPathsToolStripMenuItem
        '
        Me.CheckPathsToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.CheckPathsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnableCheckingPathsToolStripMenuItem, Me.JolietToolStripMenuItem, Me.UDFJolietToolStripMenuItem, Me.LogPathViolationsToolStripMenuItem, Me.DisplayMessageForPathViolationsToolStripMenuItem, Me.ViewLogFileToolStripMenuItem})
        Me.CheckPathsToolStripMenuItem.Name = "CheckPathsToolStripMenuItem"
        Me.CheckPathsToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.CheckPathsToolStripMenuItem.Text = "&Check Paths"
        '
        'EnableCheckingPathsToolStripMenuItem
        '
        Me.EnableCheckingPathsToolStripMenuItem.Image = My.Resources.Resources.Check
        Me.EnableCheckingPathsToolStripMenuItem.Name = "EnableCheckingPathsToolStripMenuItem"
        Me.EnableCheckingPathsToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.EnableCheckingPathsToolStripMenuItem.Text = "&Enable Checking Paths"
        '
        'JolietToolStripMenuItem
        '
        Me.JolietToolStripMenuItem.Image = My.Resources.Resources.CDROM
        Me.JolietToolStripMenuItem.Name = "JolietToolStripMenuItem"
        Me.JolietToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.JolietToolStripMenuItem.Text = "&Joliet"
        '
        'UDFJolietToolStripMenuItem
        '
        Me.UDFJolietToolStripMenuItem.Image = My.Resources.Resources.CDROM
        Me.UDFJolietToolStripMenuItem.Name = "UDFJolietToolStripMenuItem"
        Me.UDFJolietToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.UDFJolietToolStripMenuItem.Text = "&UDF/Joliet"
        '
        'LogPathViolationsToolStripMenuItem
        '
        Me.LogPathViolationsToolStripMenuItem.Image = My.Resources.Resources.Log
        Me.LogPathViolationsToolStripMenuItem.Name = "LogPathViolationsToolStripMenuItem"
        Me.LogPathViolationsToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.LogPathViolationsToolStripMenuItem.Text = "&Log Path Violations"
        '
        'DisplayMessageForPathViolationsToolStripMenuItem
        '
        Me.DisplayMessageForPathViolationsToolStripMenuItem.Image = My.Resources.Resources.Restore
        Me.DisplayMessageForPathViolationsToolStripMenuItem.Name = "DisplayMessageForPathViolationsToolStripMenuItem"
        Me.DisplayMessageForPathViolationsToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.DisplayMessageForPathViolationsToolStripMenuItem.Text = "&Display Path Violations"
        '
        'ViewLogFileToolStripMenuItem
        '
        Me.ViewLogFileToolStripMenuItem.Image = My.Resources.Resources.Log
        Me.ViewLogFileToolStripMenuItem.Name = "ViewLogFileToolStripMenuItem"
        Me.ViewLogFileToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ViewLogFileToolStripMenuItem.Text = "&View Log"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.VisitUsToolStripMenuItem, Me.DonateToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources.About
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'lblProgress
        '
        Me.lblProgress.BackColor = System.Drawing.Color.Transparent
        Me.lblProgress.Location = New System.Drawing.Point(12, 228)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(53, 13)
        Me.lblProgress.TabIndex = 38
        Me.lblProgress.Text = "Progress:"
        '
        'lblTopSeparator
        '
        Me.lblTopSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTopSeparator.Location = New System.Drawing.Point(0, 24)
        Me.lblTopSeparator.Name = "lblTopSeparator"
        Me.lblTopSeparator.Size = New System.Drawing.Size(701, 3)
        Me.lblTopSeparator.TabIndex = 40
        '
        'lblBottomSeparator
        '
        Me.lblBottomSeparator.BackColor = System.Drawing.Color.Transparent
        Me.lblBottomSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBottomSeparator.Location = New System.Drawing.Point(0, 72)
        Me.lblBottomSeparator.Name = "lblBottomSeparator"
        Me.lblBottomSeparator.Size = New System.Drawing.Size(701, 3)
        Me.lblBottomSeparator.TabIndex = 41
        Me.lblBottomSeparator.Text = "Label2"
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'picDrive
        '
        Me.picDrive.BackColor = System.Drawing.Color.White
        Me.picDrive.BackgroundImage = CType(resources.GetObject("picDrive.BackgroundImage"), System.Drawing.Image)
        Me.picDrive.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picDrive.Image = My.Resources.Resources.Drives
        Me.picDrive.Location = New System.Drawing.Point(16, 8)
        Me.picDrive.Name = "picDrive"
        Me.picDrive.Size = New System.Drawing.Size(32, 32)
        Me.picDrive.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDrive.TabIndex = 43
        Me.picDrive.TabStop = False
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(115, 20)
        Me.ToolStripMenuItem1.Text = "ToolStripMenuItem1"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.BackgroundImage = My.Resources.Resources.BackgroundTopGrayToWhite
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.chkDisplayPath)
        Me.Panel1.Controls.Add(Me.lblSelect)
        Me.Panel1.Controls.Add(Me.btnBrowse)
        Me.Panel1.Controls.Add(Me.rbtFolder)
        Me.Panel1.Controls.Add(Me.rbtDrive)
        Me.Panel1.Controls.Add(Me.cboDrive)
        Me.Panel1.Location = New System.Drawing.Point(15, 88)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(176, 132)
        Me.Panel1.TabIndex = 47
        '
        'chkDisplayPath
        '
        Me.chkDisplayPath.AutoSize = True
        Me.chkDisplayPath.BackColor = System.Drawing.Color.Transparent
        Me.chkDisplayPath.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkDisplayPath.Location = New System.Drawing.Point(15, 100)
        Me.chkDisplayPath.Name = "chkDisplayPath"
        Me.chkDisplayPath.Size = New System.Drawing.Size(125, 17)
        Me.chkDisplayPath.TabIndex = 8
        Me.chkDisplayPath.Text = "&Display Current Path"
        Me.chkDisplayPath.UseVisualStyleBackColor = False
        '
        'lblSelect
        '
        Me.lblSelect.AutoSize = True
        Me.lblSelect.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblSelect.Location = New System.Drawing.Point(15, 10)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(89, 13)
        Me.lblSelect.TabIndex = 7
        Me.lblSelect.Text = "Select Scan Type"
        '
        'btnBrowse
        '
        Me.btnBrowse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowse.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.Location = New System.Drawing.Point(84, 64)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(72, 22)
        Me.btnBrowse.TabIndex = 6
        Me.btnBrowse.Text = "&Browse"
        '
        'rbtFolder
        '
        Me.rbtFolder.BackColor = System.Drawing.Color.Transparent
        Me.rbtFolder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbtFolder.Location = New System.Drawing.Point(15, 64)
        Me.rbtFolder.Name = "rbtFolder"
        Me.rbtFolder.Size = New System.Drawing.Size(56, 23)
        Me.rbtFolder.TabIndex = 5
        Me.rbtFolder.TabStop = True
        Me.rbtFolder.Text = "&Folder"
        Me.rbtFolder.UseVisualStyleBackColor = False
        '
        'rbtDrive
        '
        Me.rbtDrive.BackColor = System.Drawing.Color.Transparent
        Me.rbtDrive.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbtDrive.Location = New System.Drawing.Point(15, 34)
        Me.rbtDrive.Name = "rbtDrive"
        Me.rbtDrive.Size = New System.Drawing.Size(56, 24)
        Me.rbtDrive.TabIndex = 4
        Me.rbtDrive.TabStop = True
        Me.rbtDrive.Text = "&Drive"
        Me.rbtDrive.UseVisualStyleBackColor = False
        '
        'cboDrive
        '
        Me.cboDrive.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboDrive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboDrive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDrive.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDrive.Location = New System.Drawing.Point(96, 36)
        Me.cboDrive.Name = "cboDrive"
        Me.cboDrive.Size = New System.Drawing.Size(48, 21)
        Me.cboDrive.TabIndex = 3
        '
        'pnlChkPaths
        '
        Me.pnlChkPaths.BackgroundImage = My.Resources.Resources.BackgroundTopGrayToWhite
        Me.pnlChkPaths.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlChkPaths.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlChkPaths.Controls.Add(Me.btnViewLog)
        Me.pnlChkPaths.Controls.Add(Me.rbtUdfJoliet)
        Me.pnlChkPaths.Controls.Add(Me.rbtJoliet)
        Me.pnlChkPaths.Controls.Add(Me.chkLog)
        Me.pnlChkPaths.Controls.Add(Me.chkDisplay)
        Me.pnlChkPaths.Controls.Add(Me.chkEnable)
        Me.pnlChkPaths.Controls.Add(Me.lblChkPaths)
        Me.pnlChkPaths.Location = New System.Drawing.Point(208, 122)
        Me.pnlChkPaths.Name = "pnlChkPaths"
        Me.pnlChkPaths.Size = New System.Drawing.Size(272, 98)
        Me.pnlChkPaths.TabIndex = 48
        '
        'btnViewLog
        '
        Me.btnViewLog.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnViewLog.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewLog.Location = New System.Drawing.Point(7, 61)
        Me.btnViewLog.Name = "btnViewLog"
        Me.btnViewLog.Size = New System.Drawing.Size(72, 24)
        Me.btnViewLog.TabIndex = 11
        Me.btnViewLog.Text = "&View Log"
        Me.btnViewLog.UseVisualStyleBackColor = True
        '
        'rbtUdfJoliet
        '
        Me.rbtUdfJoliet.AutoSize = True
        Me.rbtUdfJoliet.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbtUdfJoliet.Location = New System.Drawing.Point(172, 62)
        Me.rbtUdfJoliet.Name = "rbtUdfJoliet"
        Me.rbtUdfJoliet.Size = New System.Drawing.Size(86, 18)
        Me.rbtUdfJoliet.TabIndex = 10
        Me.rbtUdfJoliet.TabStop = True
        Me.rbtUdfJoliet.Text = "&UDF / Joliet"
        Me.rbtUdfJoliet.UseVisualStyleBackColor = True
        '
        'rbtJoliet
        '
        Me.rbtJoliet.AutoSize = True
        Me.rbtJoliet.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbtJoliet.Location = New System.Drawing.Point(172, 38)
        Me.rbtJoliet.Name = "rbtJoliet"
        Me.rbtJoliet.Size = New System.Drawing.Size(56, 18)
        Me.rbtJoliet.TabIndex = 9
        Me.rbtJoliet.TabStop = True
        Me.rbtJoliet.Text = "&Joliet"
        Me.rbtJoliet.UseVisualStyleBackColor = True
        '
        'chkLog
        '
        Me.chkLog.AutoSize = True
        Me.chkLog.BackColor = System.Drawing.Color.Transparent
        Me.chkLog.Location = New System.Drawing.Point(92, 62)
        Me.chkLog.Name = "chkLog"
        Me.chkLog.Size = New System.Drawing.Size(43, 17)
        Me.chkLog.TabIndex = 8
        Me.chkLog.Text = "&Log"
        Me.chkLog.UseVisualStyleBackColor = False
        '
        'chkDisplay
        '
        Me.chkDisplay.AutoSize = True
        Me.chkDisplay.BackColor = System.Drawing.Color.Transparent
        Me.chkDisplay.Location = New System.Drawing.Point(92, 38)
        Me.chkDisplay.Name = "chkDisplay"
        Me.chkDisplay.Size = New System.Drawing.Size(60, 17)
        Me.chkDisplay.TabIndex = 7
        Me.chkDisplay.Text = "Dis&play"
        Me.chkDisplay.UseVisualStyleBackColor = False
        '
        'chkEnable
        '
        Me.chkEnable.AutoSize = True
        Me.chkEnable.BackColor = System.Drawing.Color.Transparent
        Me.chkEnable.Location = New System.Drawing.Point(21, 38)
        Me.chkEnable.Name = "chkEnable"
        Me.chkEnable.Size = New System.Drawing.Size(58, 17)
        Me.chkEnable.TabIndex = 6
        Me.chkEnable.Text = "&Enable"
        Me.chkEnable.UseVisualStyleBackColor = False
        '
        'lblChkPaths
        '
        Me.lblChkPaths.AutoSize = True
        Me.lblChkPaths.BackColor = System.Drawing.Color.Transparent
        Me.lblChkPaths.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblChkPaths.Location = New System.Drawing.Point(12, 10)
        Me.lblChkPaths.Name = "lblChkPaths"
        Me.lblChkPaths.Size = New System.Drawing.Size(220, 13)
        Me.lblChkPaths.TabIndex = 0
        Me.lblChkPaths.Text = "Check Files &&  Folders for CD/DVD Recording"
        '
        'pnlDrvStats
        '
        Me.pnlDrvStats.BackgroundImage = My.Resources.Resources.BackgroundTopGrayToWhite
        Me.pnlDrvStats.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlDrvStats.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDrvStats.Controls.Add(Me.chkEnableStats)
        Me.pnlDrvStats.Controls.Add(Me.lblTotalFiles)
        Me.pnlDrvStats.Controls.Add(Me.lblDriveStats)
        Me.pnlDrvStats.Controls.Add(Me.lblSystemFolders)
        Me.pnlDrvStats.Controls.Add(Me.lblSystemFiles)
        Me.pnlDrvStats.Controls.Add(Me.lblHiddenFolders)
        Me.pnlDrvStats.Controls.Add(Me.lblNormalFolders)
        Me.pnlDrvStats.Controls.Add(Me.lblHiddenFiles)
        Me.pnlDrvStats.Controls.Add(Me.lblCompressedFolders)
        Me.pnlDrvStats.Controls.Add(Me.lblTotalFolders)
        Me.pnlDrvStats.Controls.Add(Me.lblCompressedFiles)
        Me.pnlDrvStats.Controls.Add(Me.lblNormalFiles)
        Me.pnlDrvStats.Location = New System.Drawing.Point(500, 88)
        Me.pnlDrvStats.Name = "pnlDrvStats"
        Me.pnlDrvStats.Size = New System.Drawing.Size(173, 203)
        Me.pnlDrvStats.TabIndex = 49
        '
        'chkEnableStats
        '
        Me.chkEnableStats.AutoSize = True
        Me.chkEnableStats.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableStats.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkEnableStats.Location = New System.Drawing.Point(104, 9)
        Me.chkEnableStats.Name = "chkEnableStats"
        Me.chkEnableStats.Size = New System.Drawing.Size(58, 17)
        Me.chkEnableStats.TabIndex = 1
        Me.chkEnableStats.Text = "Enable"
        Me.chkEnableStats.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chkEnableStats.UseVisualStyleBackColor = False
        '
        'lblDriveStats
        '
        Me.lblDriveStats.AutoSize = True
        Me.lblDriveStats.BackColor = System.Drawing.Color.Transparent
        Me.lblDriveStats.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDriveStats.Location = New System.Drawing.Point(12, 10)
        Me.lblDriveStats.Name = "lblDriveStats"
        Me.lblDriveStats.Size = New System.Drawing.Size(78, 13)
        Me.lblDriveStats.TabIndex = 0
        Me.lblDriveStats.Text = "Drive Statistics"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Navy
        Me.lblTitle.Location = New System.Drawing.Point(62, 14)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(220, 18)
        Me.lblTitle.TabIndex = 50
        Me.lblTitle.Text = "Drive Scanner Version 1.3"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlHeading
        '
        Me.pnlHeading.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlHeading.BackgroundImage = My.Resources.Resources.BackgroundTopGrayToWhite
        Me.pnlHeading.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlHeading.Controls.Add(Me.lblTitle)
        Me.pnlHeading.Controls.Add(Me.picDrive)
        Me.pnlHeading.Location = New System.Drawing.Point(-2, 25)
        Me.pnlHeading.Name = "pnlHeading"
        Me.pnlHeading.Size = New System.Drawing.Size(690, 47)
        Me.pnlHeading.TabIndex = 51
        '
        'VisitUsToolStripMenuItem
        '
        Me.VisitUsToolStripMenuItem.Name = "VisitUsToolStripMenuItem"
        Me.VisitUsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.VisitUsToolStripMenuItem.Text = "&Visit Us"
        '
        'DonateToolStripMenuItem
        '
        Me.DonateToolStripMenuItem.Name = "DonateToolStripMenuItem"
        Me.DonateToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DonateToolStripMenuItem.Text = "&Donate"
        '
        'frmScanner
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackgroundImage = My.Resources.Resources.BackgroundOffWhite
        Me.ClientSize = New System.Drawing.Size(689, 424)
        Me.Controls.Add(Me.pnlHeading)
        Me.Controls.Add(Me.pnlDrvStats)
        Me.Controls.Add(Me.pnlChkPaths)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblBottomSeparator)
        Me.Controls.Add(Me.lblTopSeparator)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.lblVolumeInfo)
        Me.Controls.Add(Me.txtDriveInfo)
        Me.Controls.Add(Me.lblRootFolder)
        Me.Controls.Add(Me.prgFolders)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblPath)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.btnScan)
        Me.Controls.Add(Me.MenuStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip
        Me.MaximizeBox = False
        Me.Name = "frmScanner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PRITALOR Drive Scanner"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        CType(Me.picDrive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlChkPaths.ResumeLayout(False)
        Me.pnlChkPaths.PerformLayout()
        Me.pnlDrvStats.ResumeLayout(False)
        Me.pnlDrvStats.PerformLayout()
        Me.pnlHeading.ResumeLayout(False)
        Me.pnlHeading.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
