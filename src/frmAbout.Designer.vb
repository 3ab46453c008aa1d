<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents tmrTickCount As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents picApplication As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnSysInfo As System.Windows.Forms.Button
    Friend WithEvents lblProductVersion As System.Windows.Forms.Label
    Friend WithEvents lblFramework As System.Windows.Forms.Label
    Friend WithEvents lblOrganization As System.Windows.Forms.Label
    Friend WithEvents llbEULA As System.Windows.Forms.LinkLabel
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblLicense As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents llbSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents lblClock As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblDateTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblUpTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblOSDescription As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.cmdOK = New System.Windows.Forms.Button
        Me.tmrTickCount = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnSysInfo = New System.Windows.Forms.Button
        Me.lblProductVersion = New System.Windows.Forms.Label
        Me.lblFramework = New System.Windows.Forms.Label
        Me.lblOSDescription = New System.Windows.Forms.Label
        Me.lblOrganization = New System.Windows.Forms.Label
        Me.llbEULA = New System.Windows.Forms.LinkLabel
        Me.lblUser = New System.Windows.Forms.Label
        Me.lblLicense = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.llbSupport = New System.Windows.Forms.LinkLabel
        Me.picApplication = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.picHeader = New System.Windows.Forms.PictureBox
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.lblClock = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblDateTime = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblUpTime = New System.Windows.Forms.ToolStripStatusLabel
        CType(Me.picApplication, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdOK.Location = New System.Drawing.Point(249, 316)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "&OK"
        '
        'tmrTickCount
        '
        Me.tmrTickCount.Interval = 1000
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(0, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(386, 3)
        Me.Label2.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(8, 304)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(370, 3)
        Me.Label3.TabIndex = 6
        '
        'btnSysInfo
        '
        Me.btnSysInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSysInfo.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSysInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSysInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSysInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSysInfo.Location = New System.Drawing.Point(61, 316)
        Me.btnSysInfo.Name = "btnSysInfo"
        Me.btnSysInfo.Size = New System.Drawing.Size(175, 23)
        Me.btnSysInfo.TabIndex = 23
        Me.btnSysInfo.Text = "&Microsoft System Infomation"
        '
        'lblProductVersion
        '
        Me.lblProductVersion.AutoSize = True
        Me.lblProductVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblProductVersion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductVersion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblProductVersion.Location = New System.Drawing.Point(20, 264)
        Me.lblProductVersion.Name = "lblProductVersion"
        Me.lblProductVersion.Size = New System.Drawing.Size(86, 13)
        Me.lblProductVersion.TabIndex = 26
        Me.lblProductVersion.Text = "Product Version:"
        Me.lblProductVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFramework
        '
        Me.lblFramework.AutoSize = True
        Me.lblFramework.BackColor = System.Drawing.Color.Transparent
        Me.lblFramework.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFramework.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFramework.Location = New System.Drawing.Point(20, 280)
        Me.lblFramework.Name = "lblFramework"
        Me.lblFramework.Size = New System.Drawing.Size(86, 13)
        Me.lblFramework.TabIndex = 25
        Me.lblFramework.Text = "NET Framework:"
        Me.lblFramework.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOSDescription
        '
        Me.lblOSDescription.AutoSize = True
        Me.lblOSDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblOSDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOSDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOSDescription.Location = New System.Drawing.Point(20, 248)
        Me.lblOSDescription.Name = "lblOSDescription"
        Me.lblOSDescription.Size = New System.Drawing.Size(100, 13)
        Me.lblOSDescription.TabIndex = 24
        Me.lblOSDescription.Text = "Operating System: "
        Me.lblOSDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrganization
        '
        Me.lblOrganization.AutoSize = True
        Me.lblOrganization.BackColor = System.Drawing.Color.Transparent
        Me.lblOrganization.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrganization.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOrganization.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOrganization.Location = New System.Drawing.Point(28, 186)
        Me.lblOrganization.Name = "lblOrganization"
        Me.lblOrganization.Size = New System.Drawing.Size(38, 13)
        Me.lblOrganization.TabIndex = 34
        Me.lblOrganization.Text = "dradario"
        Me.lblOrganization.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'llbEULA
        '
        Me.llbEULA.AutoSize = True
        Me.llbEULA.BackColor = System.Drawing.Color.Transparent
        Me.llbEULA.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.llbEULA.LinkColor = System.Drawing.Color.MediumBlue
        Me.llbEULA.Location = New System.Drawing.Point(20, 152)
        Me.llbEULA.Name = "llbEULA"
        Me.llbEULA.Size = New System.Drawing.Size(204, 18)
        Me.llbEULA.TabIndex = 33
        Me.llbEULA.TabStop = True
        Me.llbEULA.Text = "End User License Agreement (EULA) to:"
        Me.llbEULA.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.llbEULA.UseCompatibleTextRendering = True
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.BackColor = System.Drawing.Color.Transparent
        Me.lblUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUser.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblUser.Location = New System.Drawing.Point(28, 170)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(28, 13)
        Me.lblUser.TabIndex = 31
        Me.lblUser.Text = "user"
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLicense
        '
        Me.lblLicense.AutoSize = True
        Me.lblLicense.BackColor = System.Drawing.Color.Transparent
        Me.lblLicense.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicense.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLicense.Location = New System.Drawing.Point(20, 138)
        Me.lblLicense.Name = "lblLicense"
        Me.lblLicense.Size = New System.Drawing.Size(229, 13)
        Me.lblLicense.TabIndex = 30
        Me.lblLicense.Text = "This product is licensed under the terms of the"
        Me.lblLicense.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyright.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCopyright.Location = New System.Drawing.Point(20, 116)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(116, 13)
        Me.lblCopyright.TabIndex = 29
        Me.lblCopyright.Text = "Application Copyright: "
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescription.Location = New System.Drawing.Point(20, 100)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(122, 13)
        Me.lblDescription.TabIndex = 28
        Me.lblDescription.Text = "Application Description: "
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblVersion.Location = New System.Drawing.Point(20, 84)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(104, 13)
        Me.lblVersion.TabIndex = 27
        Me.lblVersion.Text = "Application Version: "
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.BackColor = System.Drawing.Color.Transparent
        Me.lblCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCompany.Location = New System.Drawing.Point(20, 208)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(232, 13)
        Me.lblCompany.TabIndex = 35
        Me.lblCompany.Text = "Application Title is a product of Company Name"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'llbSupport
        '
        Me.llbSupport.BackColor = System.Drawing.Color.Transparent
        Me.llbSupport.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.llbSupport.LinkColor = System.Drawing.Color.MediumBlue
        Me.llbSupport.Location = New System.Drawing.Point(20, 224)
        Me.llbSupport.Name = "llbSupport"
        Me.llbSupport.Size = New System.Drawing.Size(352, 15)
        Me.llbSupport.TabIndex = 36
        Me.llbSupport.UseCompatibleTextRendering = True
        '
        'picApplication
        '
        Me.picApplication.BackColor = System.Drawing.Color.Transparent
        Me.picApplication.BackgroundImage = CType(resources.GetObject("picApplication.BackgroundImage"), System.Drawing.Image)
        Me.picApplication.Image = My.Resources.Resources.Drives
        Me.picApplication.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picApplication.Location = New System.Drawing.Point(8, 8)
        Me.picApplication.Name = "picApplication"
        Me.picApplication.Size = New System.Drawing.Size(48, 48)
        Me.picApplication.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picApplication.TabIndex = 22
        Me.picApplication.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Navy
        Me.lblTitle.Image = My.Resources.Resources.BackgroundTopGrayToWhite
        Me.lblTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitle.Location = New System.Drawing.Point(115, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(146, 18)
        Me.lblTitle.TabIndex = 21
        Me.lblTitle.Text = "Application Title"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.BackgroundTopGrayToWhite
        Me.picHeader.Location = New System.Drawing.Point(0, 0)
        Me.picHeader.Name = "picHeader"
        Me.picHeader.Size = New System.Drawing.Size(386, 64)
        Me.picHeader.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHeader.TabIndex = 20
        Me.picHeader.TabStop = False
        '
        'StatusStrip
        '
        Me.StatusStrip.BackgroundImage = My.Resources.Resources.BackgroundTopGrayToWhite
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblClock, Me.lblDateTime, Me.lblUpTime})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 351)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(385, 22)
        Me.StatusStrip.SizingGrip = False
        Me.StatusStrip.TabIndex = 38
        '
        'lblClock
        '
        Me.lblClock.BackColor = System.Drawing.Color.Transparent
        Me.lblClock.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.lblClock.Image = My.Resources.Resources.Clock
        Me.lblClock.Name = "lblClock"
        Me.lblClock.Size = New System.Drawing.Size(16, 17)
        Me.lblClock.Text = "ToolStripStatusLabel3"
        '
        'lblDateTime
        '
        Me.lblDateTime.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.Size = New System.Drawing.Size(233, 17)
        Me.lblDateTime.Text = "Wednesday, December 07, 2005 8:08:03 PM"
        '
        'lblUpTime
        '
        Me.lblUpTime.Name = "lblUpTime"
        Me.lblUpTime.Size = New System.Drawing.Size(109, 17)
        Me.lblUpTime.Text = "Up Time: 1:12:45:36"
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackgroundImage = My.Resources.Resources.BackgroundOffWhite
        Me.ClientSize = New System.Drawing.Size(385, 373)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.llbSupport)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lblOrganization)
        Me.Controls.Add(Me.llbEULA)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.lblLicense)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblProductVersion)
        Me.Controls.Add(Me.lblFramework)
        Me.Controls.Add(Me.lblOSDescription)
        Me.Controls.Add(Me.btnSysInfo)
        Me.Controls.Add(Me.picApplication)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.picHeader)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About ..."
        CType(Me.picApplication, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
