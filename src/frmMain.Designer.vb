<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnConnect = New System.Windows.Forms.ToolStripButton()
        Me.btnDisconnect = New System.Windows.Forms.ToolStripButton()
        Me.btnLanguage = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuEnglish = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChinese = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCustomer = New System.Windows.Forms.ToolStripButton()
        Me.btnServices = New System.Windows.Forms.ToolStripButton()
        Me.btnProduct = New System.Windows.Forms.ToolStripButton()
        Me.btnPoint = New System.Windows.Forms.ToolStripButton()
        Me.btnPointList = New System.Windows.Forms.ToolStripButton()
        Me.btnSMS = New System.Windows.Forms.ToolStripButton()
        Me.btnBirthday = New System.Windows.Forms.ToolStripButton()
        Me.btnReport = New System.Windows.Forms.ToolStripButton()
        Me.btnSetting = New System.Windows.Forms.ToolStripButton()
        Me.btnUser = New System.Windows.Forms.ToolStripButton()
        Me.btnAbout = New System.Windows.Forms.ToolStripButton()
        Me.btnExit = New System.Windows.Forms.ToolStripButton()
        Me.btnHelp = New System.Windows.Forms.ToolStripButton()
        Me.imgBtn = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.stsMain = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tmrStatus = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.stsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnConnect, Me.btnDisconnect, Me.btnLanguage, Me.btnCustomer, Me.btnServices, Me.btnProduct, Me.btnPoint, Me.btnPointList, Me.btnSMS, Me.btnBirthday, Me.btnReport, Me.btnSetting, Me.btnUser, Me.btnAbout, Me.btnExit, Me.btnHelp})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(918, 71)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "Main Function"
        '
        'btnConnect
        '
        Me.btnConnect.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnect.Image = CType(resources.GetObject("btnConnect.Image"), System.Drawing.Image)
        Me.btnConnect.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnConnect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(58, 68)
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnConnect.ToolTipText = "Log In Application"
        '
        'btnDisconnect
        '
        Me.btnDisconnect.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisconnect.Image = CType(resources.GetObject("btnDisconnect.Image"), System.Drawing.Image)
        Me.btnDisconnect.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDisconnect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDisconnect.Name = "btnDisconnect"
        Me.btnDisconnect.Size = New System.Drawing.Size(73, 68)
        Me.btnDisconnect.Text = "Disconnect"
        Me.btnDisconnect.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDisconnect.ToolTipText = "Log Out Application"
        '
        'btnLanguage
        '
        Me.btnLanguage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEnglish, Me.mnuChinese})
        Me.btnLanguage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLanguage.Image = CType(resources.GetObject("btnLanguage.Image"), System.Drawing.Image)
        Me.btnLanguage.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnLanguage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLanguage.Name = "btnLanguage"
        Me.btnLanguage.Size = New System.Drawing.Size(76, 68)
        Me.btnLanguage.Text = "Language"
        Me.btnLanguage.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLanguage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnLanguage.ToolTipText = "Select Language"
        '
        'mnuEnglish
        '
        Me.mnuEnglish.Checked = True
        Me.mnuEnglish.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuEnglish.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuEnglish.Image = CType(resources.GetObject("mnuEnglish.Image"), System.Drawing.Image)
        Me.mnuEnglish.Name = "mnuEnglish"
        Me.mnuEnglish.Size = New System.Drawing.Size(132, 24)
        Me.mnuEnglish.Text = "&English"
        Me.mnuEnglish.ToolTipText = "English Language"
        '
        'mnuChinese
        '
        Me.mnuChinese.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuChinese.Image = CType(resources.GetObject("mnuChinese.Image"), System.Drawing.Image)
        Me.mnuChinese.Name = "mnuChinese"
        Me.mnuChinese.Size = New System.Drawing.Size(132, 24)
        Me.mnuChinese.Text = "&Chinese"
        Me.mnuChinese.ToolTipText = "Chinese Language"
        '
        'btnCustomer
        '
        Me.btnCustomer.Enabled = False
        Me.btnCustomer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustomer.Image = CType(resources.GetObject("btnCustomer.Image"), System.Drawing.Image)
        Me.btnCustomer.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnCustomer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCustomer.Name = "btnCustomer"
        Me.btnCustomer.Size = New System.Drawing.Size(67, 68)
        Me.btnCustomer.Text = "Customer"
        Me.btnCustomer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCustomer.ToolTipText = "Customer List"
        '
        'btnServices
        '
        Me.btnServices.Enabled = False
        Me.btnServices.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnServices.Image = CType(resources.GetObject("btnServices.Image"), System.Drawing.Image)
        Me.btnServices.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnServices.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnServices.Name = "btnServices"
        Me.btnServices.Size = New System.Drawing.Size(60, 68)
        Me.btnServices.Text = "Services"
        Me.btnServices.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnServices.ToolTipText = "System Help"
        '
        'btnProduct
        '
        Me.btnProduct.Enabled = False
        Me.btnProduct.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProduct.Image = CType(resources.GetObject("btnProduct.Image"), System.Drawing.Image)
        Me.btnProduct.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnProduct.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnProduct.Name = "btnProduct"
        Me.btnProduct.Size = New System.Drawing.Size(55, 68)
        Me.btnProduct.Text = "Product"
        Me.btnProduct.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnProduct.ToolTipText = "System Help"
        '
        'btnPoint
        '
        Me.btnPoint.Enabled = False
        Me.btnPoint.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPoint.Image = CType(resources.GetObject("btnPoint.Image"), System.Drawing.Image)
        Me.btnPoint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnPoint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPoint.Name = "btnPoint"
        Me.btnPoint.Size = New System.Drawing.Size(73, 68)
        Me.btnPoint.Text = "Point Entry"
        Me.btnPoint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPoint.ToolTipText = "SMS List"
        '
        'btnPointList
        '
        Me.btnPointList.Enabled = False
        Me.btnPointList.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPointList.Image = CType(resources.GetObject("btnPointList.Image"), System.Drawing.Image)
        Me.btnPointList.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnPointList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPointList.Name = "btnPointList"
        Me.btnPointList.Size = New System.Drawing.Size(63, 68)
        Me.btnPointList.Text = "Point List"
        Me.btnPointList.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPointList.ToolTipText = "SMS List"
        '
        'btnSMS
        '
        Me.btnSMS.Enabled = False
        Me.btnSMS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSMS.Image = CType(resources.GetObject("btnSMS.Image"), System.Drawing.Image)
        Me.btnSMS.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSMS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSMS.Name = "btnSMS"
        Me.btnSMS.Size = New System.Drawing.Size(52, 68)
        Me.btnSMS.Text = "SMS"
        Me.btnSMS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSMS.ToolTipText = "SMS List"
        '
        'btnBirthday
        '
        Me.btnBirthday.Enabled = False
        Me.btnBirthday.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBirthday.Image = CType(resources.GetObject("btnBirthday.Image"), System.Drawing.Image)
        Me.btnBirthday.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnBirthday.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBirthday.Name = "btnBirthday"
        Me.btnBirthday.Size = New System.Drawing.Size(58, 68)
        Me.btnBirthday.Text = "Birthday"
        Me.btnBirthday.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBirthday.ToolTipText = "Birthday Reminder"
        '
        'btnReport
        '
        Me.btnReport.Enabled = False
        Me.btnReport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReport.Image = CType(resources.GetObject("btnReport.Image"), System.Drawing.Image)
        Me.btnReport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(52, 68)
        Me.btnReport.Text = "Report"
        Me.btnReport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnReport.ToolTipText = "Preview Report"
        '
        'btnSetting
        '
        Me.btnSetting.Enabled = False
        Me.btnSetting.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetting.Image = CType(resources.GetObject("btnSetting.Image"), System.Drawing.Image)
        Me.btnSetting.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSetting.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(52, 68)
        Me.btnSetting.Text = "Setting"
        Me.btnSetting.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSetting.ToolTipText = "System Setting"
        '
        'btnUser
        '
        Me.btnUser.Enabled = False
        Me.btnUser.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUser.Image = CType(resources.GetObject("btnUser.Image"), System.Drawing.Image)
        Me.btnUser.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnUser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUser.Name = "btnUser"
        Me.btnUser.Size = New System.Drawing.Size(52, 68)
        Me.btnUser.Text = "User"
        Me.btnUser.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnUser.ToolTipText = "Add/Edit User"
        '
        'btnAbout
        '
        Me.btnAbout.Enabled = False
        Me.btnAbout.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbout.Image = CType(resources.GetObject("btnAbout.Image"), System.Drawing.Image)
        Me.btnAbout.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(52, 68)
        Me.btnAbout.Text = "About"
        Me.btnAbout.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAbout.ToolTipText = "System Help"
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(52, 68)
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnExit.ToolTipText = "Exit Application"
        '
        'btnHelp
        '
        Me.btnHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 28)
        Me.btnHelp.Text = "ToolStripButton1"
        Me.btnHelp.ToolTipText = "Help"
        Me.btnHelp.Visible = False
        '
        'imgBtn
        '
        Me.imgBtn.ImageStream = CType(resources.GetObject("imgBtn.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgBtn.TransparentColor = System.Drawing.Color.Transparent
        Me.imgBtn.Images.SetKeyName(0, "Calendar.png")
        Me.imgBtn.Images.SetKeyName(1, "Close.png")
        Me.imgBtn.Images.SetKeyName(2, "Customer.png")
        Me.imgBtn.Images.SetKeyName(3, "Delete.png")
        Me.imgBtn.Images.SetKeyName(4, "Edit.png")
        Me.imgBtn.Images.SetKeyName(5, "exit.png")
        Me.imgBtn.Images.SetKeyName(6, "Information.png")
        Me.imgBtn.Images.SetKeyName(7, "Print.png")
        Me.imgBtn.Images.SetKeyName(8, "Refresh.png")
        Me.imgBtn.Images.SetKeyName(9, "Reminder.png")
        Me.imgBtn.Images.SetKeyName(10, "Report.png")
        Me.imgBtn.Images.SetKeyName(11, "Search.png")
        Me.imgBtn.Images.SetKeyName(12, "Settings.png")
        Me.imgBtn.Images.SetKeyName(13, "sms.png")
        Me.imgBtn.Images.SetKeyName(14, "User.png")
        Me.imgBtn.Images.SetKeyName(15, "Add.png")
        Me.imgBtn.Images.SetKeyName(16, "Birthday.png")
        Me.imgBtn.Images.SetKeyName(17, "Save.png")
        Me.imgBtn.Images.SetKeyName(18, "Message.png")
        Me.imgBtn.Images.SetKeyName(19, "Warning.png")
        Me.imgBtn.Images.SetKeyName(20, "Login.png")
        Me.imgBtn.Images.SetKeyName(21, "Key.png")
        Me.imgBtn.Images.SetKeyName(22, "Connect.png")
        '
        'mnuMain
        '
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(722, 24)
        Me.mnuMain.TabIndex = 2
        Me.mnuMain.Text = "MenuStrip1"
        Me.mnuMain.Visible = False
        '
        'stsMain
        '
        Me.stsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus})
        Me.stsMain.Location = New System.Drawing.Point(0, 659)
        Me.stsMain.Name = "stsMain"
        Me.stsMain.Size = New System.Drawing.Size(918, 22)
        Me.stsMain.TabIndex = 4
        Me.stsMain.Text = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(13, 17)
        Me.lblStatus.Text = "  "
        '
        'tmrStatus
        '
        Me.tmrStatus.Enabled = True
        Me.tmrStatus.Interval = 5000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(918, 681)
        Me.Controls.Add(Me.stsMain)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.mnuMain)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FIRST SMS APPLICATION"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.stsMain.ResumeLayout(False)
        Me.stsMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnCustomer As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSMS As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBirthday As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnReport As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSetting As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUser As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAbout As System.Windows.Forms.ToolStripButton
    Friend WithEvents imgBtn As System.Windows.Forms.ImageList
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents btnLanguage As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuEnglish As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChinese As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDisconnect As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnConnect As System.Windows.Forms.ToolStripButton
    Friend WithEvents stsMain As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tmrStatus As System.Windows.Forms.Timer
    Friend WithEvents btnPoint As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPointList As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnServices As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnProduct As System.Windows.Forms.ToolStripButton

End Class
