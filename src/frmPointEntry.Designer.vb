<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPointEntry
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCustomerName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCardID = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCurPoint = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtpPointDate = New System.Windows.Forms.DateTimePicker
        Me.rbCollect = New System.Windows.Forms.RadioButton
        Me.rbRedeem = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboServices = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtServicesPoint = New System.Windows.Forms.TextBox
        Me.btnAddServices = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboProduct = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtProductPoint = New System.Windows.Forms.TextBox
        Me.btnAddProduct = New System.Windows.Forms.Button
        Me.lvwList = New System.Windows.Forms.ListView
        Me.btnRemove = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblServicesPoint = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblProductPoint = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblPointTotal = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.pnlBtn = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlBtn.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtCustomerName)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtCardID)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtCurPoint)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(616, 118)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Customer Details"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Customer Name"
        '
        'txtCustomerName
        '
        Me.txtCustomerName.Location = New System.Drawing.Point(140, 23)
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.ReadOnly = True
        Me.txtCustomerName.Size = New System.Drawing.Size(464, 22)
        Me.txtCustomerName.TabIndex = 1
        Me.txtCustomerName.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Card ID"
        '
        'txtCardID
        '
        Me.txtCardID.Location = New System.Drawing.Point(140, 53)
        Me.txtCardID.Name = "txtCardID"
        Me.txtCardID.ReadOnly = True
        Me.txtCardID.Size = New System.Drawing.Size(220, 22)
        Me.txtCardID.TabIndex = 3
        Me.txtCardID.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Current Point"
        '
        'txtCurPoint
        '
        Me.txtCurPoint.Location = New System.Drawing.Point(140, 83)
        Me.txtCurPoint.Name = "txtCurPoint"
        Me.txtCurPoint.ReadOnly = True
        Me.txtCurPoint.Size = New System.Drawing.Size(120, 22)
        Me.txtCurPoint.TabIndex = 5
        Me.txtCurPoint.TabStop = False
        Me.txtCurPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.dtpPointDate)
        Me.GroupBox2.Controls.Add(Me.rbCollect)
        Me.GroupBox2.Controls.Add(Me.rbRedeem)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.cboServices)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtServicesPoint)
        Me.GroupBox2.Controls.Add(Me.btnAddServices)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cboProduct)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtProductPoint)
        Me.GroupBox2.Controls.Add(Me.btnAddProduct)
        Me.GroupBox2.Controls.Add(Me.lvwList)
        Me.GroupBox2.Controls.Add(Me.btnRemove)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.lblServicesPoint)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.lblProductPoint)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.lblPointTotal)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtRemarks)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 132)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(616, 372)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Point Details"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Date"
        '
        'dtpPointDate
        '
        Me.dtpPointDate.CustomFormat = "dd/MMM/yyyy"
        Me.dtpPointDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPointDate.Location = New System.Drawing.Point(140, 23)
        Me.dtpPointDate.Name = "dtpPointDate"
        Me.dtpPointDate.Size = New System.Drawing.Size(140, 22)
        Me.dtpPointDate.TabIndex = 1
        '
        'rbCollect
        '
        Me.rbCollect.AutoSize = True
        Me.rbCollect.Checked = True
        Me.rbCollect.Location = New System.Drawing.Point(320, 24)
        Me.rbCollect.Name = "rbCollect"
        Me.rbCollect.Size = New System.Drawing.Size(104, 20)
        Me.rbCollect.TabIndex = 2
        Me.rbCollect.TabStop = True
        Me.rbCollect.Text = "Collect Point"
        Me.rbCollect.UseVisualStyleBackColor = True
        '
        'rbRedeem
        '
        Me.rbRedeem.AutoSize = True
        Me.rbRedeem.Location = New System.Drawing.Point(460, 24)
        Me.rbRedeem.Name = "rbRedeem"
        Me.rbRedeem.Size = New System.Drawing.Size(112, 20)
        Me.rbRedeem.TabIndex = 3
        Me.rbRedeem.Text = "Redeem Point"
        Me.rbRedeem.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Services"
        '
        'cboServices
        '
        Me.cboServices.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboServices.FormattingEnabled = True
        Me.cboServices.Location = New System.Drawing.Point(140, 57)
        Me.cboServices.Name = "cboServices"
        Me.cboServices.Size = New System.Drawing.Size(280, 24)
        Me.cboServices.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(428, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Point"
        '
        'txtServicesPoint
        '
        Me.txtServicesPoint.Location = New System.Drawing.Point(474, 57)
        Me.txtServicesPoint.MaxLength = 10
        Me.txtServicesPoint.Name = "txtServicesPoint"
        Me.txtServicesPoint.Size = New System.Drawing.Size(60, 22)
        Me.txtServicesPoint.TabIndex = 7
        Me.txtServicesPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAddServices
        '
        Me.btnAddServices.Location = New System.Drawing.Point(540, 55)
        Me.btnAddServices.Name = "btnAddServices"
        Me.btnAddServices.Size = New System.Drawing.Size(64, 27)
        Me.btnAddServices.TabIndex = 8
        Me.btnAddServices.Text = "Add"
        Me.btnAddServices.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddServices.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 16)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Product"
        '
        'cboProduct
        '
        Me.cboProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProduct.FormattingEnabled = True
        Me.cboProduct.Location = New System.Drawing.Point(140, 91)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(280, 24)
        Me.cboProduct.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(428, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 16)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Point"
        '
        'txtProductPoint
        '
        Me.txtProductPoint.Location = New System.Drawing.Point(474, 91)
        Me.txtProductPoint.MaxLength = 10
        Me.txtProductPoint.Name = "txtProductPoint"
        Me.txtProductPoint.Size = New System.Drawing.Size(60, 22)
        Me.txtProductPoint.TabIndex = 12
        Me.txtProductPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAddProduct
        '
        Me.btnAddProduct.Location = New System.Drawing.Point(540, 89)
        Me.btnAddProduct.Name = "btnAddProduct"
        Me.btnAddProduct.Size = New System.Drawing.Size(64, 27)
        Me.btnAddProduct.TabIndex = 13
        Me.btnAddProduct.Text = "Add"
        Me.btnAddProduct.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddProduct.UseVisualStyleBackColor = True
        '
        'lvwList
        '
        Me.lvwList.Location = New System.Drawing.Point(12, 126)
        Me.lvwList.Name = "lvwList"
        Me.lvwList.Size = New System.Drawing.Size(592, 166)
        Me.lvwList.TabIndex = 14
        Me.lvwList.UseCompatibleStateImageBehavior = False
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(12, 298)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(90, 27)
        Me.btnRemove.TabIndex = 15
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(116, 304)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 16)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Services Point"
        '
        'lblServicesPoint
        '
        Me.lblServicesPoint.AutoSize = True
        Me.lblServicesPoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServicesPoint.Location = New System.Drawing.Point(216, 304)
        Me.lblServicesPoint.Name = "lblServicesPoint"
        Me.lblServicesPoint.Size = New System.Drawing.Size(15, 16)
        Me.lblServicesPoint.TabIndex = 17
        Me.lblServicesPoint.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(276, 304)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 16)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Product Point"
        '
        'lblProductPoint
        '
        Me.lblProductPoint.AutoSize = True
        Me.lblProductPoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductPoint.Location = New System.Drawing.Point(368, 304)
        Me.lblProductPoint.Name = "lblProductPoint"
        Me.lblProductPoint.Size = New System.Drawing.Size(15, 16)
        Me.lblProductPoint.TabIndex = 19
        Me.lblProductPoint.Text = "0"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(440, 304)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 16)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Point Total"
        '
        'lblPointTotal
        '
        Me.lblPointTotal.AutoSize = True
        Me.lblPointTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPointTotal.ForeColor = System.Drawing.Color.Red
        Me.lblPointTotal.Location = New System.Drawing.Point(520, 304)
        Me.lblPointTotal.Name = "lblPointTotal"
        Me.lblPointTotal.Size = New System.Drawing.Size(15, 16)
        Me.lblPointTotal.TabIndex = 21
        Me.lblPointTotal.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 338)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 16)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Remarks"
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(140, 335)
        Me.txtRemarks.MaxLength = 255
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(464, 22)
        Me.txtRemarks.TabIndex = 23
        '
        'pnlBtn
        '
        Me.pnlBtn.Controls.Add(Me.btnClose)
        Me.pnlBtn.Controls.Add(Me.btnSave)
        Me.pnlBtn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBtn.Location = New System.Drawing.Point(0, 512)
        Me.pnlBtn.Name = "pnlBtn"
        Me.pnlBtn.Size = New System.Drawing.Size(640, 60)
        Me.pnlBtn.TabIndex = 2
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(0, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(120, 60)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(520, 0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(120, 60)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'frmPointEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 572)
        Me.Controls.Add(Me.pnlBtn)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPointEntry"
        Me.Text = "Point Entry"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnlBtn.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCardID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCurPoint As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpPointDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbCollect As System.Windows.Forms.RadioButton
    Friend WithEvents rbRedeem As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboServices As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtServicesPoint As System.Windows.Forms.TextBox
    Friend WithEvents btnAddServices As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboProduct As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtProductPoint As System.Windows.Forms.TextBox
    Friend WithEvents btnAddProduct As System.Windows.Forms.Button
    Friend WithEvents lvwList As System.Windows.Forms.ListView
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblServicesPoint As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblProductPoint As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblPointTotal As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents pnlBtn As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
