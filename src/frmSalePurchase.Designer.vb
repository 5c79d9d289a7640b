Partial Class frmSalePurchase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalePurchase))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblBookName = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblPartyName = New System.Windows.Forms.Label()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.txtPieces = New System.Windows.Forms.TextBox()
        Me.txtQuantity = New System.Windows.Forms.TextBox()
        Me.cmbRatePer = New System.Windows.Forms.ComboBox()
        Me.txtItem = New System.Windows.Forms.TextBox()
        Me.grdUnit = New Laboratory.gridtxt1()
        Me.grdItemName = New Laboratory.gridtxt1()
        Me.grdItemCode = New Laboratory.gridtxt1()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.txtNet = New System.Windows.Forms.TextBox()
        Me.lblNet = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtGross = New System.Windows.Forms.TextBox()
        Me.lblGross = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTaxSetting = New System.Windows.Forms.TextBox()
        Me.dgvTaxSetting = New System.Windows.Forms.DataGridView()
        Me.TaxSR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Oper = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Percentage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Formula = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RoundOff = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdDayBook = New Laboratory.gridtxt1()
        Me.grdParty = New Laboratory.gridtxt1()
        Me.dgvItem = New System.Windows.Forms.DataGridView()
        Me.Sr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pieces = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RatePer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CalculativeAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiscPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiscAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GSTPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GSTAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dtpChallanDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpBillDate = New System.Windows.Forms.DateTimePicker()
        Me.txtChallanNo = New System.Windows.Forms.TextBox()
        Me.txtBillNo = New System.Windows.Forms.TextBox()
        Me.lblChallanDate = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblChallanNo = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblBillDate = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblBillNo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlSearch = New System.Windows.Forms.Panel()
        Me.btnSearch1 = New System.Windows.Forms.Button()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.dgvSearch = New System.Windows.Forms.DataGridView()
        Me.pnlMain.SuspendLayout()
        CType(Me.dgvTaxSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSearch.SuspendLayout()
        CType(Me.dgvSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(91, 19)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(10, 13)
        Me.Label28.TabIndex = 28
        Me.Label28.Text = ":"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBookName
        '
        Me.lblBookName.ForeColor = System.Drawing.Color.Navy
        Me.lblBookName.Location = New System.Drawing.Point(8, 15)
        Me.lblBookName.Name = "lblBookName"
        Me.lblBookName.Size = New System.Drawing.Size(72, 20)
        Me.lblBookName.TabIndex = 27
        Me.lblBookName.Text = "Book Name"
        Me.lblBookName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(91, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = ":"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPartyName
        '
        Me.lblPartyName.ForeColor = System.Drawing.Color.Navy
        Me.lblPartyName.Location = New System.Drawing.Point(8, 39)
        Me.lblPartyName.Name = "lblPartyName"
        Me.lblPartyName.Size = New System.Drawing.Size(72, 20)
        Me.lblPartyName.TabIndex = 29
        Me.lblPartyName.Text = "Party Name"
        Me.lblPartyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlMain
        '
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMain.Controls.Add(Me.txtRemarks)
        Me.pnlMain.Controls.Add(Me.lblRemarks)
        Me.pnlMain.Controls.Add(Me.Label8)
        Me.pnlMain.Controls.Add(Me.txtId)
        Me.pnlMain.Controls.Add(Me.txtPieces)
        Me.pnlMain.Controls.Add(Me.txtQuantity)
        Me.pnlMain.Controls.Add(Me.cmbRatePer)
        Me.pnlMain.Controls.Add(Me.txtItem)
        Me.pnlMain.Controls.Add(Me.grdUnit)
        Me.pnlMain.Controls.Add(Me.grdItemName)
        Me.pnlMain.Controls.Add(Me.grdItemCode)
        Me.pnlMain.Controls.Add(Me.btnSave)
        Me.pnlMain.Controls.Add(Me.btnExit)
        Me.pnlMain.Controls.Add(Me.btnNew)
        Me.pnlMain.Controls.Add(Me.btnSearch)
        Me.pnlMain.Controls.Add(Me.btnDelete)
        Me.pnlMain.Controls.Add(Me.txtNet)
        Me.pnlMain.Controls.Add(Me.lblNet)
        Me.pnlMain.Controls.Add(Me.Label6)
        Me.pnlMain.Controls.Add(Me.txtGross)
        Me.pnlMain.Controls.Add(Me.lblGross)
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.Controls.Add(Me.txtTaxSetting)
        Me.pnlMain.Controls.Add(Me.dgvTaxSetting)
        Me.pnlMain.Controls.Add(Me.grdDayBook)
        Me.pnlMain.Controls.Add(Me.grdParty)
        Me.pnlMain.Controls.Add(Me.dgvItem)
        Me.pnlMain.Controls.Add(Me.dtpChallanDate)
        Me.pnlMain.Controls.Add(Me.dtpBillDate)
        Me.pnlMain.Controls.Add(Me.txtChallanNo)
        Me.pnlMain.Controls.Add(Me.txtBillNo)
        Me.pnlMain.Controls.Add(Me.lblChallanDate)
        Me.pnlMain.Controls.Add(Me.Label9)
        Me.pnlMain.Controls.Add(Me.lblChallanNo)
        Me.pnlMain.Controls.Add(Me.Label7)
        Me.pnlMain.Controls.Add(Me.lblBillDate)
        Me.pnlMain.Controls.Add(Me.Label5)
        Me.pnlMain.Controls.Add(Me.lblBillNo)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.lblBookName)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.lblPartyName)
        Me.pnlMain.Controls.Add(Me.Label28)
        Me.pnlMain.Location = New System.Drawing.Point(4, 5)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(877, 503)
        Me.pnlMain.TabIndex = 31
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(118, 441)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(428, 20)
        Me.txtRemarks.TabIndex = 68
        '
        'lblRemarks
        '
        Me.lblRemarks.ForeColor = System.Drawing.Color.Navy
        Me.lblRemarks.Location = New System.Drawing.Point(20, 441)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(72, 20)
        Me.lblRemarks.TabIndex = 66
        Me.lblRemarks.Text = "Remarks"
        Me.lblRemarks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(103, 445)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(10, 13)
        Me.Label8.TabIndex = 67
        Me.Label8.Text = ":"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtId
        '
        Me.txtId.Location = New System.Drawing.Point(153, -1)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(100, 20)
        Me.txtId.TabIndex = 65
        Me.txtId.Visible = False
        '
        'txtPieces
        '
        Me.txtPieces.Location = New System.Drawing.Point(245, 327)
        Me.txtPieces.Name = "txtPieces"
        Me.txtPieces.Size = New System.Drawing.Size(101, 20)
        Me.txtPieces.TabIndex = 64
        Me.txtPieces.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPieces.Visible = False
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(381, 327)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(101, 20)
        Me.txtQuantity.TabIndex = 63
        Me.txtQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtQuantity.Visible = False
        '
        'cmbRatePer
        '
        Me.cmbRatePer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRatePer.FormattingEnabled = True
        Me.cmbRatePer.Items.AddRange(New Object() {"Quantity", "Pieces", "None"})
        Me.cmbRatePer.Location = New System.Drawing.Point(512, 193)
        Me.cmbRatePer.Name = "cmbRatePer"
        Me.cmbRatePer.Size = New System.Drawing.Size(108, 21)
        Me.cmbRatePer.TabIndex = 62
        Me.cmbRatePer.Visible = False
        '
        'txtItem
        '
        Me.txtItem.Location = New System.Drawing.Point(331, 213)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(100, 20)
        Me.txtItem.TabIndex = 61
        Me.txtItem.Visible = False
        '
        'grdUnit
        '
        Me.grdUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grdUnit.CheckValue = False
        Me.grdUnit.DbQuery = Nothing
        Me.grdUnit.HelpFrm = Nothing
        Me.grdUnit.Location = New System.Drawing.Point(322, 155)
        Me.grdUnit.Name = "grdUnit"
        Me.grdUnit.Size = New System.Drawing.Size(94, 21)
        Me.grdUnit.TabIndex = 60
        Me.grdUnit.TabNm = Nothing
        Me.grdUnit.TxtBkCo = System.Drawing.Color.Empty
        Me.grdUnit.TxtSeBkCo = System.Drawing.Color.Empty
        Me.grdUnit.Visible = False
        '
        'grdItemName
        '
        Me.grdItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grdItemName.CheckValue = False
        Me.grdItemName.DbQuery = Nothing
        Me.grdItemName.HelpFrm = Nothing
        Me.grdItemName.Location = New System.Drawing.Point(207, 155)
        Me.grdItemName.Name = "grdItemName"
        Me.grdItemName.Size = New System.Drawing.Size(94, 21)
        Me.grdItemName.TabIndex = 59
        Me.grdItemName.TabNm = Nothing
        Me.grdItemName.TxtBkCo = System.Drawing.Color.Empty
        Me.grdItemName.TxtSeBkCo = System.Drawing.Color.Empty
        Me.grdItemName.Visible = False
        '
        'grdItemCode
        '
        Me.grdItemCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grdItemCode.CheckValue = False
        Me.grdItemCode.DbQuery = Nothing
        Me.grdItemCode.HelpFrm = Nothing
        Me.grdItemCode.Location = New System.Drawing.Point(94, 155)
        Me.grdItemCode.Name = "grdItemCode"
        Me.grdItemCode.Size = New System.Drawing.Size(94, 21)
        Me.grdItemCode.TabIndex = 58
        Me.grdItemCode.TabNm = Nothing
        Me.grdItemCode.TxtBkCo = System.Drawing.Color.Empty
        Me.grdItemCode.TxtSeBkCo = System.Drawing.Color.Empty
        Me.grdItemCode.Visible = False
        '
        'btnSave
        '
        Me.btnSave.BackgroundImage = CType(resources.GetObject("btnSave.BackgroundImage"), System.Drawing.Image)
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(102, 464)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(71, 29)
        Me.btnSave.TabIndex = 53
        Me.btnSave.Text = "&SAVE"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.BackgroundImage = CType(resources.GetObject("btnExit.BackgroundImage"), System.Drawing.Image)
        Me.btnExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(345, 464)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(71, 29)
        Me.btnExit.TabIndex = 57
        Me.btnExit.Text = "E&XIT"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.BackgroundImage = CType(resources.GetObject("btnNew.BackgroundImage"), System.Drawing.Image)
        Me.btnNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Location = New System.Drawing.Point(21, 464)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(71, 29)
        Me.btnNew.TabIndex = 54
        Me.btnNew.Text = "&NEW"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.BackgroundImage = CType(resources.GetObject("btnSearch.BackgroundImage"), System.Drawing.Image)
        Me.btnSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Location = New System.Drawing.Point(183, 464)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(71, 29)
        Me.btnSearch.TabIndex = 55
        Me.btnSearch.Text = "S&EARCH"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.BackgroundImage = CType(resources.GetObject("btnDelete.BackgroundImage"), System.Drawing.Image)
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(264, 464)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(71, 29)
        Me.btnDelete.TabIndex = 56
        Me.btnDelete.Text = "&DELETE"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'txtNet
        '
        Me.txtNet.Location = New System.Drawing.Point(754, 473)
        Me.txtNet.Name = "txtNet"
        Me.txtNet.Size = New System.Drawing.Size(101, 20)
        Me.txtNet.TabIndex = 52
        Me.txtNet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNet
        '
        Me.lblNet.ForeColor = System.Drawing.Color.Navy
        Me.lblNet.Location = New System.Drawing.Point(647, 473)
        Me.lblNet.Name = "lblNet"
        Me.lblNet.Size = New System.Drawing.Size(86, 20)
        Me.lblNet.TabIndex = 50
        Me.lblNet.Text = "Net Amount"
        Me.lblNet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(738, 476)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 13)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = ":"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGross
        '
        Me.txtGross.Location = New System.Drawing.Point(754, 324)
        Me.txtGross.Name = "txtGross"
        Me.txtGross.Size = New System.Drawing.Size(101, 20)
        Me.txtGross.TabIndex = 49
        Me.txtGross.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGross
        '
        Me.lblGross.ForeColor = System.Drawing.Color.Navy
        Me.lblGross.Location = New System.Drawing.Point(647, 324)
        Me.lblGross.Name = "lblGross"
        Me.lblGross.Size = New System.Drawing.Size(86, 20)
        Me.lblGross.TabIndex = 47
        Me.lblGross.Text = "Gross Amount"
        Me.lblGross.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(738, 327)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 13)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = ":"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTaxSetting
        '
        Me.txtTaxSetting.Location = New System.Drawing.Point(686, 397)
        Me.txtTaxSetting.Name = "txtTaxSetting"
        Me.txtTaxSetting.Size = New System.Drawing.Size(100, 20)
        Me.txtTaxSetting.TabIndex = 46
        Me.txtTaxSetting.Visible = False
        '
        'dgvTaxSetting
        '
        Me.dgvTaxSetting.AllowUserToAddRows = False
        Me.dgvTaxSetting.AllowUserToDeleteRows = False
        Me.dgvTaxSetting.AllowUserToResizeColumns = False
        Me.dgvTaxSetting.AllowUserToResizeRows = False
        Me.dgvTaxSetting.BackgroundColor = System.Drawing.Color.White
        Me.dgvTaxSetting.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTaxSetting.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TaxSR, Me.TaxCode, Me.TaxId, Me.TaxName, Me.Oper, Me.Percentage, Me.Amnt, Me.Formula, Me.RoundOff})
        Me.dgvTaxSetting.Location = New System.Drawing.Point(552, 347)
        Me.dgvTaxSetting.MultiSelect = False
        Me.dgvTaxSetting.Name = "dgvTaxSetting"
        Me.dgvTaxSetting.ReadOnly = True
        Me.dgvTaxSetting.RowHeadersVisible = False
        Me.dgvTaxSetting.Size = New System.Drawing.Size(320, 123)
        Me.dgvTaxSetting.TabIndex = 44
        '
        'TaxSR
        '
        Me.TaxSR.HeaderText = "Sr"
        Me.TaxSR.Name = "TaxSR"
        Me.TaxSR.ReadOnly = True
        Me.TaxSR.Width = 30
        '
        'TaxCode
        '
        Me.TaxCode.HeaderText = "Tax Code"
        Me.TaxCode.Name = "TaxCode"
        Me.TaxCode.ReadOnly = True
        Me.TaxCode.Visible = False
        Me.TaxCode.Width = 40
        '
        'TaxId
        '
        Me.TaxId.HeaderText = "TaxId"
        Me.TaxId.Name = "TaxId"
        Me.TaxId.ReadOnly = True
        Me.TaxId.Visible = False
        '
        'TaxName
        '
        Me.TaxName.HeaderText = "Tax Name"
        Me.TaxName.Name = "TaxName"
        Me.TaxName.ReadOnly = True
        '
        'Oper
        '
        Me.Oper.HeaderText = "+/-"
        Me.Oper.Name = "Oper"
        Me.Oper.ReadOnly = True
        Me.Oper.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Oper.Width = 30
        '
        'Percentage
        '
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Percentage.DefaultCellStyle = DataGridViewCellStyle1
        Me.Percentage.HeaderText = "%"
        Me.Percentage.Name = "Percentage"
        Me.Percentage.ReadOnly = True
        Me.Percentage.Width = 40
        '
        'Amnt
        '
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Amnt.DefaultCellStyle = DataGridViewCellStyle2
        Me.Amnt.HeaderText = "Amount"
        Me.Amnt.Name = "Amnt"
        Me.Amnt.ReadOnly = True
        '
        'Formula
        '
        Me.Formula.HeaderText = "Formula"
        Me.Formula.Name = "Formula"
        Me.Formula.ReadOnly = True
        Me.Formula.Visible = False
        Me.Formula.Width = 300
        '
        'RoundOff
        '
        Me.RoundOff.HeaderText = "Round Off"
        Me.RoundOff.Name = "RoundOff"
        Me.RoundOff.ReadOnly = True
        Me.RoundOff.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RoundOff.Visible = False
        Me.RoundOff.Width = 40
        '
        'grdDayBook
        '
        Me.grdDayBook.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grdDayBook.CheckValue = False
        Me.grdDayBook.DbQuery = Nothing
        Me.grdDayBook.HelpFrm = Nothing
        Me.grdDayBook.Location = New System.Drawing.Point(104, 15)
        Me.grdDayBook.Name = "grdDayBook"
        Me.grdDayBook.Size = New System.Drawing.Size(328, 22)
        Me.grdDayBook.TabIndex = 0
        Me.grdDayBook.TabNm = Nothing
        Me.grdDayBook.TxtBkCo = System.Drawing.Color.Empty
        Me.grdDayBook.TxtSeBkCo = System.Drawing.Color.Empty
        '
        'grdParty
        '
        Me.grdParty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grdParty.CheckValue = False
        Me.grdParty.DbQuery = Nothing
        Me.grdParty.HelpFrm = Nothing
        Me.grdParty.Location = New System.Drawing.Point(104, 38)
        Me.grdParty.Name = "grdParty"
        Me.grdParty.Size = New System.Drawing.Size(328, 22)
        Me.grdParty.TabIndex = 1
        Me.grdParty.TabNm = Nothing
        Me.grdParty.TxtBkCo = System.Drawing.Color.Empty
        Me.grdParty.TxtSeBkCo = System.Drawing.Color.Empty
        '
        'dgvItem
        '
        Me.dgvItem.AllowUserToAddRows = False
        Me.dgvItem.AllowUserToDeleteRows = False
        Me.dgvItem.AllowUserToResizeRows = False
        Me.dgvItem.BackgroundColor = System.Drawing.Color.White
        Me.dgvItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sr, Me.ItemCode, Me.ItemId, Me.ItemName, Me.Unit, Me.Pieces, Me.Quantity, Me.Rate, Me.RatePer, Me.CalculativeAmount, Me.DiscPer, Me.DiscAmount, Me.GSTPer, Me.GSTAmount, Me.Amount})
        Me.dgvItem.Location = New System.Drawing.Point(3, 111)
        Me.dgvItem.Name = "dgvItem"
        Me.dgvItem.RowHeadersVisible = False
        Me.dgvItem.Size = New System.Drawing.Size(869, 209)
        Me.dgvItem.TabIndex = 43
        '
        'Sr
        '
        Me.Sr.HeaderText = "Sr"
        Me.Sr.Name = "Sr"
        Me.Sr.Width = 30
        '
        'ItemCode
        '
        Me.ItemCode.HeaderText = "Item Code"
        Me.ItemCode.Name = "ItemCode"
        Me.ItemCode.Width = 70
        '
        'ItemId
        '
        Me.ItemId.HeaderText = "CdItem"
        Me.ItemId.Name = "ItemId"
        Me.ItemId.Visible = False
        '
        'ItemName
        '
        Me.ItemName.HeaderText = "Item Name"
        Me.ItemName.Name = "ItemName"
        Me.ItemName.Width = 200
        '
        'Unit
        '
        Me.Unit.HeaderText = "Unit"
        Me.Unit.Name = "Unit"
        Me.Unit.Width = 50
        '
        'Pieces
        '
        Me.Pieces.HeaderText = "Pieces"
        Me.Pieces.Name = "Pieces"
        Me.Pieces.Width = 40
        '
        'Quantity
        '
        Me.Quantity.HeaderText = "Quantity"
        Me.Quantity.Name = "Quantity"
        Me.Quantity.Width = 70
        '
        'Rate
        '
        Me.Rate.HeaderText = "Rate"
        Me.Rate.Name = "Rate"
        Me.Rate.Width = 70
        '
        'RatePer
        '
        Me.RatePer.FillWeight = 70.0!
        Me.RatePer.HeaderText = "Rate On"
        Me.RatePer.Name = "RatePer"
        Me.RatePer.Width = 70
        '
        'CalculativeAmount
        '
        Me.CalculativeAmount.HeaderText = "Calculative Amount"
        Me.CalculativeAmount.Name = "CalculativeAmount"
        Me.CalculativeAmount.Visible = False
        '
        'DiscPer
        '
        Me.DiscPer.HeaderText = "Disc. %"
        Me.DiscPer.Name = "DiscPer"
        Me.DiscPer.Width = 36
        '
        'DiscAmount
        '
        Me.DiscAmount.HeaderText = "Disc. Amount"
        Me.DiscAmount.Name = "DiscAmount"
        Me.DiscAmount.Width = 60
        '
        'GSTPer
        '
        Me.GSTPer.HeaderText = "GST %"
        Me.GSTPer.Name = "GSTPer"
        Me.GSTPer.Width = 36
        '
        'GSTAmount
        '
        Me.GSTAmount.HeaderText = "GST Amount"
        Me.GSTAmount.Name = "GSTAmount"
        Me.GSTAmount.Width = 60
        '
        'Amount
        '
        Me.Amount.FillWeight = 80.0!
        Me.Amount.HeaderText = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.Width = 70
        '
        'dtpChallanDate
        '
        Me.dtpChallanDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpChallanDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpChallanDate.Location = New System.Drawing.Point(593, 85)
        Me.dtpChallanDate.Name = "dtpChallanDate"
        Me.dtpChallanDate.Size = New System.Drawing.Size(84, 20)
        Me.dtpChallanDate.TabIndex = 42
        '
        'dtpBillDate
        '
        Me.dtpBillDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBillDate.Location = New System.Drawing.Point(593, 39)
        Me.dtpBillDate.Name = "dtpBillDate"
        Me.dtpBillDate.Size = New System.Drawing.Size(84, 20)
        Me.dtpBillDate.TabIndex = 41
        '
        'txtChallanNo
        '
        Me.txtChallanNo.Location = New System.Drawing.Point(593, 62)
        Me.txtChallanNo.Name = "txtChallanNo"
        Me.txtChallanNo.Size = New System.Drawing.Size(84, 20)
        Me.txtChallanNo.TabIndex = 40
        '
        'txtBillNo
        '
        Me.txtBillNo.Location = New System.Drawing.Point(593, 16)
        Me.txtBillNo.Name = "txtBillNo"
        Me.txtBillNo.Size = New System.Drawing.Size(84, 20)
        Me.txtBillNo.TabIndex = 39
        '
        'lblChallanDate
        '
        Me.lblChallanDate.ForeColor = System.Drawing.Color.Navy
        Me.lblChallanDate.Location = New System.Drawing.Point(495, 81)
        Me.lblChallanDate.Name = "lblChallanDate"
        Me.lblChallanDate.Size = New System.Drawing.Size(72, 20)
        Me.lblChallanDate.TabIndex = 37
        Me.lblChallanDate.Text = "Challan Date"
        Me.lblChallanDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(578, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 13)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = ":"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblChallanNo
        '
        Me.lblChallanNo.ForeColor = System.Drawing.Color.Navy
        Me.lblChallanNo.Location = New System.Drawing.Point(495, 61)
        Me.lblChallanNo.Name = "lblChallanNo"
        Me.lblChallanNo.Size = New System.Drawing.Size(72, 20)
        Me.lblChallanNo.TabIndex = 35
        Me.lblChallanNo.Text = "Challan No."
        Me.lblChallanNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(578, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 13)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = ":"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBillDate
        '
        Me.lblBillDate.ForeColor = System.Drawing.Color.Navy
        Me.lblBillDate.Location = New System.Drawing.Point(495, 39)
        Me.lblBillDate.Name = "lblBillDate"
        Me.lblBillDate.Size = New System.Drawing.Size(72, 20)
        Me.lblBillDate.TabIndex = 33
        Me.lblBillDate.Text = "Bill Date"
        Me.lblBillDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(578, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 13)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = ":"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBillNo
        '
        Me.lblBillNo.ForeColor = System.Drawing.Color.Navy
        Me.lblBillNo.Location = New System.Drawing.Point(495, 16)
        Me.lblBillNo.Name = "lblBillNo"
        Me.lblBillNo.Size = New System.Drawing.Size(72, 20)
        Me.lblBillNo.TabIndex = 31
        Me.lblBillNo.Text = "Bill No."
        Me.lblBillNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(578, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = ":"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSearch
        '
        Me.pnlSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSearch.Controls.Add(Me.btnSearch1)
        Me.pnlSearch.Controls.Add(Me.dtpTo)
        Me.pnlSearch.Controls.Add(Me.lblTo)
        Me.pnlSearch.Controls.Add(Me.dtpFrom)
        Me.pnlSearch.Controls.Add(Me.lblFrom)
        Me.pnlSearch.Controls.Add(Me.Label10)
        Me.pnlSearch.Controls.Add(Me.btnClose)
        Me.pnlSearch.Controls.Add(Me.dgvSearch)
        Me.pnlSearch.Location = New System.Drawing.Point(918, 87)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(877, 503)
        Me.pnlSearch.TabIndex = 32
        Me.pnlSearch.Visible = False
        '
        'btnSearch1
        '
        Me.btnSearch1.Location = New System.Drawing.Point(354, 6)
        Me.btnSearch1.Name = "btnSearch1"
        Me.btnSearch1.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch1.TabIndex = 73
        Me.btnSearch1.Text = "Search"
        Me.btnSearch1.UseVisualStyleBackColor = True
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = "dd/MM/yyyy"
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(250, 6)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(84, 20)
        Me.dtpTo.TabIndex = 72
        '
        'lblTo
        '
        Me.lblTo.ForeColor = System.Drawing.Color.Navy
        Me.lblTo.Location = New System.Drawing.Point(211, 6)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(25, 20)
        Me.lblTo.TabIndex = 71
        Me.lblTo.Text = "To"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(105, 6)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(84, 20)
        Me.dtpFrom.TabIndex = 69
        '
        'lblFrom
        '
        Me.lblFrom.ForeColor = System.Drawing.Color.Navy
        Me.lblFrom.Location = New System.Drawing.Point(3, 6)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(72, 20)
        Me.lblFrom.TabIndex = 69
        Me.lblFrom.Text = "Date From "
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(86, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(10, 13)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = ":"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(399, 468)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(78, 29)
        Me.btnClose.TabIndex = 55
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvSearch
        '
        Me.dgvSearch.AllowUserToAddRows = False
        Me.dgvSearch.AllowUserToDeleteRows = False
        Me.dgvSearch.AllowUserToResizeColumns = False
        Me.dgvSearch.AllowUserToResizeRows = False
        Me.dgvSearch.BackgroundColor = System.Drawing.Color.White
        Me.dgvSearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSearch.Location = New System.Drawing.Point(3, 67)
        Me.dgvSearch.Name = "dgvSearch"
        Me.dgvSearch.ReadOnly = True
        Me.dgvSearch.RowHeadersVisible = False
        Me.dgvSearch.Size = New System.Drawing.Size(867, 397)
        Me.dgvSearch.TabIndex = 1
        '
        'frmSalePurchase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1121, 512)
        Me.Controls.Add(Me.pnlSearch)
        Me.Controls.Add(Me.pnlMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSalePurchase"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.dgvTaxSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearch.PerformLayout()
        CType(Me.dgvSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
