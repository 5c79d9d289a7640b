<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountMaster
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccountMaster))
        Me.grpAccount = New System.Windows.Forms.GroupBox()
        Me.txtDrCr = New System.Windows.Forms.TextBox()
        Me.mtbTINCSTDate = New System.Windows.Forms.MaskedTextBox()
        Me.mtbTINDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblAccGroup = New System.Windows.Forms.Label()
        Me.grdAccGroup = New Laboratory.gridtxt1()
        Me.lblIsActive = New System.Windows.Forms.Label()
        Me.lblTINCST = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CmbIsActive = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTINCST = New System.Windows.Forms.TextBox()
        Me.lblPAN = New System.Windows.Forms.Label()
        Me.txtPhoneNo = New System.Windows.Forms.TextBox()
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtAlias = New System.Windows.Forms.TextBox()
        Me.lblAlias = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtMobileNo = New System.Windows.Forms.TextBox()
        Me.lblMobileNo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTIN = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTIN = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.lblAccountId = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblmode = New System.Windows.Forms.Label()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.pnlSearch = New System.Windows.Forms.Panel()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.grpAccount.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpAccount
        '
        Me.grpAccount.Controls.Add(Me.txtDrCr)
        Me.grpAccount.Controls.Add(Me.mtbTINCSTDate)
        Me.grpAccount.Controls.Add(Me.mtbTINDate)
        Me.grpAccount.Controls.Add(Me.Label19)
        Me.grpAccount.Controls.Add(Me.lblAccGroup)
        Me.grpAccount.Controls.Add(Me.grdAccGroup)
        Me.grpAccount.Controls.Add(Me.lblIsActive)
        Me.grpAccount.Controls.Add(Me.lblTINCST)
        Me.grpAccount.Controls.Add(Me.Label15)
        Me.grpAccount.Controls.Add(Me.CmbIsActive)
        Me.grpAccount.Controls.Add(Me.Label12)
        Me.grpAccount.Controls.Add(Me.txtTINCST)
        Me.grpAccount.Controls.Add(Me.lblPAN)
        Me.grpAccount.Controls.Add(Me.txtPhoneNo)
        Me.grpAccount.Controls.Add(Me.txtPAN)
        Me.grpAccount.Controls.Add(Me.Label14)
        Me.grpAccount.Controls.Add(Me.lblPhone)
        Me.grpAccount.Controls.Add(Me.Label6)
        Me.grpAccount.Controls.Add(Me.Label11)
        Me.grpAccount.Controls.Add(Me.txtAlias)
        Me.grpAccount.Controls.Add(Me.lblAlias)
        Me.grpAccount.Controls.Add(Me.Label10)
        Me.grpAccount.Controls.Add(Me.txtMobileNo)
        Me.grpAccount.Controls.Add(Me.lblMobileNo)
        Me.grpAccount.Controls.Add(Me.Label3)
        Me.grpAccount.Controls.Add(Me.Label8)
        Me.grpAccount.Controls.Add(Me.Label5)
        Me.grpAccount.Controls.Add(Me.txtTIN)
        Me.grpAccount.Controls.Add(Me.Label4)
        Me.grpAccount.Controls.Add(Me.Label2)
        Me.grpAccount.Controls.Add(Me.lblTIN)
        Me.grpAccount.Controls.Add(Me.txtEmail)
        Me.grpAccount.Controls.Add(Me.txtAddress)
        Me.grpAccount.Controls.Add(Me.txtName)
        Me.grpAccount.Controls.Add(Me.txtId)
        Me.grpAccount.Controls.Add(Me.lblAccountId)
        Me.grpAccount.Controls.Add(Me.lblEmail)
        Me.grpAccount.Controls.Add(Me.lblAddress)
        Me.grpAccount.Controls.Add(Me.lblName)
        Me.grpAccount.Location = New System.Drawing.Point(3, 5)
        Me.grpAccount.Name = "grpAccount"
        Me.grpAccount.Size = New System.Drawing.Size(458, 401)
        Me.grpAccount.TabIndex = 0
        Me.grpAccount.TabStop = False
        Me.grpAccount.Text = "Account Details"
        '
        'txtDrCr
        '
        Me.txtDrCr.Location = New System.Drawing.Point(9, 176)
        Me.txtDrCr.Name = "txtDrCr"
        Me.txtDrCr.Size = New System.Drawing.Size(65, 20)
        Me.txtDrCr.TabIndex = 15
        Me.txtDrCr.Visible = False
        '
        'mtbTINCSTDate
        '
        Me.mtbTINCSTDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mtbTINCSTDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mtbTINCSTDate.Location = New System.Drawing.Point(237, 308)
        Me.mtbTINCSTDate.Mask = "00/00/0000"
        Me.mtbTINCSTDate.Name = "mtbTINCSTDate"
        Me.mtbTINCSTDate.Size = New System.Drawing.Size(85, 22)
        Me.mtbTINCSTDate.TabIndex = 32
        Me.mtbTINCSTDate.ValidatingType = GetType(Date)
        '
        'mtbTINDate
        '
        Me.mtbTINDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mtbTINDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mtbTINDate.Location = New System.Drawing.Point(237, 281)
        Me.mtbTINDate.Mask = "00/00/0000"
        Me.mtbTINDate.Name = "mtbTINDate"
        Me.mtbTINDate.Size = New System.Drawing.Size(85, 22)
        Me.mtbTINDate.TabIndex = 28
        Me.mtbTINDate.ValidatingType = GetType(Date)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(103, 102)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(11, 13)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = ":"
        '
        'lblAccGroup
        '
        Me.lblAccGroup.BackColor = System.Drawing.Color.Transparent
        Me.lblAccGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccGroup.ForeColor = System.Drawing.Color.Navy
        Me.lblAccGroup.Location = New System.Drawing.Point(6, 98)
        Me.lblAccGroup.Name = "lblAccGroup"
        Me.lblAccGroup.Size = New System.Drawing.Size(108, 20)
        Me.lblAccGroup.TabIndex = 9
        Me.lblAccGroup.Text = "Account Group"
        Me.lblAccGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdAccGroup
        '
        Me.grdAccGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grdAccGroup.CheckValue = False
        Me.grdAccGroup.DbQuery = Nothing
        Me.grdAccGroup.HelpFrm = Nothing
        Me.grdAccGroup.Location = New System.Drawing.Point(119, 98)
        Me.grdAccGroup.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.grdAccGroup.Name = "grdAccGroup"
        Me.grdAccGroup.Size = New System.Drawing.Size(334, 20)
        Me.grdAccGroup.TabIndex = 11
        Me.grdAccGroup.TabNm = Nothing
        Me.grdAccGroup.TxtBkCo = System.Drawing.Color.Empty
        Me.grdAccGroup.TxtSeBkCo = System.Drawing.Color.Empty
        '
        'lblIsActive
        '
        Me.lblIsActive.AutoSize = True
        Me.lblIsActive.BackColor = System.Drawing.Color.Transparent
        Me.lblIsActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIsActive.ForeColor = System.Drawing.Color.Navy
        Me.lblIsActive.Location = New System.Drawing.Point(6, 377)
        Me.lblIsActive.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblIsActive.Name = "lblIsActive"
        Me.lblIsActive.Size = New System.Drawing.Size(43, 13)
        Me.lblIsActive.TabIndex = 36
        Me.lblIsActive.Text = "Active"
        '
        'lblTINCST
        '
        Me.lblTINCST.BackColor = System.Drawing.Color.Transparent
        Me.lblTINCST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTINCST.ForeColor = System.Drawing.Color.Navy
        Me.lblTINCST.Location = New System.Drawing.Point(6, 307)
        Me.lblTINCST.Name = "lblTINCST"
        Me.lblTINCST.Size = New System.Drawing.Size(84, 20)
        Me.lblTINCST.TabIndex = 29
        Me.lblTINCST.Text = "TIN CST"
        Me.lblTINCST.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(103, 377)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(11, 13)
        Me.Label15.TabIndex = 37
        Me.Label15.Text = ":"
        '
        'CmbIsActive
        '
        Me.CmbIsActive.AccessibleDescription = ""
        Me.CmbIsActive.AccessibleName = ""
        Me.CmbIsActive.FormattingEnabled = True
        Me.CmbIsActive.Items.AddRange(New Object() {"YES", "No"})
        Me.CmbIsActive.Location = New System.Drawing.Point(120, 373)
        Me.CmbIsActive.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CmbIsActive.Name = "CmbIsActive"
        Me.CmbIsActive.Size = New System.Drawing.Size(72, 21)
        Me.CmbIsActive.TabIndex = 38
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(103, 234)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(11, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = ":"
        '
        'txtTINCST
        '
        Me.txtTINCST.Location = New System.Drawing.Point(120, 307)
        Me.txtTINCST.Name = "txtTINCST"
        Me.txtTINCST.Size = New System.Drawing.Size(111, 20)
        Me.txtTINCST.TabIndex = 31
        '
        'lblPAN
        '
        Me.lblPAN.BackColor = System.Drawing.Color.Transparent
        Me.lblPAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPAN.ForeColor = System.Drawing.Color.Navy
        Me.lblPAN.Location = New System.Drawing.Point(6, 332)
        Me.lblPAN.Name = "lblPAN"
        Me.lblPAN.Size = New System.Drawing.Size(84, 20)
        Me.lblPAN.TabIndex = 33
        Me.lblPAN.Text = "PAN"
        Me.lblPAN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPhoneNo
        '
        Me.txtPhoneNo.Location = New System.Drawing.Point(120, 230)
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.txtPhoneNo.Size = New System.Drawing.Size(333, 20)
        Me.txtPhoneNo.TabIndex = 21
        '
        'txtPAN
        '
        Me.txtPAN.Location = New System.Drawing.Point(120, 332)
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(111, 20)
        Me.txtPAN.TabIndex = 35
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(103, 311)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(11, 13)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = ":"
        '
        'lblPhone
        '
        Me.lblPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.ForeColor = System.Drawing.Color.Navy
        Me.lblPhone.Location = New System.Drawing.Point(6, 230)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(84, 20)
        Me.lblPhone.TabIndex = 19
        Me.lblPhone.Text = "Phone"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(103, 336)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 13)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = ":"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(103, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(11, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = ":"
        '
        'txtAlias
        '
        Me.txtAlias.Location = New System.Drawing.Point(120, 70)
        Me.txtAlias.Name = "txtAlias"
        Me.txtAlias.Size = New System.Drawing.Size(333, 20)
        Me.txtAlias.TabIndex = 8
        '
        'lblAlias
        '
        Me.lblAlias.BackColor = System.Drawing.Color.Transparent
        Me.lblAlias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlias.ForeColor = System.Drawing.Color.Navy
        Me.lblAlias.Location = New System.Drawing.Point(6, 70)
        Me.lblAlias.Name = "lblAlias"
        Me.lblAlias.Size = New System.Drawing.Size(84, 20)
        Me.lblAlias.TabIndex = 6
        Me.lblAlias.Text = "Alias"
        Me.lblAlias.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(103, 209)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(11, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = ":"
        '
        'txtMobileNo
        '
        Me.txtMobileNo.Location = New System.Drawing.Point(120, 205)
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(333, 20)
        Me.txtMobileNo.TabIndex = 18
        '
        'lblMobileNo
        '
        Me.lblMobileNo.BackColor = System.Drawing.Color.Transparent
        Me.lblMobileNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobileNo.ForeColor = System.Drawing.Color.Navy
        Me.lblMobileNo.Location = New System.Drawing.Point(6, 205)
        Me.lblMobileNo.Name = "lblMobileNo"
        Me.lblMobileNo.Size = New System.Drawing.Size(84, 20)
        Me.lblMobileNo.TabIndex = 16
        Me.lblMobileNo.Text = "Mobile No."
        Me.lblMobileNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(103, 286)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 13)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = ":"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(103, 260)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = ":"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(103, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = ":"
        '
        'txtTIN
        '
        Me.txtTIN.Location = New System.Drawing.Point(120, 282)
        Me.txtTIN.Name = "txtTIN"
        Me.txtTIN.Size = New System.Drawing.Size(111, 20)
        Me.txtTIN.TabIndex = 27
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(103, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = ":"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(103, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = ":"
        '
        'lblTIN
        '
        Me.lblTIN.BackColor = System.Drawing.Color.Transparent
        Me.lblTIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTIN.ForeColor = System.Drawing.Color.Navy
        Me.lblTIN.Location = New System.Drawing.Point(6, 282)
        Me.lblTIN.Name = "lblTIN"
        Me.lblTIN.Size = New System.Drawing.Size(51, 20)
        Me.lblTIN.TabIndex = 25
        Me.lblTIN.Text = "TIN"
        Me.lblTIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(120, 256)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(333, 20)
        Me.txtEmail.TabIndex = 24
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(119, 124)
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(333, 72)
        Me.txtAddress.TabIndex = 14
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(120, 45)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(333, 20)
        Me.txtName.TabIndex = 5
        '
        'txtId
        '
        Me.txtId.Enabled = False
        Me.txtId.Location = New System.Drawing.Point(120, 20)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(72, 20)
        Me.txtId.TabIndex = 2
        '
        'lblAccountId
        '
        Me.lblAccountId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccountId.ForeColor = System.Drawing.Color.Navy
        Me.lblAccountId.Location = New System.Drawing.Point(6, 20)
        Me.lblAccountId.Name = "lblAccountId"
        Me.lblAccountId.Size = New System.Drawing.Size(84, 20)
        Me.lblAccountId.TabIndex = 0
        Me.lblAccountId.Text = "Account Id"
        Me.lblAccountId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEmail
        '
        Me.lblEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ForeColor = System.Drawing.Color.Navy
        Me.lblEmail.Location = New System.Drawing.Point(6, 256)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(84, 20)
        Me.lblEmail.TabIndex = 22
        Me.lblEmail.Text = "Email"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddress
        '
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.ForeColor = System.Drawing.Color.Navy
        Me.lblAddress.Location = New System.Drawing.Point(6, 124)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(84, 20)
        Me.lblAddress.TabIndex = 12
        Me.lblAddress.Text = "Address"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.Navy
        Me.lblName.Location = New System.Drawing.Point(6, 45)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(84, 20)
        Me.lblName.TabIndex = 3
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Navy
        Me.lblTitle.Image = My.Resources.Resources.titbar1
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(756, 30)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Account Master"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblmode
        '
        Me.lblmode.AutoSize = True
        Me.lblmode.Location = New System.Drawing.Point(476, 9)
        Me.lblmode.Name = "lblmode"
        Me.lblmode.Size = New System.Drawing.Size(25, 13)
        Me.lblmode.TabIndex = 1
        Me.lblmode.Text = "INS"
        Me.lblmode.Visible = False
        '
        'btnNew
        '
        Me.btnNew.BackgroundImage = CType(resources.GetObject("btnNew.BackgroundImage"), System.Drawing.Image)
        Me.btnNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Location = New System.Drawing.Point(47, 417)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(71, 29)
        Me.btnNew.TabIndex = 2
        Me.btnNew.Text = "&NEW"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.BackgroundImage = CType(resources.GetObject("btnDelete.BackgroundImage"), System.Drawing.Image)
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(290, 417)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(71, 29)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "&DELETE"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.BackgroundImage = CType(resources.GetObject("btnSearch.BackgroundImage"), System.Drawing.Image)
        Me.btnSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Location = New System.Drawing.Point(209, 417)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(71, 29)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Text = "S&EARCH"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.BackgroundImage = CType(resources.GetObject("btnExit.BackgroundImage"), System.Drawing.Image)
        Me.btnExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(371, 417)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(71, 29)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "E&XIT"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.BackgroundImage = CType(resources.GetObject("btnSave.BackgroundImage"), System.Drawing.Image)
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(128, 417)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(71, 29)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&SAVE"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'pnlSearch
        '
        Me.pnlSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSearch.Controls.Add(Me.dgv1)
        Me.pnlSearch.Location = New System.Drawing.Point(474, 35)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(276, 454)
        Me.pnlSearch.TabIndex = 20
        '
        'dgv1
        '
        Me.dgv1.BackgroundColor = System.Drawing.Color.White
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Location = New System.Drawing.Point(2, 2)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(270, 447)
        Me.dgv1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.grpAccount)
        Me.Panel2.Controls.Add(Me.btnSave)
        Me.Panel2.Controls.Add(Me.btnExit)
        Me.Panel2.Controls.Add(Me.btnNew)
        Me.Panel2.Controls.Add(Me.btnSearch)
        Me.Panel2.Controls.Add(Me.btnDelete)
        Me.Panel2.Location = New System.Drawing.Point(4, 35)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(467, 455)
        Me.Panel2.TabIndex = 2
        '
        'frmAccountMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(753, 495)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlSearch)
        Me.Controls.Add(Me.lblmode)
        Me.Controls.Add(Me.lblTitle)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccountMaster"
        Me.grpAccount.ResumeLayout(False)
        Me.grpAccount.PerformLayout()
        Me.pnlSearch.ResumeLayout(False)
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents btnNew As System.Windows.Forms.Button
    Private WithEvents btnDelete As System.Windows.Forms.Button
    Private WithEvents btnSearch As System.Windows.Forms.Button
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents btnSave As System.Windows.Forms.Button
    Private WithEvents grpAccount As System.Windows.Forms.GroupBox
    Private WithEvents txtEmail As System.Windows.Forms.TextBox
    Private WithEvents txtPAN As System.Windows.Forms.TextBox
    Private WithEvents txtAddress As System.Windows.Forms.TextBox
    Private WithEvents txtName As System.Windows.Forms.TextBox
    Private WithEvents txtId As System.Windows.Forms.TextBox
    Private WithEvents lblAccountId As System.Windows.Forms.Label
    Private WithEvents lblEmail As System.Windows.Forms.Label
    Private WithEvents lblPAN As System.Windows.Forms.Label
    Private WithEvents lblAddress As System.Windows.Forms.Label
    Private WithEvents lblName As System.Windows.Forms.Label
    Private WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblmode As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents txtTIN As System.Windows.Forms.TextBox
    Private WithEvents lblTIN As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents txtMobileNo As System.Windows.Forms.TextBox
    Private WithEvents lblMobileNo As System.Windows.Forms.Label
    Private WithEvents pnlSearch As System.Windows.Forms.Panel
    Private WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents txtAlias As System.Windows.Forms.TextBox
    Private WithEvents lblAlias As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents txtPhoneNo As System.Windows.Forms.TextBox
    Private WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents txtTINCST As System.Windows.Forms.TextBox
    Private WithEvents lblTINCST As System.Windows.Forms.Label
    Private WithEvents lblIsActive As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents CmbIsActive As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents grdAccGroup As Laboratory.gridtxt1
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Private WithEvents lblAccGroup As System.Windows.Forms.Label
    Friend WithEvents mtbTINCSTDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbTINDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDrCr As System.Windows.Forms.TextBox

End Class
