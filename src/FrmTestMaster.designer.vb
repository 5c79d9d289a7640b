Partial Class FrmTestMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTestMaster))
        Me.lblmode = New System.Windows.Forms.Label()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.lblTestId = New System.Windows.Forms.Label()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.txtCost = New System.Windows.Forms.TextBox()
        Me.txtTestName = New System.Windows.Forms.TextBox()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.lblCost = New System.Windows.Forms.Label()
        Me.lblTestName = New System.Windows.Forms.Label()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkEncryptFormula = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtSearchTestName = New System.Windows.Forms.TextBox()
        Me.lblTstName = New System.Windows.Forms.Label()
        Me.btnExit1 = New System.Windows.Forms.Button()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CmbIsActive = New System.Windows.Forms.ComboBox()
        Me.lblIsActive = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDefaultValue = New System.Windows.Forms.TextBox()
        Me.lblDefaultVal = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbTestFor = New System.Windows.Forms.ComboBox()
        Me.lblTestFor = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCNormalRange = New System.Windows.Forms.TextBox()
        Me.lblCommon = New System.Windows.Forms.Label()
        Me.lblCCol = New System.Windows.Forms.Label()
        Me.txtCUpperRange = New System.Windows.Forms.TextBox()
        Me.lblUpperRange = New System.Windows.Forms.Label()
        Me.txtCLowerRange = New System.Windows.Forms.TextBox()
        Me.lblLowerRange = New System.Windows.Forms.Label()
        Me.txtFormula = New System.Windows.Forms.TextBox()
        Me.lblFormula = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.grpRange = New System.Windows.Forms.GroupBox()
        Me.chkFullLength = New System.Windows.Forms.CheckBox()
        Me.rdbText = New System.Windows.Forms.RadioButton()
        Me.rdbNumeric = New System.Windows.Forms.RadioButton()
        Me.pnlText = New System.Windows.Forms.Panel()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.chkAbNormal = New System.Windows.Forms.CheckBox()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.dgvTest1 = New System.Windows.Forms.DataGridView()
        Me.lblInsertDelete = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTextRange = New System.Windows.Forms.TextBox()
        Me.chkTValidation = New System.Windows.Forms.CheckBox()
        Me.lblText = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtFMaxRange = New System.Windows.Forms.TextBox()
        Me.txtFMinRange = New System.Windows.Forms.TextBox()
        Me.txtMMaxRange = New System.Windows.Forms.TextBox()
        Me.txtMMinRange = New System.Windows.Forms.TextBox()
        Me.txtCMaxRange = New System.Windows.Forms.TextBox()
        Me.lblMaxRange = New System.Windows.Forms.Label()
        Me.txtCMinRange = New System.Windows.Forms.TextBox()
        Me.lblMinRange = New System.Windows.Forms.Label()
        Me.chkFValidation = New System.Windows.Forms.CheckBox()
        Me.txtFUpperRange = New System.Windows.Forms.TextBox()
        Me.lblFCol = New System.Windows.Forms.Label()
        Me.txtFNormalRange = New System.Windows.Forms.TextBox()
        Me.txtFLowerRange = New System.Windows.Forms.TextBox()
        Me.lblFemale = New System.Windows.Forms.Label()
        Me.chkMValidation = New System.Windows.Forms.CheckBox()
        Me.txtMUpperRange = New System.Windows.Forms.TextBox()
        Me.lblMCol = New System.Windows.Forms.Label()
        Me.txtMNormalRange = New System.Windows.Forms.TextBox()
        Me.txtMLowerRange = New System.Windows.Forms.TextBox()
        Me.lblMale = New System.Windows.Forms.Label()
        Me.lblValidationRequire = New System.Windows.Forms.Label()
        Me.chkCValidation = New System.Windows.Forms.CheckBox()
        Me.lblNormalRange = New System.Windows.Forms.Label()
        Me.chkCompulsory = New System.Windows.Forms.CheckBox()
        Me.txtTestCode = New System.Windows.Forms.TextBox()
        Me.lblTestCode = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPrintingName = New System.Windows.Forms.TextBox()
        Me.lblPrintingName = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtAddDesc = New System.Windows.Forms.TextBox()
        Me.lblAddDesc = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chkAgeRange = New System.Windows.Forms.CheckBox()
        Me.txtAgeFrom = New System.Windows.Forms.TextBox()
        Me.txtAgeTo = New System.Windows.Forms.TextBox()
        Me.From = New System.Windows.Forms.Label()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.chkNewTest = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblGoToNext = New System.Windows.Forms.Label()
        Me.txtGoToNext = New System.Windows.Forms.TextBox()
        Me.grdUnit = New Laboratory.gridtxt1()
        Me.chkDefaultValue = New System.Windows.Forms.CheckBox()
        Me.chkUnitIfNumeric = New System.Windows.Forms.CheckBox()
        Me.txtHematologyInteger = New System.Windows.Forms.TextBox()
        Me.txtHematologyDecimal = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblHematologyCalculation = New System.Windows.Forms.Label()
        Me.txtHematologyCalculation = New System.Windows.Forms.TextBox()
        Me.cmbHematologyAnalyser = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblHematologyAnalyser = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblCalculationResult = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblInteger = New System.Windows.Forms.Label()
        Me.txtInteger = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rdbDisplay = New System.Windows.Forms.RadioButton()
        Me.lblDecimal = New System.Windows.Forms.Label()
        Me.txtDecimal = New System.Windows.Forms.TextBox()
        Me.rdbResult = New System.Windows.Forms.RadioButton()
        Me.cmbPrintInReport = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblPrintInReport = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.pnlFormula = New System.Windows.Forms.Panel()
        Me.dgvFormula = New System.Windows.Forms.DataGridView()
        Me.txtSearchTestFormula = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbltitle = New System.Windows.Forms.Label()
        Me.panel1.SuspendLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRange.SuspendLayout()
        Me.pnlText.SuspendLayout()
        CType(Me.dgvTest1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlFormula.SuspendLayout()
        CType(Me.dgvFormula, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblmode
        '
        Me.lblmode.AutoSize = True
        Me.lblmode.Location = New System.Drawing.Point(652, 5)
        Me.lblmode.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblmode.Name = "lblmode"
        Me.lblmode.Size = New System.Drawing.Size(25, 13)
        Me.lblmode.TabIndex = 1
        Me.lblmode.Text = "INS"
        Me.lblmode.Visible = False
        '
        'txtId
        '
        Me.txtId.Location = New System.Drawing.Point(159, 5)
        Me.txtId.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtId.Name = "txtId"
        Me.txtId.ReadOnly = True
        Me.txtId.Size = New System.Drawing.Size(72, 20)
        Me.txtId.TabIndex = 4
        '
        'lblTestId
        '
        Me.lblTestId.AutoSize = True
        Me.lblTestId.BackColor = System.Drawing.Color.Transparent
        Me.lblTestId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestId.ForeColor = System.Drawing.Color.Navy
        Me.lblTestId.Location = New System.Drawing.Point(9, 9)
        Me.lblTestId.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTestId.Name = "lblTestId"
        Me.lblTestId.Size = New System.Drawing.Size(47, 13)
        Me.lblTestId.TabIndex = 2
        Me.lblTestId.Text = "Test Id"
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(159, 427)
        Me.txtRemarks.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(195, 20)
        Me.txtRemarks.TabIndex = 43
        '
        'txtCost
        '
        Me.txtCost.Location = New System.Drawing.Point(185, 341)
        Me.txtCost.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(73, 20)
        Me.txtCost.TabIndex = 37
        Me.txtCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCost.Visible = False
        '
        'txtTestName
        '
        Me.txtTestName.Location = New System.Drawing.Point(159, 51)
        Me.txtTestName.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtTestName.Name = "txtTestName"
        Me.txtTestName.Size = New System.Drawing.Size(369, 20)
        Me.txtTestName.TabIndex = 10
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks.ForeColor = System.Drawing.Color.Navy
        Me.lblRemarks.Location = New System.Drawing.Point(11, 431)
        Me.lblRemarks.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(56, 13)
        Me.lblRemarks.TabIndex = 41
        Me.lblRemarks.Text = "Remarks"
        '
        'lblCost
        '
        Me.lblCost.AutoSize = True
        Me.lblCost.BackColor = System.Drawing.Color.Transparent
        Me.lblCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCost.ForeColor = System.Drawing.Color.Navy
        Me.lblCost.Location = New System.Drawing.Point(130, 345)
        Me.lblCost.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Size = New System.Drawing.Size(32, 13)
        Me.lblCost.TabIndex = 35
        Me.lblCost.Text = "Cost"
        Me.lblCost.Visible = False
        '
        'lblTestName
        '
        Me.lblTestName.AutoSize = True
        Me.lblTestName.BackColor = System.Drawing.Color.Transparent
        Me.lblTestName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestName.ForeColor = System.Drawing.Color.Navy
        Me.lblTestName.Location = New System.Drawing.Point(11, 55)
        Me.lblTestName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTestName.Name = "lblTestName"
        Me.lblTestName.Size = New System.Drawing.Size(68, 13)
        Me.lblTestName.TabIndex = 8
        Me.lblTestName.Text = "Test Name"
        '
        'panel1
        '
        Me.panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel1.Controls.Add(Me.Label10)
        Me.panel1.Controls.Add(Me.chkEncryptFormula)
        Me.panel1.Controls.Add(Me.lblCost)
        Me.panel1.Controls.Add(Me.txtCost)
        Me.panel1.Controls.Add(Me.Label22)
        Me.panel1.Controls.Add(Me.txtSearchTestName)
        Me.panel1.Controls.Add(Me.lblTstName)
        Me.panel1.Controls.Add(Me.btnExit1)
        Me.panel1.Controls.Add(Me.dgv1)
        Me.panel1.Controls.Add(Me.btnSearch)
        Me.panel1.Location = New System.Drawing.Point(542, 35)
        Me.panel1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(457, 558)
        Me.panel1.TabIndex = 52
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(170, 345)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(11, 13)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = ":"
        Me.Label10.Visible = False
        '
        'chkEncryptFormula
        '
        Me.chkEncryptFormula.AutoSize = True
        Me.chkEncryptFormula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEncryptFormula.ForeColor = System.Drawing.Color.Navy
        Me.chkEncryptFormula.Location = New System.Drawing.Point(133, 290)
        Me.chkEncryptFormula.Name = "chkEncryptFormula"
        Me.chkEncryptFormula.Size = New System.Drawing.Size(117, 17)
        Me.chkEncryptFormula.TabIndex = 55
        Me.chkEncryptFormula.Text = "Encrypt Formula"
        Me.chkEncryptFormula.UseVisualStyleBackColor = True
        Me.chkEncryptFormula.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(80, 11)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(11, 13)
        Me.Label22.TabIndex = 55
        Me.Label22.Text = ":"
        '
        'txtSearchTestName
        '
        Me.txtSearchTestName.Location = New System.Drawing.Point(96, 7)
        Me.txtSearchTestName.Name = "txtSearchTestName"
        Me.txtSearchTestName.Size = New System.Drawing.Size(177, 20)
        Me.txtSearchTestName.TabIndex = 13
        '
        'lblTstName
        '
        Me.lblTstName.AutoSize = True
        Me.lblTstName.Location = New System.Drawing.Point(13, 11)
        Me.lblTstName.Name = "lblTstName"
        Me.lblTstName.Size = New System.Drawing.Size(59, 13)
        Me.lblTstName.TabIndex = 12
        Me.lblTstName.Text = "Test Name"
        '
        'btnExit1
        '
        Me.btnExit1.BackgroundImage = CType(resources.GetObject("btnExit1.BackgroundImage"), System.Drawing.Image)
        Me.btnExit1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExit1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit1.Location = New System.Drawing.Point(136, 377)
        Me.btnExit1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnExit1.Name = "btnExit1"
        Me.btnExit1.Size = New System.Drawing.Size(89, 29)
        Me.btnExit1.TabIndex = 11
        Me.btnExit1.Text = "E&XIT"
        Me.btnExit1.UseVisualStyleBackColor = True
        Me.btnExit1.Visible = False
        '
        'dgv1
        '
        Me.dgv1.BackgroundColor = System.Drawing.Color.White
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Location = New System.Drawing.Point(3, 35)
        Me.dgv1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(449, 518)
        Me.dgv1.TabIndex = 0
        '
        'btnSearch
        '
        Me.btnSearch.BackgroundImage = CType(resources.GetObject("btnSearch.BackgroundImage"), System.Drawing.Image)
        Me.btnSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Location = New System.Drawing.Point(296, 3)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(89, 29)
        Me.btnSearch.TabIndex = 52
        Me.btnSearch.Text = "S&EARCH"
        Me.btnSearch.UseVisualStyleBackColor = True
        Me.btnSearch.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(144, 9)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = ":"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(144, 55)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = ":"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(144, 431)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(11, 13)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = ":"
        '
        'CmbIsActive
        '
        Me.CmbIsActive.AccessibleDescription = ""
        Me.CmbIsActive.AccessibleName = ""
        Me.CmbIsActive.FormattingEnabled = True
        Me.CmbIsActive.Items.AddRange(New Object() {"YES", "No"})
        Me.CmbIsActive.Location = New System.Drawing.Point(159, 451)
        Me.CmbIsActive.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CmbIsActive.Name = "CmbIsActive"
        Me.CmbIsActive.Size = New System.Drawing.Size(72, 21)
        Me.CmbIsActive.TabIndex = 46
        '
        'lblIsActive
        '
        Me.lblIsActive.AutoSize = True
        Me.lblIsActive.BackColor = System.Drawing.Color.Transparent
        Me.lblIsActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIsActive.ForeColor = System.Drawing.Color.Navy
        Me.lblIsActive.Location = New System.Drawing.Point(11, 455)
        Me.lblIsActive.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblIsActive.Name = "lblIsActive"
        Me.lblIsActive.Size = New System.Drawing.Size(43, 13)
        Me.lblIsActive.TabIndex = 44
        Me.lblIsActive.Text = "Active"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(144, 455)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 13)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = ":"
        '
        'txtDefaultValue
        '
        Me.txtDefaultValue.Location = New System.Drawing.Point(159, 321)
        Me.txtDefaultValue.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDefaultValue.Name = "txtDefaultValue"
        Me.txtDefaultValue.Size = New System.Drawing.Size(343, 20)
        Me.txtDefaultValue.TabIndex = 31
        '
        'lblDefaultVal
        '
        Me.lblDefaultVal.AutoSize = True
        Me.lblDefaultVal.BackColor = System.Drawing.Color.Transparent
        Me.lblDefaultVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefaultVal.ForeColor = System.Drawing.Color.Navy
        Me.lblDefaultVal.Location = New System.Drawing.Point(11, 325)
        Me.lblDefaultVal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDefaultVal.Name = "lblDefaultVal"
        Me.lblDefaultVal.Size = New System.Drawing.Size(84, 13)
        Me.lblDefaultVal.TabIndex = 29
        Me.lblDefaultVal.Text = "Default Value"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(144, 325)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = ":"
        '
        'cmbTestFor
        '
        Me.cmbTestFor.FormattingEnabled = True
        Me.cmbTestFor.Items.AddRange(New Object() {"Common", "Both", "Male", "Female"})
        Me.cmbTestFor.Location = New System.Drawing.Point(159, 98)
        Me.cmbTestFor.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmbTestFor.Name = "cmbTestFor"
        Me.cmbTestFor.Size = New System.Drawing.Size(72, 21)
        Me.cmbTestFor.TabIndex = 22
        '
        'lblTestFor
        '
        Me.lblTestFor.BackColor = System.Drawing.Color.Transparent
        Me.lblTestFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestFor.ForeColor = System.Drawing.Color.Navy
        Me.lblTestFor.Location = New System.Drawing.Point(11, 100)
        Me.lblTestFor.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTestFor.Name = "lblTestFor"
        Me.lblTestFor.Size = New System.Drawing.Size(131, 16)
        Me.lblTestFor.TabIndex = 20
        Me.lblTestFor.Text = "Test For (Male/Female)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(144, 102)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = ":"
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.BackColor = System.Drawing.Color.Transparent
        Me.lblUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnit.ForeColor = System.Drawing.Color.Navy
        Me.lblUnit.Location = New System.Drawing.Point(11, 349)
        Me.lblUnit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(30, 13)
        Me.lblUnit.TabIndex = 32
        Me.lblUnit.Text = "Unit"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(144, 349)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 13)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = ":"
        '
        'txtCNormalRange
        '
        Me.txtCNormalRange.Location = New System.Drawing.Point(76, 91)
        Me.txtCNormalRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCNormalRange.Name = "txtCNormalRange"
        Me.txtCNormalRange.Size = New System.Drawing.Size(214, 20)
        Me.txtCNormalRange.TabIndex = 10
        '
        'lblCommon
        '
        Me.lblCommon.BackColor = System.Drawing.Color.Transparent
        Me.lblCommon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommon.ForeColor = System.Drawing.Color.Navy
        Me.lblCommon.Location = New System.Drawing.Point(4, 95)
        Me.lblCommon.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCommon.Name = "lblCommon"
        Me.lblCommon.Size = New System.Drawing.Size(54, 13)
        Me.lblCommon.TabIndex = 8
        Me.lblCommon.Text = "Common"
        '
        'lblCCol
        '
        Me.lblCCol.AutoSize = True
        Me.lblCCol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCCol.Location = New System.Drawing.Point(62, 95)
        Me.lblCCol.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCCol.Name = "lblCCol"
        Me.lblCCol.Size = New System.Drawing.Size(11, 13)
        Me.lblCCol.TabIndex = 9
        Me.lblCCol.Text = ":"
        '
        'txtCUpperRange
        '
        Me.txtCUpperRange.Location = New System.Drawing.Point(345, 91)
        Me.txtCUpperRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCUpperRange.Name = "txtCUpperRange"
        Me.txtCUpperRange.Size = New System.Drawing.Size(45, 20)
        Me.txtCUpperRange.TabIndex = 12
        '
        'lblUpperRange
        '
        Me.lblUpperRange.BackColor = System.Drawing.Color.Transparent
        Me.lblUpperRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpperRange.ForeColor = System.Drawing.Color.Navy
        Me.lblUpperRange.Location = New System.Drawing.Point(345, 52)
        Me.lblUpperRange.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblUpperRange.Name = "lblUpperRange"
        Me.lblUpperRange.Size = New System.Drawing.Size(42, 35)
        Me.lblUpperRange.TabIndex = 4
        Me.lblUpperRange.Text = "Upper Value"
        '
        'txtCLowerRange
        '
        Me.txtCLowerRange.Location = New System.Drawing.Point(295, 91)
        Me.txtCLowerRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCLowerRange.Name = "txtCLowerRange"
        Me.txtCLowerRange.Size = New System.Drawing.Size(45, 20)
        Me.txtCLowerRange.TabIndex = 11
        '
        'lblLowerRange
        '
        Me.lblLowerRange.BackColor = System.Drawing.Color.Transparent
        Me.lblLowerRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowerRange.ForeColor = System.Drawing.Color.Navy
        Me.lblLowerRange.Location = New System.Drawing.Point(295, 52)
        Me.lblLowerRange.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblLowerRange.Name = "lblLowerRange"
        Me.lblLowerRange.Size = New System.Drawing.Size(45, 35)
        Me.lblLowerRange.TabIndex = 3
        Me.lblLowerRange.Text = "Lower Value"
        '
        'txtFormula
        '
        Me.txtFormula.Location = New System.Drawing.Point(159, 369)
        Me.txtFormula.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtFormula.Name = "txtFormula"
        Me.txtFormula.Size = New System.Drawing.Size(369, 20)
        Me.txtFormula.TabIndex = 40
        '
        'lblFormula
        '
        Me.lblFormula.AutoSize = True
        Me.lblFormula.BackColor = System.Drawing.Color.Transparent
        Me.lblFormula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormula.ForeColor = System.Drawing.Color.Navy
        Me.lblFormula.Location = New System.Drawing.Point(11, 373)
        Me.lblFormula.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFormula.Name = "lblFormula"
        Me.lblFormula.Size = New System.Drawing.Size(118, 13)
        Me.lblFormula.TabIndex = 38
        Me.lblFormula.Text = "Calculation Formula"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(144, 373)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(11, 13)
        Me.Label14.TabIndex = 39
        Me.Label14.Text = ":"
        '
        'grpRange
        '
        Me.grpRange.Controls.Add(Me.chkFullLength)
        Me.grpRange.Controls.Add(Me.rdbText)
        Me.grpRange.Controls.Add(Me.rdbNumeric)
        Me.grpRange.Controls.Add(Me.pnlText)
        Me.grpRange.Controls.Add(Me.txtFMaxRange)
        Me.grpRange.Controls.Add(Me.txtFMinRange)
        Me.grpRange.Controls.Add(Me.txtMMaxRange)
        Me.grpRange.Controls.Add(Me.txtMMinRange)
        Me.grpRange.Controls.Add(Me.txtCMaxRange)
        Me.grpRange.Controls.Add(Me.lblMaxRange)
        Me.grpRange.Controls.Add(Me.txtCMinRange)
        Me.grpRange.Controls.Add(Me.lblMinRange)
        Me.grpRange.Controls.Add(Me.chkFValidation)
        Me.grpRange.Controls.Add(Me.txtFUpperRange)
        Me.grpRange.Controls.Add(Me.lblFCol)
        Me.grpRange.Controls.Add(Me.txtFNormalRange)
        Me.grpRange.Controls.Add(Me.txtFLowerRange)
        Me.grpRange.Controls.Add(Me.lblFemale)
        Me.grpRange.Controls.Add(Me.chkMValidation)
        Me.grpRange.Controls.Add(Me.txtMUpperRange)
        Me.grpRange.Controls.Add(Me.lblMCol)
        Me.grpRange.Controls.Add(Me.txtMNormalRange)
        Me.grpRange.Controls.Add(Me.txtMLowerRange)
        Me.grpRange.Controls.Add(Me.lblMale)
        Me.grpRange.Controls.Add(Me.lblValidationRequire)
        Me.grpRange.Controls.Add(Me.chkCValidation)
        Me.grpRange.Controls.Add(Me.lblNormalRange)
        Me.grpRange.Controls.Add(Me.txtCUpperRange)
        Me.grpRange.Controls.Add(Me.lblCCol)
        Me.grpRange.Controls.Add(Me.lblUpperRange)
        Me.grpRange.Controls.Add(Me.txtCNormalRange)
        Me.grpRange.Controls.Add(Me.txtCLowerRange)
        Me.grpRange.Controls.Add(Me.lblLowerRange)
        Me.grpRange.Controls.Add(Me.lblCommon)
        Me.grpRange.Controls.Add(Me.chkCompulsory)
        Me.grpRange.ForeColor = System.Drawing.Color.Navy
        Me.grpRange.Location = New System.Drawing.Point(12, 122)
        Me.grpRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.grpRange.Name = "grpRange"
        Me.grpRange.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.grpRange.Size = New System.Drawing.Size(515, 198)
        Me.grpRange.TabIndex = 28
        Me.grpRange.TabStop = False
        Me.grpRange.Text = "Range"
        '
        'chkFullLength
        '
        Me.chkFullLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkFullLength.Location = New System.Drawing.Point(5, 75)
        Me.chkFullLength.Name = "chkFullLength"
        Me.chkFullLength.Size = New System.Drawing.Size(68, 59)
        Me.chkFullLength.TabIndex = 59
        Me.chkFullLength.Text = "Print In Full Length"
        Me.chkFullLength.UseVisualStyleBackColor = True
        '
        'rdbText
        '
        Me.rdbText.AutoSize = True
        Me.rdbText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rdbText.ForeColor = System.Drawing.Color.Navy
        Me.rdbText.Location = New System.Drawing.Point(4, 47)
        Me.rdbText.Name = "rdbText"
        Me.rdbText.Size = New System.Drawing.Size(50, 17)
        Me.rdbText.TabIndex = 1
        Me.rdbText.TabStop = True
        Me.rdbText.Text = "Text"
        Me.rdbText.UseVisualStyleBackColor = True
        '
        'rdbNumeric
        '
        Me.rdbNumeric.AutoSize = True
        Me.rdbNumeric.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rdbNumeric.ForeColor = System.Drawing.Color.Navy
        Me.rdbNumeric.Location = New System.Drawing.Point(4, 24)
        Me.rdbNumeric.Name = "rdbNumeric"
        Me.rdbNumeric.Size = New System.Drawing.Size(71, 17)
        Me.rdbNumeric.TabIndex = 0
        Me.rdbNumeric.TabStop = True
        Me.rdbNumeric.Text = "Numeric"
        Me.rdbNumeric.UseVisualStyleBackColor = True
        '
        'pnlText
        '
        Me.pnlText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlText.Controls.Add(Me.cmbType)
        Me.pnlText.Controls.Add(Me.txtValue)
        Me.pnlText.Controls.Add(Me.chkAbNormal)
        Me.pnlText.Controls.Add(Me.btnUp)
        Me.pnlText.Controls.Add(Me.btnDown)
        Me.pnlText.Controls.Add(Me.dgvTest1)
        Me.pnlText.Controls.Add(Me.lblInsertDelete)
        Me.pnlText.Controls.Add(Me.Label6)
        Me.pnlText.Controls.Add(Me.txtTextRange)
        Me.pnlText.Controls.Add(Me.chkTValidation)
        Me.pnlText.Controls.Add(Me.lblText)
        Me.pnlText.Controls.Add(Me.Label9)
        Me.pnlText.Location = New System.Drawing.Point(76, 11)
        Me.pnlText.Name = "pnlText"
        Me.pnlText.Size = New System.Drawing.Size(436, 182)
        Me.pnlText.TabIndex = 36
        '
        'cmbType
        '
        Me.cmbType.AllowDrop = True
        Me.cmbType.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"Normal", "AbNormal"})
        Me.cmbType.Location = New System.Drawing.Point(292, 75)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(77, 21)
        Me.cmbType.TabIndex = 74
        Me.cmbType.Visible = False
        '
        'txtValue
        '
        Me.txtValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtValue.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtValue.Location = New System.Drawing.Point(93, 71)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(71, 26)
        Me.txtValue.TabIndex = 73
        Me.txtValue.Visible = False
        '
        'chkAbNormal
        '
        Me.chkAbNormal.AutoSize = True
        Me.chkAbNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkAbNormal.ForeColor = System.Drawing.Color.Navy
        Me.chkAbNormal.Location = New System.Drawing.Point(7, 137)
        Me.chkAbNormal.Name = "chkAbNormal"
        Me.chkAbNormal.Size = New System.Drawing.Size(173, 17)
        Me.chkAbNormal.TabIndex = 69
        Me.chkAbNormal.Text = "Abnormal If Not In Above "
        Me.chkAbNormal.UseVisualStyleBackColor = True
        '
        'btnUp
        '
        Me.btnUp.Location = New System.Drawing.Point(321, 135)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(52, 23)
        Me.btnUp.TabIndex = 58
        Me.btnUp.Text = "&Up(+)"
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        Me.btnDown.Location = New System.Drawing.Point(378, 135)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(52, 23)
        Me.btnDown.TabIndex = 59
        Me.btnDown.Text = "D&own(-)"
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'dgvTest1
        '
        Me.dgvTest1.BackgroundColor = System.Drawing.Color.White
        Me.dgvTest1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTest1.Location = New System.Drawing.Point(4, 29)
        Me.dgvTest1.Name = "dgvTest1"
        Me.dgvTest1.Size = New System.Drawing.Size(426, 103)
        Me.dgvTest1.TabIndex = 57
        '
        'lblInsertDelete
        '
        Me.lblInsertDelete.BackColor = System.Drawing.Color.Transparent
        Me.lblInsertDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInsertDelete.ForeColor = System.Drawing.Color.Magenta
        Me.lblInsertDelete.Location = New System.Drawing.Point(14, 160)
        Me.lblInsertDelete.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblInsertDelete.Name = "lblInsertDelete"
        Me.lblInsertDelete.Size = New System.Drawing.Size(406, 13)
        Me.lblInsertDelete.TabIndex = 37
        Me.lblInsertDelete.Text = "Press       {Insert} For Add New Row ,  {Alt}+{Delete} For Delete Row"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(514, 3)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(123, 21)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Validation Require ?"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTextRange
        '
        Me.txtTextRange.Location = New System.Drawing.Point(105, 3)
        Me.txtTextRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtTextRange.Name = "txtTextRange"
        Me.txtTextRange.Size = New System.Drawing.Size(326, 20)
        Me.txtTextRange.TabIndex = 34
        '
        'chkTValidation
        '
        Me.chkTValidation.AutoSize = True
        Me.chkTValidation.Location = New System.Drawing.Point(645, 6)
        Me.chkTValidation.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkTValidation.Name = "chkTValidation"
        Me.chkTValidation.Size = New System.Drawing.Size(15, 14)
        Me.chkTValidation.TabIndex = 35
        Me.chkTValidation.UseVisualStyleBackColor = True
        '
        'lblText
        '
        Me.lblText.BackColor = System.Drawing.Color.Transparent
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.Navy
        Me.lblText.Location = New System.Drawing.Point(6, 7)
        Me.lblText.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(83, 13)
        Me.lblText.TabIndex = 32
        Me.lblText.Text = "Normal Value"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(90, 7)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 13)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = ":"
        '
        'txtFMaxRange
        '
        Me.txtFMaxRange.Location = New System.Drawing.Point(445, 143)
        Me.txtFMaxRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtFMaxRange.Name = "txtFMaxRange"
        Me.txtFMaxRange.Size = New System.Drawing.Size(45, 20)
        Me.txtFMaxRange.TabIndex = 30
        '
        'txtFMinRange
        '
        Me.txtFMinRange.Location = New System.Drawing.Point(395, 143)
        Me.txtFMinRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtFMinRange.Name = "txtFMinRange"
        Me.txtFMinRange.Size = New System.Drawing.Size(45, 20)
        Me.txtFMinRange.TabIndex = 29
        '
        'txtMMaxRange
        '
        Me.txtMMaxRange.Location = New System.Drawing.Point(445, 117)
        Me.txtMMaxRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtMMaxRange.Name = "txtMMaxRange"
        Me.txtMMaxRange.Size = New System.Drawing.Size(45, 20)
        Me.txtMMaxRange.TabIndex = 22
        '
        'txtMMinRange
        '
        Me.txtMMinRange.Location = New System.Drawing.Point(395, 117)
        Me.txtMMinRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtMMinRange.Name = "txtMMinRange"
        Me.txtMMinRange.Size = New System.Drawing.Size(45, 20)
        Me.txtMMinRange.TabIndex = 21
        '
        'txtCMaxRange
        '
        Me.txtCMaxRange.Location = New System.Drawing.Point(445, 91)
        Me.txtCMaxRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCMaxRange.Name = "txtCMaxRange"
        Me.txtCMaxRange.Size = New System.Drawing.Size(45, 20)
        Me.txtCMaxRange.TabIndex = 14
        '
        'lblMaxRange
        '
        Me.lblMaxRange.BackColor = System.Drawing.Color.Transparent
        Me.lblMaxRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxRange.ForeColor = System.Drawing.Color.Navy
        Me.lblMaxRange.Location = New System.Drawing.Point(445, 52)
        Me.lblMaxRange.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMaxRange.Name = "lblMaxRange"
        Me.lblMaxRange.Size = New System.Drawing.Size(42, 35)
        Me.lblMaxRange.TabIndex = 6
        Me.lblMaxRange.Text = "Max. Value"
        '
        'txtCMinRange
        '
        Me.txtCMinRange.Location = New System.Drawing.Point(395, 91)
        Me.txtCMinRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtCMinRange.Name = "txtCMinRange"
        Me.txtCMinRange.Size = New System.Drawing.Size(45, 20)
        Me.txtCMinRange.TabIndex = 13
        '
        'lblMinRange
        '
        Me.lblMinRange.BackColor = System.Drawing.Color.Transparent
        Me.lblMinRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinRange.ForeColor = System.Drawing.Color.Navy
        Me.lblMinRange.Location = New System.Drawing.Point(395, 52)
        Me.lblMinRange.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMinRange.Name = "lblMinRange"
        Me.lblMinRange.Size = New System.Drawing.Size(45, 35)
        Me.lblMinRange.TabIndex = 5
        Me.lblMinRange.Text = "Min. Value"
        '
        'chkFValidation
        '
        Me.chkFValidation.AutoSize = True
        Me.chkFValidation.Location = New System.Drawing.Point(498, 146)
        Me.chkFValidation.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkFValidation.Name = "chkFValidation"
        Me.chkFValidation.Size = New System.Drawing.Size(15, 14)
        Me.chkFValidation.TabIndex = 31
        Me.chkFValidation.UseVisualStyleBackColor = True
        '
        'txtFUpperRange
        '
        Me.txtFUpperRange.Location = New System.Drawing.Point(345, 143)
        Me.txtFUpperRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtFUpperRange.Name = "txtFUpperRange"
        Me.txtFUpperRange.Size = New System.Drawing.Size(45, 20)
        Me.txtFUpperRange.TabIndex = 28
        '
        'lblFCol
        '
        Me.lblFCol.AutoSize = True
        Me.lblFCol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFCol.Location = New System.Drawing.Point(62, 147)
        Me.lblFCol.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFCol.Name = "lblFCol"
        Me.lblFCol.Size = New System.Drawing.Size(11, 13)
        Me.lblFCol.TabIndex = 25
        Me.lblFCol.Text = ":"
        '
        'txtFNormalRange
        '
        Me.txtFNormalRange.Location = New System.Drawing.Point(76, 143)
        Me.txtFNormalRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtFNormalRange.Name = "txtFNormalRange"
        Me.txtFNormalRange.Size = New System.Drawing.Size(214, 20)
        Me.txtFNormalRange.TabIndex = 26
        '
        'txtFLowerRange
        '
        Me.txtFLowerRange.Location = New System.Drawing.Point(295, 143)
        Me.txtFLowerRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtFLowerRange.Name = "txtFLowerRange"
        Me.txtFLowerRange.Size = New System.Drawing.Size(45, 20)
        Me.txtFLowerRange.TabIndex = 27
        '
        'lblFemale
        '
        Me.lblFemale.BackColor = System.Drawing.Color.Transparent
        Me.lblFemale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFemale.ForeColor = System.Drawing.Color.Navy
        Me.lblFemale.Location = New System.Drawing.Point(4, 147)
        Me.lblFemale.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFemale.Name = "lblFemale"
        Me.lblFemale.Size = New System.Drawing.Size(54, 13)
        Me.lblFemale.TabIndex = 24
        Me.lblFemale.Text = "Female"
        '
        'chkMValidation
        '
        Me.chkMValidation.AutoSize = True
        Me.chkMValidation.Location = New System.Drawing.Point(498, 120)
        Me.chkMValidation.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkMValidation.Name = "chkMValidation"
        Me.chkMValidation.Size = New System.Drawing.Size(15, 14)
        Me.chkMValidation.TabIndex = 23
        Me.chkMValidation.UseVisualStyleBackColor = True
        '
        'txtMUpperRange
        '
        Me.txtMUpperRange.Location = New System.Drawing.Point(345, 117)
        Me.txtMUpperRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtMUpperRange.Name = "txtMUpperRange"
        Me.txtMUpperRange.Size = New System.Drawing.Size(45, 20)
        Me.txtMUpperRange.TabIndex = 20
        '
        'lblMCol
        '
        Me.lblMCol.AutoSize = True
        Me.lblMCol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblMCol.Location = New System.Drawing.Point(62, 121)
        Me.lblMCol.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMCol.Name = "lblMCol"
        Me.lblMCol.Size = New System.Drawing.Size(11, 13)
        Me.lblMCol.TabIndex = 17
        Me.lblMCol.Text = ":"
        '
        'txtMNormalRange
        '
        Me.txtMNormalRange.Location = New System.Drawing.Point(76, 117)
        Me.txtMNormalRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtMNormalRange.Name = "txtMNormalRange"
        Me.txtMNormalRange.Size = New System.Drawing.Size(214, 20)
        Me.txtMNormalRange.TabIndex = 18
        '
        'txtMLowerRange
        '
        Me.txtMLowerRange.Location = New System.Drawing.Point(295, 117)
        Me.txtMLowerRange.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtMLowerRange.Name = "txtMLowerRange"
        Me.txtMLowerRange.Size = New System.Drawing.Size(45, 20)
        Me.txtMLowerRange.TabIndex = 19
        '
        'lblMale
        '
        Me.lblMale.BackColor = System.Drawing.Color.Transparent
        Me.lblMale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMale.ForeColor = System.Drawing.Color.Navy
        Me.lblMale.Location = New System.Drawing.Point(4, 121)
        Me.lblMale.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMale.Name = "lblMale"
        Me.lblMale.Size = New System.Drawing.Size(54, 13)
        Me.lblMale.TabIndex = 16
        Me.lblMale.Text = "Male"
        '
        'lblValidationRequire
        '
        Me.lblValidationRequire.BackColor = System.Drawing.Color.Transparent
        Me.lblValidationRequire.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValidationRequire.ForeColor = System.Drawing.Color.Navy
        Me.lblValidationRequire.Location = New System.Drawing.Point(495, 16)
        Me.lblValidationRequire.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblValidationRequire.Name = "lblValidationRequire"
        Me.lblValidationRequire.Size = New System.Drawing.Size(18, 71)
        Me.lblValidationRequire.TabIndex = 7
        Me.lblValidationRequire.Text = "C h e c k"
        '
        'chkCValidation
        '
        Me.chkCValidation.AutoSize = True
        Me.chkCValidation.Location = New System.Drawing.Point(498, 94)
        Me.chkCValidation.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkCValidation.Name = "chkCValidation"
        Me.chkCValidation.Size = New System.Drawing.Size(15, 14)
        Me.chkCValidation.TabIndex = 15
        Me.chkCValidation.UseVisualStyleBackColor = True
        '
        'lblNormalRange
        '
        Me.lblNormalRange.BackColor = System.Drawing.Color.Transparent
        Me.lblNormalRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNormalRange.ForeColor = System.Drawing.Color.Navy
        Me.lblNormalRange.Location = New System.Drawing.Point(76, 52)
        Me.lblNormalRange.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblNormalRange.Name = "lblNormalRange"
        Me.lblNormalRange.Size = New System.Drawing.Size(74, 35)
        Me.lblNormalRange.TabIndex = 2
        Me.lblNormalRange.Text = "Normal Value"
        '
        'chkCompulsory
        '
        Me.chkCompulsory.AutoSize = True
        Me.chkCompulsory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkCompulsory.ForeColor = System.Drawing.Color.Navy
        Me.chkCompulsory.Location = New System.Drawing.Point(420, 169)
        Me.chkCompulsory.Name = "chkCompulsory"
        Me.chkCompulsory.Size = New System.Drawing.Size(90, 17)
        Me.chkCompulsory.TabIndex = 69
        Me.chkCompulsory.Text = "Compulsory"
        Me.chkCompulsory.UseVisualStyleBackColor = True
        Me.chkCompulsory.Visible = False
        '
        'txtTestCode
        '
        Me.txtTestCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtTestCode.Location = New System.Drawing.Point(159, 28)
        Me.txtTestCode.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtTestCode.MaxLength = 10
        Me.txtTestCode.Name = "txtTestCode"
        Me.txtTestCode.Size = New System.Drawing.Size(72, 20)
        Me.txtTestCode.TabIndex = 7
        '
        'lblTestCode
        '
        Me.lblTestCode.AutoSize = True
        Me.lblTestCode.BackColor = System.Drawing.Color.Transparent
        Me.lblTestCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestCode.ForeColor = System.Drawing.Color.Navy
        Me.lblTestCode.Location = New System.Drawing.Point(9, 32)
        Me.lblTestCode.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTestCode.Name = "lblTestCode"
        Me.lblTestCode.Size = New System.Drawing.Size(65, 13)
        Me.lblTestCode.TabIndex = 5
        Me.lblTestCode.Text = "Test Code"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(144, 32)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(11, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = ":"
        '
        'txtPrintingName
        '
        Me.txtPrintingName.Location = New System.Drawing.Point(159, 74)
        Me.txtPrintingName.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtPrintingName.Name = "txtPrintingName"
        Me.txtPrintingName.Size = New System.Drawing.Size(369, 20)
        Me.txtPrintingName.TabIndex = 13
        '
        'lblPrintingName
        '
        Me.lblPrintingName.AutoSize = True
        Me.lblPrintingName.BackColor = System.Drawing.Color.Transparent
        Me.lblPrintingName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrintingName.ForeColor = System.Drawing.Color.Navy
        Me.lblPrintingName.Location = New System.Drawing.Point(11, 78)
        Me.lblPrintingName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPrintingName.Name = "lblPrintingName"
        Me.lblPrintingName.Size = New System.Drawing.Size(86, 13)
        Me.lblPrintingName.TabIndex = 11
        Me.lblPrintingName.Text = "Printing Name"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(144, 78)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(11, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = ":"
        '
        'txtAddDesc
        '
        Me.txtAddDesc.Enabled = False
        Me.txtAddDesc.Location = New System.Drawing.Point(419, 5)
        Me.txtAddDesc.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtAddDesc.Name = "txtAddDesc"
        Me.txtAddDesc.Size = New System.Drawing.Size(369, 20)
        Me.txtAddDesc.TabIndex = 16
        Me.txtAddDesc.Visible = False
        '
        'lblAddDesc
        '
        Me.lblAddDesc.AutoSize = True
        Me.lblAddDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblAddDesc.Enabled = False
        Me.lblAddDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddDesc.ForeColor = System.Drawing.Color.Navy
        Me.lblAddDesc.Location = New System.Drawing.Point(271, 9)
        Me.lblAddDesc.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAddDesc.Name = "lblAddDesc"
        Me.lblAddDesc.Size = New System.Drawing.Size(131, 13)
        Me.lblAddDesc.TabIndex = 14
        Me.lblAddDesc.Text = "Additional Description"
        Me.lblAddDesc.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(404, 9)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(11, 13)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = ":"
        Me.Label19.Visible = False
        '
        'chkAgeRange
        '
        Me.chkAgeRange.AutoSize = True
        Me.chkAgeRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkAgeRange.ForeColor = System.Drawing.Color.Navy
        Me.chkAgeRange.Location = New System.Drawing.Point(327, 100)
        Me.chkAgeRange.Name = "chkAgeRange"
        Me.chkAgeRange.Size = New System.Drawing.Size(89, 17)
        Me.chkAgeRange.TabIndex = 23
        Me.chkAgeRange.Text = "Age Range"
        Me.chkAgeRange.UseVisualStyleBackColor = True
        '
        'txtAgeFrom
        '
        Me.txtAgeFrom.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtAgeFrom.Location = New System.Drawing.Point(447, 98)
        Me.txtAgeFrom.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtAgeFrom.Name = "txtAgeFrom"
        Me.txtAgeFrom.Size = New System.Drawing.Size(26, 20)
        Me.txtAgeFrom.TabIndex = 25
        Me.txtAgeFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAgeTo
        '
        Me.txtAgeTo.BackColor = System.Drawing.SystemColors.Window
        Me.txtAgeTo.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtAgeTo.Location = New System.Drawing.Point(502, 98)
        Me.txtAgeTo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtAgeTo.Name = "txtAgeTo"
        Me.txtAgeTo.Size = New System.Drawing.Size(26, 20)
        Me.txtAgeTo.TabIndex = 27
        Me.txtAgeTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'From
        '
        Me.From.AutoSize = True
        Me.From.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.From.ForeColor = System.Drawing.Color.Navy
        Me.From.Location = New System.Drawing.Point(413, 102)
        Me.From.Name = "From"
        Me.From.Size = New System.Drawing.Size(34, 13)
        Me.From.TabIndex = 24
        Me.From.Text = "From"
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTo.ForeColor = System.Drawing.Color.Navy
        Me.lblTo.Location = New System.Drawing.Point(479, 102)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(22, 13)
        Me.lblTo.TabIndex = 26
        Me.lblTo.Text = "To"
        '
        'chkNewTest
        '
        Me.chkNewTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkNewTest.ForeColor = System.Drawing.Color.Navy
        Me.chkNewTest.Location = New System.Drawing.Point(367, 7)
        Me.chkNewTest.Name = "chkNewTest"
        Me.chkNewTest.Size = New System.Drawing.Size(161, 41)
        Me.chkNewTest.TabIndex = 2
        Me.chkNewTest.Text = "New Test With Same Detail"
        Me.chkNewTest.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblGoToNext)
        Me.Panel2.Controls.Add(Me.txtGoToNext)
        Me.Panel2.Controls.Add(Me.grdUnit)
        Me.Panel2.Controls.Add(Me.chkDefaultValue)
        Me.Panel2.Controls.Add(Me.chkUnitIfNumeric)
        Me.Panel2.Controls.Add(Me.txtHematologyInteger)
        Me.Panel2.Controls.Add(Me.txtHematologyDecimal)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.lblHematologyCalculation)
        Me.Panel2.Controls.Add(Me.txtHematologyCalculation)
        Me.Panel2.Controls.Add(Me.cmbHematologyAnalyser)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.lblHematologyAnalyser)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.lblCalculationResult)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.cmbPrintInReport)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.lblPrintInReport)
        Me.Panel2.Controls.Add(Me.cmbTestFor)
        Me.Panel2.Controls.Add(Me.grpRange)
        Me.Panel2.Controls.Add(Me.CmbIsActive)
        Me.Panel2.Controls.Add(Me.lblTestId)
        Me.Panel2.Controls.Add(Me.chkNewTest)
        Me.Panel2.Controls.Add(Me.lblTo)
        Me.Panel2.Controls.Add(Me.txtTestCode)
        Me.Panel2.Controls.Add(Me.btnSave)
        Me.Panel2.Controls.Add(Me.lblTestCode)
        Me.Panel2.Controls.Add(Me.btnExit)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.txtId)
        Me.Panel2.Controls.Add(Me.btnDelete)
        Me.Panel2.Controls.Add(Me.txtTestName)
        Me.Panel2.Controls.Add(Me.btnNew)
        Me.Panel2.Controls.Add(Me.lblTestName)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.lblIsActive)
        Me.Panel2.Controls.Add(Me.txtAddDesc)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.lblAddDesc)
        Me.Panel2.Controls.Add(Me.lblRemarks)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.txtRemarks)
        Me.Panel2.Controls.Add(Me.txtPrintingName)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.lblPrintingName)
        Me.Panel2.Controls.Add(Me.lblFormula)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.txtFormula)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.From)
        Me.Panel2.Controls.Add(Me.lblDefaultVal)
        Me.Panel2.Controls.Add(Me.txtAgeTo)
        Me.Panel2.Controls.Add(Me.txtDefaultValue)
        Me.Panel2.Controls.Add(Me.txtAgeFrom)
        Me.Panel2.Controls.Add(Me.chkAgeRange)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.lblUnit)
        Me.Panel2.Controls.Add(Me.lblTestFor)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Location = New System.Drawing.Point(4, 35)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(535, 558)
        Me.Panel2.TabIndex = 2
        '
        'lblGoToNext
        '
        Me.lblGoToNext.AutoSize = True
        Me.lblGoToNext.BackColor = System.Drawing.Color.Transparent
        Me.lblGoToNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGoToNext.ForeColor = System.Drawing.Color.Navy
        Me.lblGoToNext.Location = New System.Drawing.Point(358, 431)
        Me.lblGoToNext.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblGoToNext.Name = "lblGoToNext"
        Me.lblGoToNext.Size = New System.Drawing.Size(127, 13)
        Me.lblGoToNext.TabIndex = 70
        Me.lblGoToNext.Text = "Goto Next If Lenth = "
        '
        'txtGoToNext
        '
        Me.txtGoToNext.Location = New System.Drawing.Point(489, 427)
        Me.txtGoToNext.Name = "txtGoToNext"
        Me.txtGoToNext.Size = New System.Drawing.Size(27, 20)
        Me.txtGoToNext.TabIndex = 69
        Me.txtGoToNext.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grdUnit
        '
        Me.grdUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grdUnit.CheckValue = False
        Me.grdUnit.DbQuery = Nothing
        Me.grdUnit.HelpFrm = Nothing
        Me.grdUnit.Location = New System.Drawing.Point(158, 345)
        Me.grdUnit.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.grdUnit.Name = "grdUnit"
        Me.grdUnit.Size = New System.Drawing.Size(73, 20)
        Me.grdUnit.TabIndex = 34
        Me.grdUnit.TabNm = Nothing
        Me.grdUnit.TxtBkCo = System.Drawing.Color.Empty
        Me.grdUnit.TxtSeBkCo = System.Drawing.Color.Empty
        '
        'chkDefaultValue
        '
        Me.chkDefaultValue.AutoSize = True
        Me.chkDefaultValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkDefaultValue.ForeColor = System.Drawing.Color.Navy
        Me.chkDefaultValue.Location = New System.Drawing.Point(510, 324)
        Me.chkDefaultValue.Name = "chkDefaultValue"
        Me.chkDefaultValue.Size = New System.Drawing.Size(15, 14)
        Me.chkDefaultValue.TabIndex = 68
        Me.chkDefaultValue.UseVisualStyleBackColor = True
        '
        'chkUnitIfNumeric
        '
        Me.chkUnitIfNumeric.AutoSize = True
        Me.chkUnitIfNumeric.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkUnitIfNumeric.ForeColor = System.Drawing.Color.Navy
        Me.chkUnitIfNumeric.Location = New System.Drawing.Point(53, 349)
        Me.chkUnitIfNumeric.Name = "chkUnitIfNumeric"
        Me.chkUnitIfNumeric.Size = New System.Drawing.Size(84, 17)
        Me.chkUnitIfNumeric.TabIndex = 67
        Me.chkUnitIfNumeric.Text = "If Numeric"
        Me.chkUnitIfNumeric.UseVisualStyleBackColor = True
        Me.chkUnitIfNumeric.Visible = False
        '
        'txtHematologyInteger
        '
        Me.txtHematologyInteger.Location = New System.Drawing.Point(488, 479)
        Me.txtHematologyInteger.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtHematologyInteger.Name = "txtHematologyInteger"
        Me.txtHematologyInteger.Size = New System.Drawing.Size(19, 20)
        Me.txtHematologyInteger.TabIndex = 66
        Me.txtHematologyInteger.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHematologyDecimal
        '
        Me.txtHematologyDecimal.Location = New System.Drawing.Point(508, 479)
        Me.txtHematologyDecimal.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtHematologyDecimal.Name = "txtHematologyDecimal"
        Me.txtHematologyDecimal.Size = New System.Drawing.Size(19, 20)
        Me.txtHematologyDecimal.TabIndex = 65
        Me.txtHematologyDecimal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(388, 483)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(11, 13)
        Me.Label16.TabIndex = 64
        Me.Label16.Text = ":"
        '
        'lblHematologyCalculation
        '
        Me.lblHematologyCalculation.AutoSize = True
        Me.lblHematologyCalculation.BackColor = System.Drawing.Color.Transparent
        Me.lblHematologyCalculation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHematologyCalculation.ForeColor = System.Drawing.Color.Navy
        Me.lblHematologyCalculation.Location = New System.Drawing.Point(243, 483)
        Me.lblHematologyCalculation.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHematologyCalculation.Name = "lblHematologyCalculation"
        Me.lblHematologyCalculation.Size = New System.Drawing.Size(140, 13)
        Me.lblHematologyCalculation.TabIndex = 63
        Me.lblHematologyCalculation.Text = "Hematology Calculation"
        '
        'txtHematologyCalculation
        '
        Me.txtHematologyCalculation.Location = New System.Drawing.Point(403, 479)
        Me.txtHematologyCalculation.Name = "txtHematologyCalculation"
        Me.txtHematologyCalculation.Size = New System.Drawing.Size(83, 20)
        Me.txtHematologyCalculation.TabIndex = 62
        '
        'cmbHematologyAnalyser
        '
        Me.cmbHematologyAnalyser.AccessibleDescription = ""
        Me.cmbHematologyAnalyser.AccessibleName = ""
        Me.cmbHematologyAnalyser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHematologyAnalyser.FormattingEnabled = True
        Me.cmbHematologyAnalyser.Items.AddRange(New Object() {"HGB", "RBC", "WBC", "PLT", "HCT", "MCV", "MCH", "MCHC", "RDW", "PCT", "MPV", "PDW", "GR1", "LY1", "MO1", "GR2", "LY2", "MO2"})
        Me.cmbHematologyAnalyser.Location = New System.Drawing.Point(159, 477)
        Me.cmbHematologyAnalyser.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmbHematologyAnalyser.Name = "cmbHematologyAnalyser"
        Me.cmbHematologyAnalyser.Size = New System.Drawing.Size(72, 24)
        Me.cmbHematologyAnalyser.TabIndex = 61
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(144, 483)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(11, 13)
        Me.Label12.TabIndex = 60
        Me.Label12.Text = ":"
        '
        'lblHematologyAnalyser
        '
        Me.lblHematologyAnalyser.AutoSize = True
        Me.lblHematologyAnalyser.BackColor = System.Drawing.Color.Transparent
        Me.lblHematologyAnalyser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHematologyAnalyser.ForeColor = System.Drawing.Color.Navy
        Me.lblHematologyAnalyser.Location = New System.Drawing.Point(12, 483)
        Me.lblHematologyAnalyser.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHematologyAnalyser.Name = "lblHematologyAnalyser"
        Me.lblHematologyAnalyser.Size = New System.Drawing.Size(129, 13)
        Me.lblHematologyAnalyser.TabIndex = 59
        Me.lblHematologyAnalyser.Text = "Hematology Analyser "
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(143, 401)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(11, 13)
        Me.Label23.TabIndex = 58
        Me.Label23.Text = ":"
        '
        'lblCalculationResult
        '
        Me.lblCalculationResult.AutoSize = True
        Me.lblCalculationResult.BackColor = System.Drawing.Color.Transparent
        Me.lblCalculationResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalculationResult.ForeColor = System.Drawing.Color.Navy
        Me.lblCalculationResult.Location = New System.Drawing.Point(11, 401)
        Me.lblCalculationResult.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCalculationResult.Name = "lblCalculationResult"
        Me.lblCalculationResult.Size = New System.Drawing.Size(131, 13)
        Me.lblCalculationResult.TabIndex = 57
        Me.lblCalculationResult.Text = "Calculation Output In "
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.lblInteger)
        Me.Panel3.Controls.Add(Me.txtInteger)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.rdbDisplay)
        Me.Panel3.Controls.Add(Me.lblDecimal)
        Me.Panel3.Controls.Add(Me.txtDecimal)
        Me.Panel3.Controls.Add(Me.rdbResult)
        Me.Panel3.Location = New System.Drawing.Point(159, 395)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(369, 27)
        Me.Panel3.TabIndex = 56
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(218, 6)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(11, 13)
        Me.Label17.TabIndex = 63
        Me.Label17.Text = ":"
        '
        'lblInteger
        '
        Me.lblInteger.AutoSize = True
        Me.lblInteger.BackColor = System.Drawing.Color.Transparent
        Me.lblInteger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInteger.ForeColor = System.Drawing.Color.Navy
        Me.lblInteger.Location = New System.Drawing.Point(163, 6)
        Me.lblInteger.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblInteger.Name = "lblInteger"
        Me.lblInteger.Size = New System.Drawing.Size(47, 13)
        Me.lblInteger.TabIndex = 62
        Me.lblInteger.Text = "Integer"
        '
        'txtInteger
        '
        Me.txtInteger.Location = New System.Drawing.Point(233, 2)
        Me.txtInteger.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtInteger.Name = "txtInteger"
        Me.txtInteger.Size = New System.Drawing.Size(27, 20)
        Me.txtInteger.TabIndex = 64
        Me.txtInteger.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(316, 6)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 13)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = ":"
        '
        'rdbDisplay
        '
        Me.rdbDisplay.AutoSize = True
        Me.rdbDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbDisplay.ForeColor = System.Drawing.Color.Navy
        Me.rdbDisplay.Location = New System.Drawing.Point(71, 4)
        Me.rdbDisplay.Name = "rdbDisplay"
        Me.rdbDisplay.Size = New System.Drawing.Size(66, 17)
        Me.rdbDisplay.TabIndex = 1
        Me.rdbDisplay.TabStop = True
        Me.rdbDisplay.Text = "Display"
        Me.rdbDisplay.UseVisualStyleBackColor = True
        '
        'lblDecimal
        '
        Me.lblDecimal.AutoSize = True
        Me.lblDecimal.BackColor = System.Drawing.Color.Transparent
        Me.lblDecimal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDecimal.ForeColor = System.Drawing.Color.Navy
        Me.lblDecimal.Location = New System.Drawing.Point(261, 6)
        Me.lblDecimal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDecimal.Name = "lblDecimal"
        Me.lblDecimal.Size = New System.Drawing.Size(52, 13)
        Me.lblDecimal.TabIndex = 59
        Me.lblDecimal.Text = "Decimal"
        '
        'txtDecimal
        '
        Me.txtDecimal.Location = New System.Drawing.Point(328, 2)
        Me.txtDecimal.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDecimal.Name = "txtDecimal"
        Me.txtDecimal.Size = New System.Drawing.Size(27, 20)
        Me.txtDecimal.TabIndex = 61
        Me.txtDecimal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rdbResult
        '
        Me.rdbResult.AutoSize = True
        Me.rdbResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbResult.ForeColor = System.Drawing.Color.Navy
        Me.rdbResult.Location = New System.Drawing.Point(6, 4)
        Me.rdbResult.Name = "rdbResult"
        Me.rdbResult.Size = New System.Drawing.Size(61, 17)
        Me.rdbResult.TabIndex = 0
        Me.rdbResult.TabStop = True
        Me.rdbResult.Text = "Result"
        Me.rdbResult.UseVisualStyleBackColor = True
        '
        'cmbPrintInReport
        '
        Me.cmbPrintInReport.AccessibleDescription = ""
        Me.cmbPrintInReport.AccessibleName = ""
        Me.cmbPrintInReport.FormattingEnabled = True
        Me.cmbPrintInReport.Items.AddRange(New Object() {"YES", "No"})
        Me.cmbPrintInReport.Location = New System.Drawing.Point(455, 451)
        Me.cmbPrintInReport.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmbPrintInReport.Name = "cmbPrintInReport"
        Me.cmbPrintInReport.Size = New System.Drawing.Size(73, 21)
        Me.cmbPrintInReport.TabIndex = 49
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label21.Location = New System.Drawing.Point(439, 455)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(11, 13)
        Me.Label21.TabIndex = 48
        Me.Label21.Text = ":"
        '
        'lblPrintInReport
        '
        Me.lblPrintInReport.AutoSize = True
        Me.lblPrintInReport.BackColor = System.Drawing.Color.Transparent
        Me.lblPrintInReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrintInReport.ForeColor = System.Drawing.Color.Navy
        Me.lblPrintInReport.Location = New System.Drawing.Point(342, 455)
        Me.lblPrintInReport.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPrintInReport.Name = "lblPrintInReport"
        Me.lblPrintInReport.Size = New System.Drawing.Size(90, 13)
        Me.lblPrintInReport.TabIndex = 47
        Me.lblPrintInReport.Text = "Print In Report"
        '
        'btnSave
        '
        Me.btnSave.BackgroundImage = CType(resources.GetObject("btnSave.BackgroundImage"), System.Drawing.Image)
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(220, 525)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(89, 29)
        Me.btnSave.TabIndex = 50
        Me.btnSave.Text = "&SAVE"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.BackgroundImage = CType(resources.GetObject("btnExit.BackgroundImage"), System.Drawing.Image)
        Me.btnExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(398, 525)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(89, 29)
        Me.btnExit.TabIndex = 54
        Me.btnExit.Text = "E&XIT"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.BackgroundImage = CType(resources.GetObject("btnDelete.BackgroundImage"), System.Drawing.Image)
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(309, 525)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(89, 29)
        Me.btnDelete.TabIndex = 53
        Me.btnDelete.Text = "&DELETE"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.BackgroundImage = CType(resources.GetObject("btnNew.BackgroundImage"), System.Drawing.Image)
        Me.btnNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Location = New System.Drawing.Point(131, 525)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(89, 29)
        Me.btnNew.TabIndex = 51
        Me.btnNew.Text = "&NEW"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'pnlFormula
        '
        Me.pnlFormula.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFormula.Controls.Add(Me.dgvFormula)
        Me.pnlFormula.Controls.Add(Me.txtSearchTestFormula)
        Me.pnlFormula.Location = New System.Drawing.Point(1021, 467)
        Me.pnlFormula.Name = "pnlFormula"
        Me.pnlFormula.Size = New System.Drawing.Size(481, 176)
        Me.pnlFormula.TabIndex = 54
        '
        'dgvFormula
        '
        Me.dgvFormula.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFormula.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFormula.Location = New System.Drawing.Point(0, 0)
        Me.dgvFormula.Name = "dgvFormula"
        Me.dgvFormula.Size = New System.Drawing.Size(479, 174)
        Me.dgvFormula.TabIndex = 0
        '
        'txtSearchTestFormula
        '
        Me.txtSearchTestFormula.Location = New System.Drawing.Point(178, 10)
        Me.txtSearchTestFormula.Name = "txtSearchTestFormula"
        Me.txtSearchTestFormula.Size = New System.Drawing.Size(288, 20)
        Me.txtSearchTestFormula.TabIndex = 59
        '
        'lbltitle
        '
        Me.lbltitle.BackColor = System.Drawing.Color.Transparent
        Me.lbltitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitle.ForeColor = System.Drawing.Color.Navy
        Me.lbltitle.Image = CType(resources.GetObject("lbltitle.Image"), System.Drawing.Image)
        Me.lbltitle.Location = New System.Drawing.Point(0, 0)
        Me.lbltitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(1004, 30)
        Me.lbltitle.TabIndex = 0
        Me.lbltitle.Text = "Test Master"
        Me.lbltitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmTestMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(1002, 596)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.lblmode)
        Me.Controls.Add(Me.lbltitle)
        Me.Controls.Add(Me.pnlFormula)
        Me.Controls.Add(Me.Panel2)
        Me.Font = My.MySettings.Default.Font
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTestMaster"
        Me.Text = "Test Master"
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRange.ResumeLayout(False)
        Me.grpRange.PerformLayout()
        Me.pnlText.ResumeLayout(False)
        Me.pnlText.PerformLayout()
        CType(Me.dgvTest1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlFormula.ResumeLayout(False)
        Me.pnlFormula.PerformLayout()
        CType(Me.dgvFormula, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
