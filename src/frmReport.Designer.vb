<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReport))
        Me.pnlBtn = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.grpCustomer = New System.Windows.Forms.GroupBox
        Me.cboCity = New System.Windows.Forms.ComboBox
        Me.cboPostCode = New System.Windows.Forms.ComboBox
        Me.cboCountry = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.cboState = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkRefer = New System.Windows.Forms.CheckBox
        Me.cboReferBy = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.cboReligion = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboPreferLanguage = New System.Windows.Forms.ComboBox
        Me.cboRaces = New System.Windows.Forms.ComboBox
        Me.cboGender = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.grpSMS = New System.Windows.Forms.GroupBox
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkAll = New System.Windows.Forms.CheckBox
        Me.pnlDate = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.rdoRanking = New System.Windows.Forms.RadioButton
        Me.rdoCustomer = New System.Windows.Forms.RadioButton
        Me.rdoSMS = New System.Windows.Forms.RadioButton
        Me.pnlBtn.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpCustomer.SuspendLayout()
        Me.grpSMS.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBtn
        '
        Me.pnlBtn.Controls.Add(Me.btnClose)
        Me.pnlBtn.Controls.Add(Me.btnPrint)
        Me.pnlBtn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBtn.Location = New System.Drawing.Point(0, 445)
        Me.pnlBtn.Name = "pnlBtn"
        Me.pnlBtn.Size = New System.Drawing.Size(800, 50)
        Me.pnlBtn.TabIndex = 4
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(700, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 50)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPrint.Location = New System.Drawing.Point(600, 0)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(100, 50)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "Print"
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grpCustomer)
        Me.GroupBox1.Controls.Add(Me.grpSMS)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(800, 445)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Report Filtering"
        '
        'grpCustomer
        '
        Me.grpCustomer.Controls.Add(Me.cboCity)
        Me.grpCustomer.Controls.Add(Me.cboPostCode)
        Me.grpCustomer.Controls.Add(Me.cboCountry)
        Me.grpCustomer.Controls.Add(Me.Label34)
        Me.grpCustomer.Controls.Add(Me.Label35)
        Me.grpCustomer.Controls.Add(Me.cboState)
        Me.grpCustomer.Controls.Add(Me.Label28)
        Me.grpCustomer.Controls.Add(Me.Label27)
        Me.grpCustomer.Controls.Add(Me.Label26)
        Me.grpCustomer.Controls.Add(Me.Label12)
        Me.grpCustomer.Controls.Add(Me.Label11)
        Me.grpCustomer.Controls.Add(Me.Label10)
        Me.grpCustomer.Controls.Add(Me.chkRefer)
        Me.grpCustomer.Controls.Add(Me.cboReferBy)
        Me.grpCustomer.Controls.Add(Me.Label24)
        Me.grpCustomer.Controls.Add(Me.Label15)
        Me.grpCustomer.Controls.Add(Me.cboReligion)
        Me.grpCustomer.Controls.Add(Me.Label3)
        Me.grpCustomer.Controls.Add(Me.Label4)
        Me.grpCustomer.Controls.Add(Me.cboPreferLanguage)
        Me.grpCustomer.Controls.Add(Me.cboRaces)
        Me.grpCustomer.Controls.Add(Me.cboGender)
        Me.grpCustomer.Controls.Add(Me.Label30)
        Me.grpCustomer.Controls.Add(Me.Label23)
        Me.grpCustomer.Controls.Add(Me.Label19)
        Me.grpCustomer.Controls.Add(Me.Label14)
        Me.grpCustomer.Controls.Add(Me.Label13)
        Me.grpCustomer.Controls.Add(Me.Label5)
        Me.grpCustomer.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpCustomer.Location = New System.Drawing.Point(3, 172)
        Me.grpCustomer.Name = "grpCustomer"
        Me.grpCustomer.Size = New System.Drawing.Size(794, 236)
        Me.grpCustomer.TabIndex = 2
        Me.grpCustomer.TabStop = False
        Me.grpCustomer.Text = "Customer Report Details"
        Me.grpCustomer.Visible = False
        '
        'cboCity
        '
        Me.cboCity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCity.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCity.FormattingEnabled = True
        Me.cboCity.Location = New System.Drawing.Point(538, 51)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(200, 24)
        Me.cboCity.TabIndex = 13
        '
        'cboPostCode
        '
        Me.cboPostCode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboPostCode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPostCode.FormattingEnabled = True
        Me.cboPostCode.Location = New System.Drawing.Point(538, 21)
        Me.cboPostCode.Name = "cboPostCode"
        Me.cboPostCode.Size = New System.Drawing.Size(200, 24)
        Me.cboPostCode.TabIndex = 11
        '
        'cboCountry
        '
        Me.cboCountry.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCountry.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(538, 111)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(200, 24)
        Me.cboCountry.TabIndex = 17
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(520, 116)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(11, 16)
        Me.Label34.TabIndex = 272
        Me.Label34.Text = ":"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(400, 114)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(53, 16)
        Me.Label35.TabIndex = 271
        Me.Label35.Text = "Country"
        '
        'cboState
        '
        Me.cboState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(538, 81)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(200, 24)
        Me.cboState.TabIndex = 15
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(520, 84)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(11, 16)
        Me.Label28.TabIndex = 269
        Me.Label28.Text = ":"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(520, 54)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(11, 16)
        Me.Label27.TabIndex = 267
        Me.Label27.Text = ":"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(520, 24)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(11, 16)
        Me.Label26.TabIndex = 266
        Me.Label26.Text = ":"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(400, 84)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 16)
        Me.Label12.TabIndex = 264
        Me.Label12.Text = "State"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(400, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 16)
        Me.Label11.TabIndex = 263
        Me.Label11.Text = "City"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(400, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 16)
        Me.Label10.TabIndex = 262
        Me.Label10.Text = "Post Code"
        '
        'chkRefer
        '
        Me.chkRefer.AutoSize = True
        Me.chkRefer.Location = New System.Drawing.Point(354, 151)
        Me.chkRefer.Name = "chkRefer"
        Me.chkRefer.Size = New System.Drawing.Size(15, 14)
        Me.chkRefer.TabIndex = 59
        Me.chkRefer.UseVisualStyleBackColor = True
        '
        'cboReferBy
        '
        Me.cboReferBy.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboReferBy.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboReferBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReferBy.Enabled = False
        Me.cboReferBy.FormattingEnabled = True
        Me.cboReferBy.Location = New System.Drawing.Point(147, 141)
        Me.cboReferBy.Name = "cboReferBy"
        Me.cboReferBy.Size = New System.Drawing.Size(200, 24)
        Me.cboReferBy.TabIndex = 7
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(126, 146)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(11, 16)
        Me.Label24.TabIndex = 61
        Me.Label24.Text = ":"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 146)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 16)
        Me.Label15.TabIndex = 60
        Me.Label15.Text = "Refer By"
        '
        'cboReligion
        '
        Me.cboReligion.FormattingEnabled = True
        Me.cboReligion.Location = New System.Drawing.Point(148, 81)
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.Size = New System.Drawing.Size(200, 24)
        Me.cboReligion.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(131, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 16)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = ":"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 16)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Religion"
        '
        'cboPreferLanguage
        '
        Me.cboPreferLanguage.FormattingEnabled = True
        Me.cboPreferLanguage.Location = New System.Drawing.Point(147, 111)
        Me.cboPreferLanguage.Name = "cboPreferLanguage"
        Me.cboPreferLanguage.Size = New System.Drawing.Size(201, 24)
        Me.cboPreferLanguage.TabIndex = 6
        '
        'cboRaces
        '
        Me.cboRaces.FormattingEnabled = True
        Me.cboRaces.Location = New System.Drawing.Point(147, 51)
        Me.cboRaces.Name = "cboRaces"
        Me.cboRaces.Size = New System.Drawing.Size(200, 24)
        Me.cboRaces.TabIndex = 3
        '
        'cboGender
        '
        Me.cboGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGender.FormattingEnabled = True
        Me.cboGender.Location = New System.Drawing.Point(147, 21)
        Me.cboGender.Name = "cboGender"
        Me.cboGender.Size = New System.Drawing.Size(200, 24)
        Me.cboGender.TabIndex = 1
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(125, 114)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(11, 16)
        Me.Label30.TabIndex = 55
        Me.Label30.Text = ":"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(130, 54)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(11, 16)
        Me.Label23.TabIndex = 54
        Me.Label23.Text = ":"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(129, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(11, 16)
        Me.Label19.TabIndex = 52
        Me.Label19.Text = ":"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 114)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 16)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Prefer Language"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 16)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "Races"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 16)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "Gender"
        '
        'grpSMS
        '
        Me.grpSMS.Controls.Add(Me.cboStatus)
        Me.grpSMS.Controls.Add(Me.Label32)
        Me.grpSMS.Controls.Add(Me.Label33)
        Me.grpSMS.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpSMS.Location = New System.Drawing.Point(3, 108)
        Me.grpSMS.Name = "grpSMS"
        Me.grpSMS.Size = New System.Drawing.Size(794, 64)
        Me.grpSMS.TabIndex = 1
        Me.grpSMS.TabStop = False
        Me.grpSMS.Text = "SMS Report Details"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"All", "SUCCESS", "FAIL"})
        Me.cboStatus.Location = New System.Drawing.Point(147, 27)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(200, 24)
        Me.cboStatus.TabIndex = 46
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(130, 30)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(11, 16)
        Me.Label32.TabIndex = 48
        Me.Label32.Text = ":"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(11, 30)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(45, 16)
        Me.Label33.TabIndex = 47
        Me.Label33.Text = "Status"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkAll)
        Me.Panel1.Controls.Add(Me.pnlDate)
        Me.Panel1.Controls.Add(Me.rdoRanking)
        Me.Panel1.Controls.Add(Me.rdoCustomer)
        Me.Panel1.Controls.Add(Me.rdoSMS)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(794, 90)
        Me.Panel1.TabIndex = 0
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.Checked = True
        Me.chkAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAll.Location = New System.Drawing.Point(516, 57)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(15, 14)
        Me.chkAll.TabIndex = 60
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'pnlDate
        '
        Me.pnlDate.Controls.Add(Me.Label2)
        Me.pnlDate.Controls.Add(Me.dtpFrom)
        Me.pnlDate.Controls.Add(Me.Label17)
        Me.pnlDate.Controls.Add(Me.Label1)
        Me.pnlDate.Controls.Add(Me.dtpTo)
        Me.pnlDate.Enabled = False
        Me.pnlDate.Location = New System.Drawing.Point(6, 45)
        Me.pnlDate.Name = "pnlDate"
        Me.pnlDate.Size = New System.Drawing.Size(504, 36)
        Me.pnlDate.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Date From"
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "dd/MMM/yyyy"
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(142, 7)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(151, 22)
        Me.dtpFrom.TabIndex = 19
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(124, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(11, 16)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = ":"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(301, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 16)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "To :"
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = "dd/MMM/yyyy"
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(340, 7)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(151, 22)
        Me.dtpTo.TabIndex = 21
        '
        'rdoRanking
        '
        Me.rdoRanking.AutoSize = True
        Me.rdoRanking.Location = New System.Drawing.Point(344, 19)
        Me.rdoRanking.Name = "rdoRanking"
        Me.rdoRanking.Size = New System.Drawing.Size(120, 20)
        Me.rdoRanking.TabIndex = 2
        Me.rdoRanking.Text = "Ranking Report"
        Me.rdoRanking.UseVisualStyleBackColor = True
        '
        'rdoCustomer
        '
        Me.rdoCustomer.AutoSize = True
        Me.rdoCustomer.Location = New System.Drawing.Point(170, 19)
        Me.rdoCustomer.Name = "rdoCustomer"
        Me.rdoCustomer.Size = New System.Drawing.Size(127, 20)
        Me.rdoCustomer.TabIndex = 1
        Me.rdoCustomer.Text = "Customer Report"
        Me.rdoCustomer.UseVisualStyleBackColor = True
        '
        'rdoSMS
        '
        Me.rdoSMS.AutoSize = True
        Me.rdoSMS.Checked = True
        Me.rdoSMS.Location = New System.Drawing.Point(20, 19)
        Me.rdoSMS.Name = "rdoSMS"
        Me.rdoSMS.Size = New System.Drawing.Size(99, 20)
        Me.rdoSMS.TabIndex = 0
        Me.rdoSMS.TabStop = True
        Me.rdoSMS.Text = "SMS Report"
        Me.rdoSMS.UseVisualStyleBackColor = True
        '
        'frmReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 495)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlBtn)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmReport"
        Me.Text = "Report"
        Me.pnlBtn.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.grpCustomer.ResumeLayout(False)
        Me.grpCustomer.PerformLayout()
        Me.grpSMS.ResumeLayout(False)
        Me.grpSMS.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlDate.ResumeLayout(False)
        Me.pnlDate.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBtn As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpCustomer As System.Windows.Forms.GroupBox
    Friend WithEvents grpSMS As System.Windows.Forms.GroupBox
    Friend WithEvents rdoCustomer As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSMS As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cboReligion As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboPreferLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents cboRaces As System.Windows.Forms.ComboBox
    Friend WithEvents cboGender As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkRefer As System.Windows.Forms.CheckBox
    Friend WithEvents cboReferBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents cboPostCode As System.Windows.Forms.ComboBox
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents rdoRanking As System.Windows.Forms.RadioButton
    Friend WithEvents pnlDate As System.Windows.Forms.Panel
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
End Class
