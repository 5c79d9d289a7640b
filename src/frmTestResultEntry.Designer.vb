Partial Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTestResultEntry))
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblmode = New System.Windows.Forms.Label
        Me.lblColLab = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.gridCollectionman = New Laboratory.gridtxt1
        Me.lblColCollectionman = New System.Windows.Forms.Label
        Me.lblCollectionMan = New System.Windows.Forms.Label
        Me.btnResult = New System.Windows.Forms.Button
        Me.gridDoctor2 = New Laboratory.gridtxt1
        Me.pnlPatient = New System.Windows.Forms.Panel
        Me.dgvPatient = New System.Windows.Forms.DataGridView
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblMessage = New System.Windows.Forms.Label
        Me.dgvPatientRemovable = New System.Windows.Forms.DataGridView
        Me.S_PatientId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.S_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.S_CaseNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.S_PatientName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.S_PlusMinus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.S_Test = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.S_Age = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.S_AgeType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.S_Gender = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.S_Amount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.S_MobNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtDoctor = New System.Windows.Forms.TextBox
        Me.pnlRS232 = New System.Windows.Forms.Panel
        Me.dgvRS232 = New System.Windows.Forms.DataGridView
        Me.Sr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SeqNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LabNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Data = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnClose2 = New System.Windows.Forms.Button
        Me.lblComboLength = New System.Windows.Forms.Label
        Me.lblHematologyAnalyser = New System.Windows.Forms.Label
        Me.pnlPrint = New System.Windows.Forms.Panel
        Me.dgvPrint = New System.Windows.Forms.DataGridView
        Me.Chk1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ProfileId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProfileName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BioChem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblPrint = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.pnlProfileSet = New System.Windows.Forms.Panel
        Me.btnCloseSet = New System.Windows.Forms.Button
        Me.dgvProfileSet = New System.Windows.Forms.DataGridView
        Me.txtNA = New System.Windows.Forms.TextBox
        Me.lblColPatientType = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.lblCatagory = New System.Windows.Forms.Label
        Me.lblPatientType = New System.Windows.Forms.Label
        Me.dgvAttachment = New System.Windows.Forms.DataGridView
        Me.Chk = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Imag = New System.Windows.Forms.DataGridViewImageColumn
        Me.Title = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Remark = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.btnSMS = New System.Windows.Forms.Button
        Me.btnPrintBill = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnPrintReport = New System.Windows.Forms.Button
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.lblPageBreak = New System.Windows.Forms.Label
        Me.cmbPageBreak = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.lblDay = New System.Windows.Forms.Label
        Me.lblMonth = New System.Windows.Forms.Label
        Me.lblYear = New System.Windows.Forms.Label
        Me.txtDays = New System.Windows.Forms.TextBox
        Me.txtMonths = New System.Windows.Forms.TextBox
        Me.chkChangeLabNo = New System.Windows.Forms.CheckBox
        Me.lblInvoiceNo = New System.Windows.Forms.Label
        Me.lblInvoiceColon = New System.Windows.Forms.Label
        Me.txtInvoiceNo = New System.Windows.Forms.TextBox
        Me.chkLabNo = New System.Windows.Forms.CheckBox
        Me.cmbCollectionType = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblGender = New System.Windows.Forms.Label
        Me.txtAge = New System.Windows.Forms.TextBox
        Me.lblAge = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPatientName = New System.Windows.Forms.TextBox
        Me.lblCaseNo = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.txtMobNo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblMobNo = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbAgeType = New System.Windows.Forms.ComboBox
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.cmbGender = New System.Windows.Forms.ComboBox
        Me.cmbCaseNo = New System.Windows.Forms.ComboBox
        Me.pnlCharges = New System.Windows.Forms.Panel
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtServiceCharge = New System.Windows.Forms.TextBox
        Me.txtServiceChargePer = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblExpenses = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.lblChargeType = New System.Windows.Forms.Label
        Me.lblTotalCharge = New System.Windows.Forms.Label
        Me.lblDiscount = New System.Windows.Forms.Label
        Me.txtExpenses = New System.Windows.Forms.TextBox
        Me.lblAdvance = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtCharge = New System.Windows.Forms.TextBox
        Me.txtDiscount = New System.Windows.Forms.TextBox
        Me.txtAdvance = New System.Windows.Forms.TextBox
        Me.cmbChargeType = New System.Windows.Forms.ComboBox
        Me.txtDiscPer = New System.Windows.Forms.TextBox
        Me.lblNet = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtDueAmount = New System.Windows.Forms.TextBox
        Me.lblPayableAmount = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPayableAmount = New System.Windows.Forms.TextBox
        Me.btnCatagoryName = New System.Windows.Forms.Button
        Me.txtId = New System.Windows.Forms.TextBox
        Me.gridDoctor = New Laboratory.gridtxt1
        Me.txtSearchCatagory = New System.Windows.Forms.TextBox
        Me.dgvCatagory = New System.Windows.Forms.DataGridView
        Me.txtImage = New System.Windows.Forms.TextBox
        Me.txtPatientType = New System.Windows.Forms.TextBox
        Me.cmbImage = New System.Windows.Forms.ComboBox
        Me.btnAddImage = New System.Windows.Forms.Button
        Me.dgvTestGroup = New System.Windows.Forms.DataGridView
        Me.cmbResult = New System.Windows.Forms.ComboBox
        Me.txtCost = New System.Windows.Forms.TextBox
        Me.txtCatCost = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblCatCost = New System.Windows.Forms.Label
        Me.txtCostOn = New System.Windows.Forms.TextBox
        Me.txtResult = New System.Windows.Forms.TextBox
        Me.txtLabNo = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblCostOn = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblReference = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblLabNo = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtDoctor2 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblReference2 = New System.Windows.Forms.Label
        Me.dgvTest = New System.Windows.Forms.DataGridView
        Me.TestChk = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PlusMinus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CatagoryId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TestGroupId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Revision = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TestId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TestCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TestName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ApproxResult = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Display = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TestResult = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TestResult2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tvalue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NORT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Unit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TestRange = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TestCost = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LabCharge = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UrgentCharge = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Expenses = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Commission = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Discount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IsSubGroup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrintInReport = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Formula = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CatagoryName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TLowerRange = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TUpperRange = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TMinRange = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TMaxRange = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TValidation = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TRemarks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TResultInteger = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TResultDecimal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TUnitIfNumeric = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TUnit2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TDefaultValuepaste = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TDefaultValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TGoToNext = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtResult2 = New System.Windows.Forms.TextBox
        Me.chkValidation = New System.Windows.Forms.CheckBox
        Me.rtbHematologyData = New System.Windows.Forms.RichTextBox
        Me.pnlSearch = New System.Windows.Forms.Panel
        Me.gridProfileName = New Laboratory.gridtxt1
        Me.chkProfileName = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.grpSearchBy = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.grpShow = New System.Windows.Forms.GroupBox
        Me.btnShow = New System.Windows.Forms.Button
        Me.grpPatientName = New System.Windows.Forms.GroupBox
        Me.rdbCPatient = New System.Windows.Forms.RadioButton
        Me.rdbSPatient = New System.Windows.Forms.RadioButton
        Me.chkPatientName = New System.Windows.Forms.CheckBox
        Me.txtSearchPatientName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.grpDoctorName = New System.Windows.Forms.GroupBox
        Me.rdbCReferenceBy = New System.Windows.Forms.RadioButton
        Me.chkReferenceBy = New System.Windows.Forms.CheckBox
        Me.rdbSReferenceBy = New System.Windows.Forms.RadioButton
        Me.txtSearchReferenceBy = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.grpMobileNo = New System.Windows.Forms.GroupBox
        Me.rdbCMobile = New System.Windows.Forms.RadioButton
        Me.chkMobileNo = New System.Windows.Forms.CheckBox
        Me.rdbSMobile = New System.Windows.Forms.RadioButton
        Me.txtSearchMobileNo = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.grpDate = New System.Windows.Forms.GroupBox
        Me.chkDate = New System.Windows.Forms.CheckBox
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.Label25 = New System.Windows.Forms.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.Label26 = New System.Windows.Forms.Label
        Me.btnExit2 = New System.Windows.Forms.Button
        Me.dgvSearch = New System.Windows.Forms.DataGridView
        Me.pnlImage = New System.Windows.Forms.Panel
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.tmrCatagory = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.pnlPatient.SuspendLayout()
        CType(Me.dgvPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvPatientRemovable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRS232.SuspendLayout()
        CType(Me.dgvRS232, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPrint.SuspendLayout()
        CType(Me.dgvPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlProfileSet.SuspendLayout()
        CType(Me.dgvProfileSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        CType(Me.dgvAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnlCharges.SuspendLayout()
        CType(Me.dgvCatagory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTestGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSearch.SuspendLayout()
        Me.grpSearchBy.SuspendLayout()
        Me.grpShow.SuspendLayout()
        Me.grpPatientName.SuspendLayout()
        Me.grpDoctorName.SuspendLayout()
        Me.grpMobileNo.SuspendLayout()
        Me.grpDate.SuspendLayout()
        CType(Me.dgvSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblmode
        '
        Me.lblmode.Location = New System.Drawing.Point(873, 32)
        Me.lblmode.Name = "lblmode"
        Me.lblmode.Size = New System.Drawing.Size(25, 13)
        Me.lblmode.TabIndex = 3
        Me.lblmode.Text = "INS"
        Me.lblmode.Visible = False
        '
        'lblColLab
        '
        Me.lblColLab.AutoSize = True
        Me.lblColLab.Location = New System.Drawing.Point(582, 150)
        Me.lblColLab.Name = "lblColLab"
        Me.lblColLab.Size = New System.Drawing.Size(10, 13)
        Me.lblColLab.TabIndex = 7
        Me.lblColLab.Text = ":"
        Me.lblColLab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.gridCollectionman)
        Me.Panel1.Controls.Add(Me.lblColCollectionman)
        Me.Panel1.Controls.Add(Me.lblCollectionMan)
        Me.Panel1.Controls.Add(Me.btnResult)
        Me.Panel1.Controls.Add(Me.gridDoctor2)
        Me.Panel1.Controls.Add(Me.pnlPatient)
        Me.Panel1.Controls.Add(Me.lblMessage)
        Me.Panel1.Controls.Add(Me.dgvPatientRemovable)
        Me.Panel1.Controls.Add(Me.txtDoctor)
        Me.Panel1.Controls.Add(Me.pnlRS232)
        Me.Panel1.Controls.Add(Me.lblComboLength)
        Me.Panel1.Controls.Add(Me.lblHematologyAnalyser)
        Me.Panel1.Controls.Add(Me.pnlPrint)
        Me.Panel1.Controls.Add(Me.pnlProfileSet)
        Me.Panel1.Controls.Add(Me.txtNA)
        Me.Panel1.Controls.Add(Me.lblmode)
        Me.Panel1.Controls.Add(Me.lblColPatientType)
        Me.Panel1.Controls.Add(Me.Panel12)
        Me.Panel1.Controls.Add(Me.lblPatientType)
        Me.Panel1.Controls.Add(Me.dgvAttachment)
        Me.Panel1.Controls.Add(Me.Panel10)
        Me.Panel1.Controls.Add(Me.Panel9)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.pnlCharges)
        Me.Panel1.Controls.Add(Me.btnCatagoryName)
        Me.Panel1.Controls.Add(Me.txtId)
        Me.Panel1.Controls.Add(Me.gridDoctor)
        Me.Panel1.Controls.Add(Me.txtSearchCatagory)
        Me.Panel1.Controls.Add(Me.dgvCatagory)
        Me.Panel1.Controls.Add(Me.txtImage)
        Me.Panel1.Controls.Add(Me.txtPatientType)
        Me.Panel1.Controls.Add(Me.cmbImage)
        Me.Panel1.Controls.Add(Me.btnAddImage)
        Me.Panel1.Controls.Add(Me.dgvTestGroup)
        Me.Panel1.Controls.Add(Me.cmbResult)
        Me.Panel1.Controls.Add(Me.txtCost)
        Me.Panel1.Controls.Add(Me.txtCatCost)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.lblCatCost)
        Me.Panel1.Controls.Add(Me.txtCostOn)
        Me.Panel1.Controls.Add(Me.txtResult)
        Me.Panel1.Controls.Add(Me.txtLabNo)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.lblCostOn)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.lblReference)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lblColLab)
        Me.Panel1.Controls.Add(Me.lblLabNo)
        Me.Panel1.Controls.Add(Me.txtAddress)
        Me.Panel1.Controls.Add(Me.lblAddress)
        Me.Panel1.Controls.Add(Me.txtDoctor2)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.lblReference2)
        Me.Panel1.Controls.Add(Me.dgvTest)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(996, 590)
        Me.Panel1.TabIndex = 2
        '
        'gridCollectionman
        '
        Me.gridCollectionman.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gridCollectionman.CheckValue = False
        Me.gridCollectionman.DbQuery = "Select CollectionmanId,CollectionmanName From MstCollectionman"
        Me.gridCollectionman.HelpFrm = Nothing
        Me.gridCollectionman.Location = New System.Drawing.Point(129, 387)
        Me.gridCollectionman.Name = "gridCollectionman"
        Me.gridCollectionman.Size = New System.Drawing.Size(221, 22)
        Me.gridCollectionman.TabIndex = 129
        Me.gridCollectionman.TabNm = Nothing
        Me.gridCollectionman.TxtBkCo = System.Drawing.Color.Empty
        Me.gridCollectionman.TxtSeBkCo = System.Drawing.Color.Empty
        Me.gridCollectionman.Visible = False
        '
        'lblColCollectionman
        '
        Me.lblColCollectionman.AutoSize = True
        Me.lblColCollectionman.Location = New System.Drawing.Point(113, 392)
        Me.lblColCollectionman.Name = "lblColCollectionman"
        Me.lblColCollectionman.Size = New System.Drawing.Size(10, 13)
        Me.lblColCollectionman.TabIndex = 128
        Me.lblColCollectionman.Text = ":"
        Me.lblColCollectionman.Visible = False
        '
        'lblCollectionMan
        '
        Me.lblCollectionMan.AutoSize = True
        Me.lblCollectionMan.ForeColor = System.Drawing.Color.Maroon
        Me.lblCollectionMan.Location = New System.Drawing.Point(7, 392)
        Me.lblCollectionMan.Name = "lblCollectionMan"
        Me.lblCollectionMan.Size = New System.Drawing.Size(104, 13)
        Me.lblCollectionMan.TabIndex = 126
        Me.lblCollectionMan.Text = "Sample Collected By"
        Me.lblCollectionMan.Visible = False
        '
        'btnResult
        '
        Me.btnResult.BackColor = System.Drawing.Color.Red
        Me.btnResult.Location = New System.Drawing.Point(531, 71)
        Me.btnResult.Name = "btnResult"
        Me.btnResult.Size = New System.Drawing.Size(75, 23)
        Me.btnResult.TabIndex = 125
        Me.btnResult.Text = "Button1"
        Me.btnResult.UseVisualStyleBackColor = False
        '
        'gridDoctor2
        '
        Me.gridDoctor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gridDoctor2.CheckValue = False
        Me.gridDoctor2.DbQuery = "Select DoctorId,DoctorName From MstDoctor Where IsActive=True"
        Me.gridDoctor2.HelpFrm = Nothing
        Me.gridDoctor2.Location = New System.Drawing.Point(96, 168)
        Me.gridDoctor2.Name = "gridDoctor2"
        Me.gridDoctor2.Size = New System.Drawing.Size(248, 23)
        Me.gridDoctor2.TabIndex = 123
        Me.gridDoctor2.TabNm = Nothing
        Me.gridDoctor2.TxtBkCo = System.Drawing.Color.Empty
        Me.gridDoctor2.TxtSeBkCo = System.Drawing.Color.Empty
        Me.gridDoctor2.Visible = False
        '
        'pnlPatient
        '
        Me.pnlPatient.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPatient.Controls.Add(Me.dgvPatient)
        Me.pnlPatient.Controls.Add(Me.Label18)
        Me.pnlPatient.Controls.Add(Me.Label17)
        Me.pnlPatient.Controls.Add(Me.Label16)
        Me.pnlPatient.Controls.Add(Me.Label15)
        Me.pnlPatient.Location = New System.Drawing.Point(908, 81)
        Me.pnlPatient.Name = "pnlPatient"
        Me.pnlPatient.Size = New System.Drawing.Size(992, 150)
        Me.pnlPatient.TabIndex = 120
        Me.pnlPatient.Visible = False
        '
        'dgvPatient
        '
        Me.dgvPatient.BackgroundColor = System.Drawing.Color.White
        Me.dgvPatient.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPatient.Location = New System.Drawing.Point(0, 0)
        Me.dgvPatient.Name = "dgvPatient"
        Me.dgvPatient.Size = New System.Drawing.Size(740, 148)
        Me.dgvPatient.TabIndex = 118
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Lavender
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Magenta
        Me.Label18.Location = New System.Drawing.Point(764, 75)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(208, 23)
        Me.Label18.TabIndex = 122
        Me.Label18.Text = "  {V}     -   View Report"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Lavender
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Magenta
        Me.Label17.Location = New System.Drawing.Point(764, 106)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(208, 23)
        Me.Label17.TabIndex = 121
        Me.Label17.Text = " {Esc}   -  Exit Window"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Lavender
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Magenta
        Me.Label16.Location = New System.Drawing.Point(764, 44)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(208, 23)
        Me.Label16.TabIndex = 120
        Me.Label16.Text = "{Enter}  -  Select Patient"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Lavender
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Magenta
        Me.Label15.Location = New System.Drawing.Point(764, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(208, 23)
        Me.Label15.TabIndex = 119
        Me.Label15.Text = "{↓} {↑}  -  Move"
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblMessage.Location = New System.Drawing.Point(357, 534)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(631, 16)
        Me.lblMessage.TabIndex = 119
        Me.lblMessage.Text = "{F2} - Goto Test Selection/ Result Entry, {F5} - Edit Test Detail, "
        '
        'dgvPatientRemovable
        '
        Me.dgvPatientRemovable.AllowUserToAddRows = False
        Me.dgvPatientRemovable.AllowUserToDeleteRows = False
        Me.dgvPatientRemovable.AllowUserToResizeColumns = False
        Me.dgvPatientRemovable.AllowUserToResizeRows = False
        Me.dgvPatientRemovable.BackgroundColor = System.Drawing.Color.White
        Me.dgvPatientRemovable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPatientRemovable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.S_PatientId, Me.S_Date, Me.S_CaseNo, Me.S_PatientName, Me.S_PlusMinus, Me.S_Test, Me.S_Age, Me.S_AgeType, Me.S_Gender, Me.S_Amount, Me.S_MobNo})
        Me.dgvPatientRemovable.Location = New System.Drawing.Point(20, 210)
        Me.dgvPatientRemovable.Name = "dgvPatientRemovable"
        Me.dgvPatientRemovable.ReadOnly = True
        Me.dgvPatientRemovable.RowHeadersVisible = False
        Me.dgvPatientRemovable.Size = New System.Drawing.Size(131, 59)
        Me.dgvPatientRemovable.TabIndex = 52
        Me.dgvPatientRemovable.Visible = False
        '
        'S_PatientId
        '
        Me.S_PatientId.HeaderText = "PatientId"
        Me.S_PatientId.Name = "S_PatientId"
        Me.S_PatientId.ReadOnly = True
        Me.S_PatientId.Visible = False
        '
        'S_Date
        '
        Me.S_Date.HeaderText = "Date"
        Me.S_Date.Name = "S_Date"
        Me.S_Date.ReadOnly = True
        Me.S_Date.Width = 70
        '
        'S_CaseNo
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.S_CaseNo.DefaultCellStyle = DataGridViewCellStyle22
        Me.S_CaseNo.HeaderText = "Lab No"
        Me.S_CaseNo.Name = "S_CaseNo"
        Me.S_CaseNo.ReadOnly = True
        Me.S_CaseNo.Width = 40
        '
        'S_PatientName
        '
        Me.S_PatientName.HeaderText = "Patient Name"
        Me.S_PatientName.Name = "S_PatientName"
        Me.S_PatientName.ReadOnly = True
        Me.S_PatientName.Width = 200
        '
        'S_PlusMinus
        '
        Me.S_PlusMinus.HeaderText = "[+/-]"
        Me.S_PlusMinus.Name = "S_PlusMinus"
        Me.S_PlusMinus.ReadOnly = True
        Me.S_PlusMinus.Width = 25
        '
        'S_Test
        '
        Me.S_Test.HeaderText = "Test Name"
        Me.S_Test.Name = "S_Test"
        Me.S_Test.ReadOnly = True
        Me.S_Test.Width = 480
        '
        'S_Age
        '
        Me.S_Age.HeaderText = "Age"
        Me.S_Age.Name = "S_Age"
        Me.S_Age.ReadOnly = True
        Me.S_Age.Visible = False
        '
        'S_AgeType
        '
        Me.S_AgeType.HeaderText = "AgeType"
        Me.S_AgeType.Name = "S_AgeType"
        Me.S_AgeType.ReadOnly = True
        Me.S_AgeType.Visible = False
        '
        'S_Gender
        '
        Me.S_Gender.HeaderText = "Gender"
        Me.S_Gender.Name = "S_Gender"
        Me.S_Gender.ReadOnly = True
        Me.S_Gender.Visible = False
        '
        'S_Amount
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N0"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.S_Amount.DefaultCellStyle = DataGridViewCellStyle23
        Me.S_Amount.HeaderText = "Amount"
        Me.S_Amount.Name = "S_Amount"
        Me.S_Amount.ReadOnly = True
        Me.S_Amount.Width = 70
        '
        'S_MobNo
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.NullValue = Nothing
        Me.S_MobNo.DefaultCellStyle = DataGridViewCellStyle8
        Me.S_MobNo.HeaderText = "Mobile No"
        Me.S_MobNo.Name = "S_MobNo"
        Me.S_MobNo.ReadOnly = True
        Me.S_MobNo.Visible = False
        '
        'txtDoctor
        '
        Me.txtDoctor.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDoctor.Location = New System.Drawing.Point(96, 138)
        Me.txtDoctor.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDoctor.Name = "txtDoctor"
        Me.txtDoctor.Size = New System.Drawing.Size(248, 21)
        Me.txtDoctor.TabIndex = 115
        '
        'pnlRS232
        '
        Me.pnlRS232.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRS232.Controls.Add(Me.dgvRS232)
        Me.pnlRS232.Controls.Add(Me.btnClose2)
        Me.pnlRS232.Location = New System.Drawing.Point(874, 95)
        Me.pnlRS232.Name = "pnlRS232"
        Me.pnlRS232.Size = New System.Drawing.Size(317, 271)
        Me.pnlRS232.TabIndex = 117
        Me.pnlRS232.Visible = False
        '
        'dgvRS232
        '
        Me.dgvRS232.AllowUserToAddRows = False
        Me.dgvRS232.AllowUserToDeleteRows = False
        Me.dgvRS232.AllowUserToResizeRows = False
        Me.dgvRS232.BackgroundColor = System.Drawing.Color.White
        Me.dgvRS232.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRS232.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sr, Me.SeqNo, Me.RDate, Me.LabNo, Me.Data})
        Me.dgvRS232.Location = New System.Drawing.Point(3, 3)
        Me.dgvRS232.Name = "dgvRS232"
        Me.dgvRS232.ReadOnly = True
        Me.dgvRS232.RowHeadersVisible = False
        Me.dgvRS232.Size = New System.Drawing.Size(309, 234)
        Me.dgvRS232.TabIndex = 112
        '
        'Sr
        '
        Me.Sr.HeaderText = "Sr"
        Me.Sr.Name = "Sr"
        Me.Sr.ReadOnly = True
        Me.Sr.Width = 30
        '
        'SeqNo
        '
        Me.SeqNo.HeaderText = "Seq No."
        Me.SeqNo.Name = "SeqNo"
        Me.SeqNo.ReadOnly = True
        Me.SeqNo.Width = 70
        '
        'RDate
        '
        Me.RDate.HeaderText = "Date & Time"
        Me.RDate.Name = "RDate"
        Me.RDate.ReadOnly = True
        Me.RDate.Width = 140
        '
        'LabNo
        '
        Me.LabNo.HeaderText = "Lab No."
        Me.LabNo.Name = "LabNo"
        Me.LabNo.ReadOnly = True
        Me.LabNo.Width = 50
        '
        'Data
        '
        Me.Data.HeaderText = "Data"
        Me.Data.Name = "Data"
        Me.Data.ReadOnly = True
        Me.Data.Visible = False
        '
        'btnClose2
        '
        Me.btnClose2.Location = New System.Drawing.Point(120, 242)
        Me.btnClose2.Name = "btnClose2"
        Me.btnClose2.Size = New System.Drawing.Size(75, 23)
        Me.btnClose2.TabIndex = 111
        Me.btnClose2.Text = "Close"
        Me.btnClose2.UseVisualStyleBackColor = True
        '
        'lblComboLength
        '
        Me.lblComboLength.AutoSize = True
        Me.lblComboLength.Location = New System.Drawing.Point(388, 507)
        Me.lblComboLength.Name = "lblComboLength"
        Me.lblComboLength.Size = New System.Drawing.Size(76, 13)
        Me.lblComboLength.TabIndex = 116
        Me.lblComboLength.Text = "Combo Length"
        Me.lblComboLength.Visible = False
        '
        'lblHematologyAnalyser
        '
        Me.lblHematologyAnalyser.BackColor = System.Drawing.Color.Silver
        Me.lblHematologyAnalyser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHematologyAnalyser.ForeColor = System.Drawing.Color.Red
        Me.lblHematologyAnalyser.Location = New System.Drawing.Point(921, 6)
        Me.lblHematologyAnalyser.Name = "lblHematologyAnalyser"
        Me.lblHematologyAnalyser.Size = New System.Drawing.Size(67, 29)
        Me.lblHematologyAnalyser.TabIndex = 114
        Me.lblHematologyAnalyser.Text = "CCI Connected"
        '
        'pnlPrint
        '
        Me.pnlPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPrint.Controls.Add(Me.dgvPrint)
        Me.pnlPrint.Controls.Add(Me.lblPrint)
        Me.pnlPrint.Controls.Add(Me.btnCancel)
        Me.pnlPrint.Controls.Add(Me.btnPrint)
        Me.pnlPrint.Location = New System.Drawing.Point(391, 269)
        Me.pnlPrint.Name = "pnlPrint"
        Me.pnlPrint.Size = New System.Drawing.Size(391, 272)
        Me.pnlPrint.TabIndex = 112
        Me.pnlPrint.Visible = False
        '
        'dgvPrint
        '
        Me.dgvPrint.AllowUserToAddRows = False
        Me.dgvPrint.AllowUserToDeleteRows = False
        Me.dgvPrint.BackgroundColor = System.Drawing.Color.White
        Me.dgvPrint.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPrint.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Chk1, Me.ProfileId, Me.ProfileName, Me.BioChem})
        Me.dgvPrint.Location = New System.Drawing.Point(3, 4)
        Me.dgvPrint.Name = "dgvPrint"
        Me.dgvPrint.ReadOnly = True
        Me.dgvPrint.RowHeadersVisible = False
        Me.dgvPrint.Size = New System.Drawing.Size(383, 202)
        Me.dgvPrint.TabIndex = 0
        '
        'Chk1
        '
        Me.Chk1.HeaderText = "$"
        Me.Chk1.Name = "Chk1"
        Me.Chk1.ReadOnly = True
        Me.Chk1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Chk1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Chk1.Width = 30
        '
        'ProfileId
        '
        Me.ProfileId.HeaderText = "ProfileId"
        Me.ProfileId.Name = "ProfileId"
        Me.ProfileId.ReadOnly = True
        Me.ProfileId.Visible = False
        '
        'ProfileName
        '
        Me.ProfileName.HeaderText = "Profile Name"
        Me.ProfileName.Name = "ProfileName"
        Me.ProfileName.ReadOnly = True
        Me.ProfileName.Width = 350
        '
        'BioChem
        '
        Me.BioChem.HeaderText = "Bio Chemistry"
        Me.BioChem.Name = "BioChem"
        Me.BioChem.ReadOnly = True
        Me.BioChem.Visible = False
        '
        'lblPrint
        '
        Me.lblPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrint.ForeColor = System.Drawing.Color.DarkViolet
        Me.lblPrint.Location = New System.Drawing.Point(3, 209)
        Me.lblPrint.Name = "lblPrint"
        Me.lblPrint.Size = New System.Drawing.Size(383, 23)
        Me.lblPrint.TabIndex = 3
        Me.lblPrint.Text = "Press Up Arrow Key For Selection"
        Me.lblPrint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(198, 239)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(117, 239)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'pnlProfileSet
        '
        Me.pnlProfileSet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlProfileSet.Controls.Add(Me.btnCloseSet)
        Me.pnlProfileSet.Controls.Add(Me.dgvProfileSet)
        Me.pnlProfileSet.Location = New System.Drawing.Point(672, 234)
        Me.pnlProfileSet.Name = "pnlProfileSet"
        Me.pnlProfileSet.Size = New System.Drawing.Size(348, 271)
        Me.pnlProfileSet.TabIndex = 111
        Me.pnlProfileSet.Visible = False
        '
        'btnCloseSet
        '
        Me.btnCloseSet.Location = New System.Drawing.Point(138, 242)
        Me.btnCloseSet.Name = "btnCloseSet"
        Me.btnCloseSet.Size = New System.Drawing.Size(75, 23)
        Me.btnCloseSet.TabIndex = 111
        Me.btnCloseSet.Text = "Close"
        Me.btnCloseSet.UseVisualStyleBackColor = True
        '
        'dgvProfileSet
        '
        Me.dgvProfileSet.AllowUserToAddRows = False
        Me.dgvProfileSet.AllowUserToDeleteRows = False
        Me.dgvProfileSet.BackgroundColor = System.Drawing.Color.White
        Me.dgvProfileSet.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.dgvProfileSet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvProfileSet.Location = New System.Drawing.Point(3, 4)
        Me.dgvProfileSet.Name = "dgvProfileSet"
        Me.dgvProfileSet.ReadOnly = True
        Me.dgvProfileSet.RowHeadersVisible = False
        Me.dgvProfileSet.Size = New System.Drawing.Size(340, 235)
        Me.dgvProfileSet.TabIndex = 110
        '
        'txtNA
        '
        Me.txtNA.Location = New System.Drawing.Point(368, 195)
        Me.txtNA.Name = "txtNA"
        Me.txtNA.Size = New System.Drawing.Size(37, 20)
        Me.txtNA.TabIndex = 109
        Me.txtNA.Visible = False
        '
        'lblColPatientType
        '
        Me.lblColPatientType.AutoSize = True
        Me.lblColPatientType.ForeColor = System.Drawing.Color.Navy
        Me.lblColPatientType.Location = New System.Drawing.Point(682, 89)
        Me.lblColPatientType.Name = "lblColPatientType"
        Me.lblColPatientType.Size = New System.Drawing.Size(10, 13)
        Me.lblColPatientType.TabIndex = 4
        Me.lblColPatientType.Text = ":"
        Me.lblColPatientType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel12
        '
        Me.Panel12.BackgroundImage = CType(resources.GetObject("Panel12.BackgroundImage"), System.Drawing.Image)
        Me.Panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.lblCatagory)
        Me.Panel12.Location = New System.Drawing.Point(3, 417)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(348, 27)
        Me.Panel12.TabIndex = 108
        '
        'lblCatagory
        '
        Me.lblCatagory.AutoSize = True
        Me.lblCatagory.BackColor = System.Drawing.Color.Transparent
        Me.lblCatagory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCatagory.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblCatagory.Location = New System.Drawing.Point(2, 4)
        Me.lblCatagory.Name = "lblCatagory"
        Me.lblCatagory.Size = New System.Drawing.Size(324, 13)
        Me.lblCatagory.TabIndex = 97
        Me.lblCatagory.Text = "{Enter} - Select Profile, {Esc} - Go To Next Step, {F2} - Result Entry"
        '
        'lblPatientType
        '
        Me.lblPatientType.ForeColor = System.Drawing.Color.Navy
        Me.lblPatientType.Location = New System.Drawing.Point(612, 85)
        Me.lblPatientType.Name = "lblPatientType"
        Me.lblPatientType.Size = New System.Drawing.Size(68, 20)
        Me.lblPatientType.TabIndex = 3
        Me.lblPatientType.Text = "Patient Type"
        Me.lblPatientType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvAttachment
        '
        Me.dgvAttachment.AllowUserToAddRows = False
        Me.dgvAttachment.AllowUserToDeleteRows = False
        Me.dgvAttachment.AllowUserToResizeColumns = False
        Me.dgvAttachment.AllowUserToResizeRows = False
        Me.dgvAttachment.BackgroundColor = System.Drawing.Color.White
        Me.dgvAttachment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAttachment.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Chk, Me.Imag, Me.Title, Me.Remark})
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAttachment.DefaultCellStyle = DataGridViewCellStyle34
        Me.dgvAttachment.GridColor = System.Drawing.Color.Black
        Me.dgvAttachment.Location = New System.Drawing.Point(441, 372)
        Me.dgvAttachment.MultiSelect = False
        Me.dgvAttachment.Name = "dgvAttachment"
        Me.dgvAttachment.ReadOnly = True
        Me.dgvAttachment.RowHeadersVisible = False
        Me.dgvAttachment.RowTemplate.Height = 75
        Me.dgvAttachment.Size = New System.Drawing.Size(527, 123)
        Me.dgvAttachment.TabIndex = 66
        Me.dgvAttachment.Visible = False
        '
        'Chk
        '
        Me.Chk.HeaderText = "$"
        Me.Chk.Name = "Chk"
        Me.Chk.ReadOnly = True
        Me.Chk.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Chk.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Chk.Width = 25
        '
        'Imag
        '
        Me.Imag.HeaderText = "Image"
        Me.Imag.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Stretch
        Me.Imag.Name = "Imag"
        Me.Imag.ReadOnly = True
        Me.Imag.Width = 75
        '
        'Title
        '
        Me.Title.HeaderText = "Title"
        Me.Title.Name = "Title"
        Me.Title.ReadOnly = True
        Me.Title.Width = 225
        '
        'Remark
        '
        Me.Remark.HeaderText = "Remarks"
        Me.Remark.Name = "Remark"
        Me.Remark.ReadOnly = True
        Me.Remark.Width = 180
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.btnSMS)
        Me.Panel10.Controls.Add(Me.btnPrintBill)
        Me.Panel10.Controls.Add(Me.btnNew)
        Me.Panel10.Controls.Add(Me.btnSave)
        Me.Panel10.Controls.Add(Me.btnClose)
        Me.Panel10.Controls.Add(Me.btnDelete)
        Me.Panel10.Controls.Add(Me.btnSearch)
        Me.Panel10.Controls.Add(Me.btnPrintReport)
        Me.Panel10.Location = New System.Drawing.Point(234, 553)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(757, 33)
        Me.Panel10.TabIndex = 107
        '
        'btnSMS
        '
        Me.btnSMS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSMS.Location = New System.Drawing.Point(456, 3)
        Me.btnSMS.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnSMS.Name = "btnSMS"
        Me.btnSMS.Size = New System.Drawing.Size(65, 25)
        Me.btnSMS.TabIndex = 7
        Me.btnSMS.Text = "SMS"
        Me.btnSMS.UseVisualStyleBackColor = True
        '
        'btnPrintBill
        '
        Me.btnPrintBill.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrintBill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintBill.Location = New System.Drawing.Point(251, 3)
        Me.btnPrintBill.Name = "btnPrintBill"
        Me.btnPrintBill.Size = New System.Drawing.Size(83, 25)
        Me.btnPrintBill.TabIndex = 3
        Me.btnPrintBill.Text = "PRINT &BILL"
        Me.btnPrintBill.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Location = New System.Drawing.Point(3, 3)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(65, 25)
        Me.btnNew.TabIndex = 0
        Me.btnNew.Text = "&NEW"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Location = New System.Drawing.Point(68, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(118, 25)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&SAVE"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(521, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(65, 25)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "E&XIT"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(186, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(65, 25)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "&DELETE"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Location = New System.Drawing.Point(391, 3)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(65, 25)
        Me.btnSearch.TabIndex = 5
        Me.btnSearch.Text = "S&EARCH"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnPrintReport
        '
        Me.btnPrintReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrintReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintReport.Location = New System.Drawing.Point(334, 3)
        Me.btnPrintReport.Name = "btnPrintReport"
        Me.btnPrintReport.Size = New System.Drawing.Size(57, 25)
        Me.btnPrintReport.TabIndex = 4
        Me.btnPrintReport.Text = "&PRINT"
        Me.btnPrintReport.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.lblPageBreak)
        Me.Panel9.Controls.Add(Me.cmbPageBreak)
        Me.Panel9.Controls.Add(Me.Label31)
        Me.Panel9.Location = New System.Drawing.Point(3, 553)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(227, 33)
        Me.Panel9.TabIndex = 106
        '
        'lblPageBreak
        '
        Me.lblPageBreak.AutoSize = True
        Me.lblPageBreak.ForeColor = System.Drawing.Color.Navy
        Me.lblPageBreak.Location = New System.Drawing.Point(5, 9)
        Me.lblPageBreak.Name = "lblPageBreak"
        Me.lblPageBreak.Size = New System.Drawing.Size(131, 13)
        Me.lblPageBreak.TabIndex = 97
        Me.lblPageBreak.Text = "New Profile On New Page"
        '
        'cmbPageBreak
        '
        Me.cmbPageBreak.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.cmbPageBreak.FormattingEnabled = True
        Me.cmbPageBreak.Items.AddRange(New Object() {"YES", "NO"})
        Me.cmbPageBreak.Location = New System.Drawing.Point(155, 5)
        Me.cmbPageBreak.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmbPageBreak.Name = "cmbPageBreak"
        Me.cmbPageBreak.Size = New System.Drawing.Size(62, 23)
        Me.cmbPageBreak.TabIndex = 98
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(140, 9)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(10, 13)
        Me.Label31.TabIndex = 99
        Me.Label31.Text = ":"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(350, 129)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1, 70)
        Me.Panel8.TabIndex = 105
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(3, 124)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1, 72)
        Me.Panel7.TabIndex = 104
        '
        'Panel6
        '
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.lblDay)
        Me.Panel6.Controls.Add(Me.lblMonth)
        Me.Panel6.Controls.Add(Me.lblYear)
        Me.Panel6.Controls.Add(Me.txtDays)
        Me.Panel6.Controls.Add(Me.txtMonths)
        Me.Panel6.Controls.Add(Me.chkChangeLabNo)
        Me.Panel6.Controls.Add(Me.lblInvoiceNo)
        Me.Panel6.Controls.Add(Me.lblInvoiceColon)
        Me.Panel6.Controls.Add(Me.txtInvoiceNo)
        Me.Panel6.Controls.Add(Me.chkLabNo)
        Me.Panel6.Controls.Add(Me.cmbCollectionType)
        Me.Panel6.Controls.Add(Me.Label9)
        Me.Panel6.Controls.Add(Me.lblDate)
        Me.Panel6.Controls.Add(Me.lblGender)
        Me.Panel6.Controls.Add(Me.txtAge)
        Me.Panel6.Controls.Add(Me.lblAge)
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Controls.Add(Me.txtPatientName)
        Me.Panel6.Controls.Add(Me.lblCaseNo)
        Me.Panel6.Controls.Add(Me.Label8)
        Me.Panel6.Controls.Add(Me.lblName)
        Me.Panel6.Controls.Add(Me.txtMobNo)
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Controls.Add(Me.Label28)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.lblMobNo)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.cmbAgeType)
        Me.Panel6.Controls.Add(Me.dtpDate)
        Me.Panel6.Controls.Add(Me.cmbGender)
        Me.Panel6.Controls.Add(Me.cmbCaseNo)
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(348, 127)
        Me.Panel6.TabIndex = 103
        '
        'lblDay
        '
        Me.lblDay.AutoSize = True
        Me.lblDay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay.Location = New System.Drawing.Point(219, 80)
        Me.lblDay.Name = "lblDay"
        Me.lblDay.Size = New System.Drawing.Size(17, 15)
        Me.lblDay.TabIndex = 57
        Me.lblDay.Text = "D"
        '
        'lblMonth
        '
        Me.lblMonth.AutoSize = True
        Me.lblMonth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMonth.Location = New System.Drawing.Point(171, 80)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(18, 15)
        Me.lblMonth.TabIndex = 56
        Me.lblMonth.Text = "M"
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYear.Location = New System.Drawing.Point(123, 80)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(16, 15)
        Me.lblYear.TabIndex = 55
        Me.lblYear.Text = "Y"
        '
        'txtDays
        '
        Me.txtDays.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDays.Location = New System.Drawing.Point(192, 77)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Size = New System.Drawing.Size(24, 21)
        Me.txtDays.TabIndex = 54
        '
        'txtMonths
        '
        Me.txtMonths.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonths.Location = New System.Drawing.Point(143, 77)
        Me.txtMonths.Name = "txtMonths"
        Me.txtMonths.Size = New System.Drawing.Size(24, 21)
        Me.txtMonths.TabIndex = 53
        '
        'chkChangeLabNo
        '
        Me.chkChangeLabNo.AutoSize = True
        Me.chkChangeLabNo.Location = New System.Drawing.Point(175, 33)
        Me.chkChangeLabNo.Name = "chkChangeLabNo"
        Me.chkChangeLabNo.Size = New System.Drawing.Size(15, 14)
        Me.chkChangeLabNo.TabIndex = 52
        Me.chkChangeLabNo.UseVisualStyleBackColor = True
        '
        'lblInvoiceNo
        '
        Me.lblInvoiceNo.ForeColor = System.Drawing.Color.Navy
        Me.lblInvoiceNo.Location = New System.Drawing.Point(188, 29)
        Me.lblInvoiceNo.Name = "lblInvoiceNo"
        Me.lblInvoiceNo.Size = New System.Drawing.Size(73, 20)
        Me.lblInvoiceNo.TabIndex = 50
        Me.lblInvoiceNo.Text = "Invoice No"
        Me.lblInvoiceNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInvoiceColon
        '
        Me.lblInvoiceColon.AutoSize = True
        Me.lblInvoiceColon.ForeColor = System.Drawing.Color.Navy
        Me.lblInvoiceColon.Location = New System.Drawing.Point(266, 33)
        Me.lblInvoiceColon.Name = "lblInvoiceColon"
        Me.lblInvoiceColon.Size = New System.Drawing.Size(10, 13)
        Me.lblInvoiceColon.TabIndex = 51
        Me.lblInvoiceColon.Text = ":"
        Me.lblInvoiceColon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInvoiceNo
        '
        Me.txtInvoiceNo.Location = New System.Drawing.Point(283, 29)
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.Size = New System.Drawing.Size(57, 20)
        Me.txtInvoiceNo.TabIndex = 49
        '
        'chkLabNo
        '
        Me.chkLabNo.AutoSize = True
        Me.chkLabNo.Location = New System.Drawing.Point(65, 33)
        Me.chkLabNo.Name = "chkLabNo"
        Me.chkLabNo.Size = New System.Drawing.Size(15, 14)
        Me.chkLabNo.TabIndex = 48
        Me.chkLabNo.UseVisualStyleBackColor = True
        '
        'cmbCollectionType
        '
        Me.cmbCollectionType.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.cmbCollectionType.FormattingEnabled = True
        Me.cmbCollectionType.Items.AddRange(New Object() {"SAMPLE COLLECTED", "SAMPLE RECEIVED"})
        Me.cmbCollectionType.Location = New System.Drawing.Point(180, 101)
        Me.cmbCollectionType.Name = "cmbCollectionType"
        Me.cmbCollectionType.Size = New System.Drawing.Size(161, 23)
        Me.cmbCollectionType.TabIndex = 47
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.DarkViolet
        Me.Label9.Location = New System.Drawing.Point(181, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(164, 26)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "{Alt + Page Up}=Previous Patient {Alt + Page Down}=Next Patient"
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.Navy
        Me.lblDate.Location = New System.Drawing.Point(2, 4)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(35, 20)
        Me.lblDate.TabIndex = 0
        Me.lblDate.Text = "Date"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGender
        '
        Me.lblGender.ForeColor = System.Drawing.Color.Navy
        Me.lblGender.Location = New System.Drawing.Point(235, 77)
        Me.lblGender.Name = "lblGender"
        Me.lblGender.Size = New System.Drawing.Size(33, 20)
        Me.lblGender.TabIndex = 22
        Me.lblGender.Text = "Sex"
        Me.lblGender.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAge
        '
        Me.txtAge.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(93, 77)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(24, 21)
        Me.txtAge.TabIndex = 20
        '
        'lblAge
        '
        Me.lblAge.ForeColor = System.Drawing.Color.Navy
        Me.lblAge.Location = New System.Drawing.Point(2, 77)
        Me.lblAge.Name = "lblAge"
        Me.lblAge.Size = New System.Drawing.Size(73, 20)
        Me.lblAge.TabIndex = 18
        Me.lblAge.Text = "Age"
        Me.lblAge.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(80, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = ":"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPatientName
        '
        Me.txtPatientName.BackColor = System.Drawing.Color.LightCyan
        Me.txtPatientName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPatientName.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPatientName.Location = New System.Drawing.Point(93, 53)
        Me.txtPatientName.Name = "txtPatientName"
        Me.txtPatientName.Size = New System.Drawing.Size(248, 21)
        Me.txtPatientName.TabIndex = 14
        '
        'lblCaseNo
        '
        Me.lblCaseNo.ForeColor = System.Drawing.Color.Navy
        Me.lblCaseNo.Location = New System.Drawing.Point(2, 28)
        Me.lblCaseNo.Name = "lblCaseNo"
        Me.lblCaseNo.Size = New System.Drawing.Size(56, 20)
        Me.lblCaseNo.TabIndex = 9
        Me.lblCaseNo.Text = "Case No."
        Me.lblCaseNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(269, 81)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(10, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = ":"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName
        '
        Me.lblName.ForeColor = System.Drawing.Color.Navy
        Me.lblName.Location = New System.Drawing.Point(2, 53)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(73, 20)
        Me.lblName.TabIndex = 12
        Me.lblName.Text = "Patient Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMobNo
        '
        Me.txtMobNo.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.txtMobNo.Location = New System.Drawing.Point(93, 101)
        Me.txtMobNo.Name = "txtMobNo"
        Me.txtMobNo.Size = New System.Drawing.Size(84, 21)
        Me.txtMobNo.TabIndex = 27
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(80, 81)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = ":"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(80, 105)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(10, 13)
        Me.Label28.TabIndex = 26
        Me.Label28.Text = ":"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(80, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = ":"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMobNo
        '
        Me.lblMobNo.ForeColor = System.Drawing.Color.Navy
        Me.lblMobNo.Location = New System.Drawing.Point(2, 101)
        Me.lblMobNo.Name = "lblMobNo"
        Me.lblMobNo.Size = New System.Drawing.Size(51, 20)
        Me.lblMobNo.TabIndex = 25
        Me.lblMobNo.Text = "Mob.No."
        Me.lblMobNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(80, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = ":"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbAgeType
        '
        Me.cmbAgeType.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.cmbAgeType.FormattingEnabled = True
        Me.cmbAgeType.Items.AddRange(New Object() {"Year", "Month", "Day", "New Born"})
        Me.cmbAgeType.Location = New System.Drawing.Point(18, 75)
        Me.cmbAgeType.Name = "cmbAgeType"
        Me.cmbAgeType.Size = New System.Drawing.Size(40, 23)
        Me.cmbAgeType.TabIndex = 21
        Me.cmbAgeType.Visible = False
        '
        'dtpDate
        '
        Me.dtpDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpDate.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.Location = New System.Drawing.Point(93, 4)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(84, 21)
        Me.dtpDate.TabIndex = 2
        '
        'cmbGender
        '
        Me.cmbGender.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.cmbGender.FormattingEnabled = True
        Me.cmbGender.Items.AddRange(New Object() {"Male", "Female"})
        Me.cmbGender.Location = New System.Drawing.Point(283, 77)
        Me.cmbGender.Name = "cmbGender"
        Me.cmbGender.Size = New System.Drawing.Size(58, 23)
        Me.cmbGender.TabIndex = 24
        '
        'cmbCaseNo
        '
        Me.cmbCaseNo.BackColor = System.Drawing.Color.LightCyan
        Me.cmbCaseNo.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCaseNo.FormattingEnabled = True
        Me.cmbCaseNo.Location = New System.Drawing.Point(93, 28)
        Me.cmbCaseNo.Name = "cmbCaseNo"
        Me.cmbCaseNo.Size = New System.Drawing.Size(75, 23)
        Me.cmbCaseNo.TabIndex = 11
        '
        'pnlCharges
        '
        Me.pnlCharges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCharges.Controls.Add(Me.Label33)
        Me.pnlCharges.Controls.Add(Me.Label23)
        Me.pnlCharges.Controls.Add(Me.Label30)
        Me.pnlCharges.Controls.Add(Me.txtServiceCharge)
        Me.pnlCharges.Controls.Add(Me.txtServiceChargePer)
        Me.pnlCharges.Controls.Add(Me.Label32)
        Me.pnlCharges.Controls.Add(Me.lblExpenses)
        Me.pnlCharges.Controls.Add(Me.Label27)
        Me.pnlCharges.Controls.Add(Me.lblChargeType)
        Me.pnlCharges.Controls.Add(Me.lblTotalCharge)
        Me.pnlCharges.Controls.Add(Me.lblDiscount)
        Me.pnlCharges.Controls.Add(Me.txtExpenses)
        Me.pnlCharges.Controls.Add(Me.lblAdvance)
        Me.pnlCharges.Controls.Add(Me.Label20)
        Me.pnlCharges.Controls.Add(Me.Label21)
        Me.pnlCharges.Controls.Add(Me.Label22)
        Me.pnlCharges.Controls.Add(Me.txtCharge)
        Me.pnlCharges.Controls.Add(Me.txtDiscount)
        Me.pnlCharges.Controls.Add(Me.txtAdvance)
        Me.pnlCharges.Controls.Add(Me.cmbChargeType)
        Me.pnlCharges.Controls.Add(Me.txtDiscPer)
        Me.pnlCharges.Controls.Add(Me.lblNet)
        Me.pnlCharges.Controls.Add(Me.Label24)
        Me.pnlCharges.Controls.Add(Me.Label29)
        Me.pnlCharges.Controls.Add(Me.txtDueAmount)
        Me.pnlCharges.Controls.Add(Me.lblPayableAmount)
        Me.pnlCharges.Controls.Add(Me.Label2)
        Me.pnlCharges.Controls.Add(Me.txtPayableAmount)
        Me.pnlCharges.Location = New System.Drawing.Point(3, 446)
        Me.pnlCharges.Name = "pnlCharges"
        Me.pnlCharges.Size = New System.Drawing.Size(348, 104)
        Me.pnlCharges.TabIndex = 102
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(70, 81)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(15, 13)
        Me.Label33.TabIndex = 101
        Me.Label33.Text = "%"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(3, 81)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 13)
        Me.Label23.TabIndex = 98
        Me.Label23.Text = "S.C."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(81, 81)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(10, 13)
        Me.Label30.TabIndex = 99
        Me.Label30.Text = ":"
        '
        'txtServiceCharge
        '
        Me.txtServiceCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceCharge.Location = New System.Drawing.Point(95, 76)
        Me.txtServiceCharge.Name = "txtServiceCharge"
        Me.txtServiceCharge.Size = New System.Drawing.Size(65, 22)
        Me.txtServiceCharge.TabIndex = 100
        Me.txtServiceCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtServiceChargePer
        '
        Me.txtServiceChargePer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceChargePer.Location = New System.Drawing.Point(33, 76)
        Me.txtServiceChargePer.Name = "txtServiceChargePer"
        Me.txtServiceChargePer.Size = New System.Drawing.Size(37, 22)
        Me.txtServiceChargePer.TabIndex = 97
        Me.txtServiceChargePer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(70, 57)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(15, 13)
        Me.Label32.TabIndex = 96
        Me.Label32.Text = "%"
        '
        'lblExpenses
        '
        Me.lblExpenses.AutoSize = True
        Me.lblExpenses.ForeColor = System.Drawing.Color.Navy
        Me.lblExpenses.Location = New System.Drawing.Point(182, 8)
        Me.lblExpenses.Name = "lblExpenses"
        Me.lblExpenses.Size = New System.Drawing.Size(53, 13)
        Me.lblExpenses.TabIndex = 74
        Me.lblExpenses.Text = "Expenses"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(262, 8)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(10, 13)
        Me.Label27.TabIndex = 75
        Me.Label27.Text = ":"
        '
        'lblChargeType
        '
        Me.lblChargeType.ForeColor = System.Drawing.Color.Navy
        Me.lblChargeType.Location = New System.Drawing.Point(3, 4)
        Me.lblChargeType.Name = "lblChargeType"
        Me.lblChargeType.Size = New System.Drawing.Size(73, 20)
        Me.lblChargeType.TabIndex = 91
        Me.lblChargeType.Text = "Charge Type"
        Me.lblChargeType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalCharge
        '
        Me.lblTotalCharge.AutoSize = True
        Me.lblTotalCharge.ForeColor = System.Drawing.Color.Navy
        Me.lblTotalCharge.Location = New System.Drawing.Point(3, 32)
        Me.lblTotalCharge.Name = "lblTotalCharge"
        Me.lblTotalCharge.Size = New System.Drawing.Size(68, 13)
        Me.lblTotalCharge.TabIndex = 54
        Me.lblTotalCharge.Text = "Total Charge"
        '
        'lblDiscount
        '
        Me.lblDiscount.AutoSize = True
        Me.lblDiscount.ForeColor = System.Drawing.Color.Navy
        Me.lblDiscount.Location = New System.Drawing.Point(3, 57)
        Me.lblDiscount.Name = "lblDiscount"
        Me.lblDiscount.Size = New System.Drawing.Size(28, 13)
        Me.lblDiscount.TabIndex = 55
        Me.lblDiscount.Text = "Disc"
        '
        'txtExpenses
        '
        Me.txtExpenses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExpenses.Location = New System.Drawing.Point(277, 3)
        Me.txtExpenses.Name = "txtExpenses"
        Me.txtExpenses.Size = New System.Drawing.Size(65, 22)
        Me.txtExpenses.TabIndex = 76
        Me.txtExpenses.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAdvance
        '
        Me.lblAdvance.AutoSize = True
        Me.lblAdvance.ForeColor = System.Drawing.Color.Navy
        Me.lblAdvance.Location = New System.Drawing.Point(182, 57)
        Me.lblAdvance.Name = "lblAdvance"
        Me.lblAdvance.Size = New System.Drawing.Size(67, 13)
        Me.lblAdvance.TabIndex = 56
        Me.lblAdvance.Text = "Paid Amount"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(81, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(10, 13)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = ":"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(81, 57)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(10, 13)
        Me.Label21.TabIndex = 57
        Me.Label21.Text = ":"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(262, 57)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(10, 13)
        Me.Label22.TabIndex = 58
        Me.Label22.Text = ":"
        '
        'txtCharge
        '
        Me.txtCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCharge.Location = New System.Drawing.Point(95, 27)
        Me.txtCharge.Name = "txtCharge"
        Me.txtCharge.Size = New System.Drawing.Size(65, 22)
        Me.txtCharge.TabIndex = 59
        Me.txtCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDiscount
        '
        Me.txtDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscount.Location = New System.Drawing.Point(95, 52)
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.Size = New System.Drawing.Size(65, 22)
        Me.txtDiscount.TabIndex = 60
        Me.txtDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdvance
        '
        Me.txtAdvance.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtAdvance.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdvance.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtAdvance.Location = New System.Drawing.Point(277, 51)
        Me.txtAdvance.Name = "txtAdvance"
        Me.txtAdvance.Size = New System.Drawing.Size(65, 25)
        Me.txtAdvance.TabIndex = 61
        Me.txtAdvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbChargeType
        '
        Me.cmbChargeType.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbChargeType.FormattingEnabled = True
        Me.cmbChargeType.Items.AddRange(New Object() {"Patient Charge", "Lab Charge", "F.O.C.", "Urgent Charge"})
        Me.cmbChargeType.Location = New System.Drawing.Point(95, 4)
        Me.cmbChargeType.Name = "cmbChargeType"
        Me.cmbChargeType.Size = New System.Drawing.Size(82, 22)
        Me.cmbChargeType.TabIndex = 93
        '
        'txtDiscPer
        '
        Me.txtDiscPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscPer.Location = New System.Drawing.Point(33, 52)
        Me.txtDiscPer.Name = "txtDiscPer"
        Me.txtDiscPer.Size = New System.Drawing.Size(37, 22)
        Me.txtDiscPer.TabIndex = 28
        Me.txtDiscPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNet
        '
        Me.lblNet.AutoSize = True
        Me.lblNet.ForeColor = System.Drawing.Color.Navy
        Me.lblNet.Location = New System.Drawing.Point(182, 81)
        Me.lblNet.Name = "lblNet"
        Me.lblNet.Size = New System.Drawing.Size(66, 13)
        Me.lblNet.TabIndex = 63
        Me.lblNet.Text = "Due Amount"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(262, 81)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(10, 13)
        Me.Label24.TabIndex = 64
        Me.Label24.Text = ":"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(81, 8)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(10, 13)
        Me.Label29.TabIndex = 92
        Me.Label29.Text = ":"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDueAmount
        '
        Me.txtDueAmount.BackColor = System.Drawing.Color.Tomato
        Me.txtDueAmount.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDueAmount.ForeColor = System.Drawing.Color.Black
        Me.txtDueAmount.Location = New System.Drawing.Point(277, 75)
        Me.txtDueAmount.Name = "txtDueAmount"
        Me.txtDueAmount.Size = New System.Drawing.Size(65, 25)
        Me.txtDueAmount.TabIndex = 65
        Me.txtDueAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPayableAmount
        '
        Me.lblPayableAmount.AutoSize = True
        Me.lblPayableAmount.ForeColor = System.Drawing.Color.Navy
        Me.lblPayableAmount.Location = New System.Drawing.Point(182, 32)
        Me.lblPayableAmount.Name = "lblPayableAmount"
        Me.lblPayableAmount.Size = New System.Drawing.Size(72, 13)
        Me.lblPayableAmount.TabIndex = 71
        Me.lblPayableAmount.Text = "Payable (Amt)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(262, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 13)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = ":"
        '
        'txtPayableAmount
        '
        Me.txtPayableAmount.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtPayableAmount.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayableAmount.ForeColor = System.Drawing.Color.Indigo
        Me.txtPayableAmount.Location = New System.Drawing.Point(277, 26)
        Me.txtPayableAmount.Name = "txtPayableAmount"
        Me.txtPayableAmount.Size = New System.Drawing.Size(65, 25)
        Me.txtPayableAmount.TabIndex = 73
        Me.txtPayableAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnCatagoryName
        '
        Me.btnCatagoryName.BackgroundImage = My.Resources.Resources._1
        Me.btnCatagoryName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCatagoryName.Font = New System.Drawing.Font("Courier New", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnCatagoryName.ForeColor = System.Drawing.Color.Green
        Me.btnCatagoryName.Location = New System.Drawing.Point(353, 2)
        Me.btnCatagoryName.Name = "btnCatagoryName"
        Me.btnCatagoryName.Size = New System.Drawing.Size(639, 33)
        Me.btnCatagoryName.TabIndex = 101
        Me.btnCatagoryName.Text = "Test Result Entry"
        Me.btnCatagoryName.UseVisualStyleBackColor = True
        '
        'txtId
        '
        Me.txtId.Location = New System.Drawing.Point(416, 134)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(27, 20)
        Me.txtId.TabIndex = 1
        Me.txtId.Visible = False
        '
        'gridDoctor
        '
        Me.gridDoctor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gridDoctor.CheckValue = False
        Me.gridDoctor.DbQuery = "Select DoctorId,DoctorName From MstDoctor Where IsActive=True"
        Me.gridDoctor.HelpFrm = Nothing
        Me.gridDoctor.Location = New System.Drawing.Point(96, 138)
        Me.gridDoctor.Name = "gridDoctor"
        Me.gridDoctor.Size = New System.Drawing.Size(248, 23)
        Me.gridDoctor.TabIndex = 108
        Me.gridDoctor.TabNm = Nothing
        Me.gridDoctor.TxtBkCo = System.Drawing.Color.Empty
        Me.gridDoctor.TxtSeBkCo = System.Drawing.Color.Empty
        Me.gridDoctor.Visible = False
        '
        'txtSearchCatagory
        '
        Me.txtSearchCatagory.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.txtSearchCatagory.Location = New System.Drawing.Point(92, 197)
        Me.txtSearchCatagory.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtSearchCatagory.Name = "txtSearchCatagory"
        Me.txtSearchCatagory.Size = New System.Drawing.Size(240, 21)
        Me.txtSearchCatagory.TabIndex = 110
        '
        'dgvCatagory
        '
        Me.dgvCatagory.AllowUserToAddRows = False
        Me.dgvCatagory.AllowUserToDeleteRows = False
        Me.dgvCatagory.BackgroundColor = System.Drawing.Color.White
        Me.dgvCatagory.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.dgvCatagory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCatagory.Location = New System.Drawing.Point(3, 195)
        Me.dgvCatagory.Name = "dgvCatagory"
        Me.dgvCatagory.RowHeadersVisible = False
        Me.dgvCatagory.Size = New System.Drawing.Size(348, 220)
        Me.dgvCatagory.TabIndex = 109
        '
        'txtImage
        '
        Me.txtImage.Location = New System.Drawing.Point(643, 343)
        Me.txtImage.Name = "txtImage"
        Me.txtImage.Size = New System.Drawing.Size(100, 20)
        Me.txtImage.TabIndex = 69
        Me.txtImage.Visible = False
        '
        'txtPatientType
        '
        Me.txtPatientType.Location = New System.Drawing.Point(697, 85)
        Me.txtPatientType.Name = "txtPatientType"
        Me.txtPatientType.ReadOnly = True
        Me.txtPatientType.Size = New System.Drawing.Size(72, 20)
        Me.txtPatientType.TabIndex = 44
        '
        'cmbImage
        '
        Me.cmbImage.FormattingEnabled = True
        Me.cmbImage.Location = New System.Drawing.Point(516, 343)
        Me.cmbImage.Name = "cmbImage"
        Me.cmbImage.Size = New System.Drawing.Size(121, 21)
        Me.cmbImage.TabIndex = 68
        Me.cmbImage.Visible = False
        '
        'btnAddImage
        '
        Me.btnAddImage.Location = New System.Drawing.Point(432, 343)
        Me.btnAddImage.Name = "btnAddImage"
        Me.btnAddImage.Size = New System.Drawing.Size(68, 23)
        Me.btnAddImage.TabIndex = 29
        Me.btnAddImage.Text = "Add Image"
        Me.btnAddImage.UseVisualStyleBackColor = True
        Me.btnAddImage.Visible = False
        '
        'dgvTestGroup
        '
        Me.dgvTestGroup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTestGroup.Location = New System.Drawing.Point(565, 275)
        Me.dgvTestGroup.Name = "dgvTestGroup"
        Me.dgvTestGroup.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvTestGroup.Size = New System.Drawing.Size(69, 38)
        Me.dgvTestGroup.TabIndex = 80
        Me.dgvTestGroup.Visible = False
        '
        'cmbResult
        '
        Me.cmbResult.AllowDrop = True
        Me.cmbResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbResult.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbResult.FormattingEnabled = True
        Me.cmbResult.Location = New System.Drawing.Point(457, 100)
        Me.cmbResult.Name = "cmbResult"
        Me.cmbResult.Size = New System.Drawing.Size(77, 21)
        Me.cmbResult.TabIndex = 28
        Me.cmbResult.Visible = False
        '
        'txtCost
        '
        Me.txtCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCost.Location = New System.Drawing.Point(540, 100)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(66, 20)
        Me.txtCost.TabIndex = 15
        Me.txtCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCost.Visible = False
        '
        'txtCatCost
        '
        Me.txtCatCost.Enabled = False
        Me.txtCatCost.Location = New System.Drawing.Point(726, 195)
        Me.txtCatCost.Name = "txtCatCost"
        Me.txtCatCost.Size = New System.Drawing.Size(83, 20)
        Me.txtCatCost.TabIndex = 28
        Me.txtCatCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCatCost.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(710, 199)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(10, 13)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = ":"
        Me.Label14.Visible = False
        '
        'lblCatCost
        '
        Me.lblCatCost.Enabled = False
        Me.lblCatCost.Location = New System.Drawing.Point(673, 199)
        Me.lblCatCost.Name = "lblCatCost"
        Me.lblCatCost.Size = New System.Drawing.Size(31, 13)
        Me.lblCatCost.TabIndex = 51
        Me.lblCatCost.Text = "Cost "
        Me.lblCatCost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCatCost.Visible = False
        '
        'txtCostOn
        '
        Me.txtCostOn.Location = New System.Drawing.Point(516, 195)
        Me.txtCostOn.Name = "txtCostOn"
        Me.txtCostOn.ReadOnly = True
        Me.txtCostOn.Size = New System.Drawing.Size(149, 20)
        Me.txtCostOn.TabIndex = 49
        Me.txtCostOn.Visible = False
        '
        'txtResult
        '
        Me.txtResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtResult.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResult.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtResult.Location = New System.Drawing.Point(380, 100)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.Size = New System.Drawing.Size(71, 26)
        Me.txtResult.TabIndex = 9
        Me.txtResult.Visible = False
        '
        'txtLabNo
        '
        Me.txtLabNo.Location = New System.Drawing.Point(595, 146)
        Me.txtLabNo.Name = "txtLabNo"
        Me.txtLabNo.Size = New System.Drawing.Size(293, 20)
        Me.txtLabNo.TabIndex = 43
        Me.txtLabNo.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(500, 199)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(10, 13)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = ":"
        Me.Label12.Visible = False
        '
        'lblCostOn
        '
        Me.lblCostOn.Location = New System.Drawing.Point(417, 195)
        Me.lblCostOn.Name = "lblCostOn"
        Me.lblCostOn.Size = New System.Drawing.Size(63, 20)
        Me.lblCostOn.TabIndex = 34
        Me.lblCostOn.Text = "Cost On"
        Me.lblCostOn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCostOn.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(83, 143)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(10, 13)
        Me.Label10.TabIndex = 107
        Me.Label10.Text = ":"
        '
        'lblReference
        '
        Me.lblReference.ForeColor = System.Drawing.Color.Navy
        Me.lblReference.Location = New System.Drawing.Point(5, 142)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Size = New System.Drawing.Size(81, 15)
        Me.lblReference.TabIndex = 106
        Me.lblReference.Text = "Reference By 1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(562, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = ":"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Visible = False
        '
        'lblLabNo
        '
        Me.lblLabNo.Location = New System.Drawing.Point(499, 146)
        Me.lblLabNo.Name = "lblLabNo"
        Me.lblLabNo.Size = New System.Drawing.Size(53, 20)
        Me.lblLabNo.TabIndex = 6
        Me.lblLabNo.Text = "Lab No."
        Me.lblLabNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(575, 133)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ReadOnly = True
        Me.txtAddress.Size = New System.Drawing.Size(293, 20)
        Me.txtAddress.TabIndex = 17
        Me.txtAddress.Visible = False
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(479, 126)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(73, 20)
        Me.lblAddress.TabIndex = 15
        Me.lblAddress.Text = "Address"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddress.Visible = False
        '
        'txtDoctor2
        '
        Me.txtDoctor2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDoctor2.Location = New System.Drawing.Point(96, 168)
        Me.txtDoctor2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDoctor2.Name = "txtDoctor2"
        Me.txtDoctor2.Size = New System.Drawing.Size(248, 21)
        Me.txtDoctor2.TabIndex = 124
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(83, 173)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(10, 13)
        Me.Label19.TabIndex = 122
        Me.Label19.Text = ":"
        '
        'lblReference2
        '
        Me.lblReference2.ForeColor = System.Drawing.Color.Navy
        Me.lblReference2.Location = New System.Drawing.Point(5, 172)
        Me.lblReference2.Name = "lblReference2"
        Me.lblReference2.Size = New System.Drawing.Size(82, 15)
        Me.lblReference2.TabIndex = 121
        Me.lblReference2.Text = "Reference By 2"
        '
        'dgvTest
        '
        Me.dgvTest.AllowUserToAddRows = False
        Me.dgvTest.AllowUserToDeleteRows = False
        Me.dgvTest.AllowUserToResizeColumns = False
        Me.dgvTest.AllowUserToResizeRows = False
        Me.dgvTest.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgvTest.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTest.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvTest.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTest.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TestChk, Me.PlusMinus, Me.CatagoryId, Me.TestGroupId, Me.Revision, Me.TestId, Me.TestCode, Me.TestName, Me.ApproxResult, Me.Display, Me.TestResult, Me.TestResult2, Me.Tvalue, Me.NA, Me.NORT, Me.Unit, Me.TestRange, Me.TestCost, Me.LabCharge, Me.UrgentCharge, Me.Expenses, Me.Commission, Me.Discount, Me.IsSubGroup, Me.PrintInReport, Me.Formula, Me.CatagoryName, Me.TLowerRange, Me.TUpperRange, Me.TMinRange, Me.TMaxRange, Me.TValidation, Me.TRemarks, Me.TResultInteger, Me.TResultDecimal, Me.TUnitIfNumeric, Me.TUnit2, Me.TDefaultValuepaste, Me.TDefaultValue, Me.TGoToNext})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTest.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgvTest.Location = New System.Drawing.Point(354, 37)
        Me.dgvTest.Name = "dgvTest"
        Me.dgvTest.ReadOnly = True
        Me.dgvTest.RowHeadersVisible = False
        Me.dgvTest.Size = New System.Drawing.Size(637, 492)
        Me.dgvTest.TabIndex = 37
        '
        'TestChk
        '
        Me.TestChk.HeaderText = " "
        Me.TestChk.Name = "TestChk"
        Me.TestChk.ReadOnly = True
        Me.TestChk.Visible = False
        '
        'PlusMinus
        '
        Me.PlusMinus.HeaderText = ""
        Me.PlusMinus.Name = "PlusMinus"
        Me.PlusMinus.ReadOnly = True
        Me.PlusMinus.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PlusMinus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PlusMinus.Visible = False
        Me.PlusMinus.Width = 20
        '
        'CatagoryId
        '
        Me.CatagoryId.HeaderText = "CatagoryId"
        Me.CatagoryId.Name = "CatagoryId"
        Me.CatagoryId.ReadOnly = True
        Me.CatagoryId.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CatagoryId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CatagoryId.Visible = False
        '
        'TestGroupId
        '
        Me.TestGroupId.HeaderText = "TestGroupId"
        Me.TestGroupId.Name = "TestGroupId"
        Me.TestGroupId.ReadOnly = True
        Me.TestGroupId.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TestGroupId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TestGroupId.Visible = False
        '
        'Revision
        '
        Me.Revision.HeaderText = "Revision"
        Me.Revision.Name = "Revision"
        Me.Revision.ReadOnly = True
        Me.Revision.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Revision.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Revision.Visible = False
        '
        'TestId
        '
        Me.TestId.HeaderText = "TestId"
        Me.TestId.Name = "TestId"
        Me.TestId.ReadOnly = True
        Me.TestId.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TestId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TestId.Visible = False
        '
        'TestCode
        '
        Me.TestCode.HeaderText = "TestCode"
        Me.TestCode.Name = "TestCode"
        Me.TestCode.ReadOnly = True
        Me.TestCode.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TestCode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TestCode.Visible = False
        '
        'TestName
        '
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TestName.DefaultCellStyle = DataGridViewCellStyle1
        Me.TestName.HeaderText = "Test Name"
        Me.TestName.Name = "TestName"
        Me.TestName.ReadOnly = True
        Me.TestName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TestName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TestName.Width = 300
        '
        'ApproxResult
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApproxResult.DefaultCellStyle = DataGridViewCellStyle2
        Me.ApproxResult.HeaderText = "Approx"
        Me.ApproxResult.Name = "ApproxResult"
        Me.ApproxResult.ReadOnly = True
        Me.ApproxResult.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ApproxResult.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ApproxResult.Visible = False
        Me.ApproxResult.Width = 70
        '
        'Display
        '
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Display.DefaultCellStyle = DataGridViewCellStyle31
        Me.Display.HeaderText = "Display"
        Me.Display.Name = "Display"
        Me.Display.ReadOnly = True
        Me.Display.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Display.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Display.Visible = False
        '
        'TestResult
        '
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Times New Roman", 9.75!)
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TestResult.DefaultCellStyle = DataGridViewCellStyle3
        Me.TestResult.HeaderText = "Result"
        Me.TestResult.Name = "TestResult"
        Me.TestResult.ReadOnly = True
        Me.TestResult.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TestResult.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TestResult.Width = 130
        '
        'TestResult2
        '
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TestResult2.DefaultCellStyle = DataGridViewCellStyle4
        Me.TestResult2.HeaderText = "Result 2"
        Me.TestResult2.Name = "TestResult2"
        Me.TestResult2.ReadOnly = True
        Me.TestResult2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TestResult2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TestResult2.Visible = False
        Me.TestResult2.Width = 80
        '
        'Tvalue
        '
        Me.Tvalue.HeaderText = "Tvalue"
        Me.Tvalue.Name = "Tvalue"
        Me.Tvalue.ReadOnly = True
        Me.Tvalue.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Tvalue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Tvalue.Visible = False
        '
        'NA
        '
        Me.NA.HeaderText = "NA"
        Me.NA.Name = "NA"
        Me.NA.ReadOnly = True
        Me.NA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NA.Visible = False
        '
        'NORT
        '
        Me.NORT.HeaderText = "NORT"
        Me.NORT.Name = "NORT"
        Me.NORT.ReadOnly = True
        Me.NORT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NORT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NORT.Visible = False
        '
        'Unit
        '
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Times New Roman", 9.75!)
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Unit.DefaultCellStyle = DataGridViewCellStyle5
        Me.Unit.HeaderText = "Unit"
        Me.Unit.Name = "Unit"
        Me.Unit.ReadOnly = True
        Me.Unit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Unit.Width = 80
        '
        'TestRange
        '
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Times New Roman", 9.75!)
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TestRange.DefaultCellStyle = DataGridViewCellStyle6
        Me.TestRange.HeaderText = "Normal Range"
        Me.TestRange.Name = "TestRange"
        Me.TestRange.ReadOnly = True
        Me.TestRange.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TestRange.Width = 105
        '
        'TestCost
        '
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.Format = "N0"
        DataGridViewCellStyle30.NullValue = Nothing
        Me.TestCost.DefaultCellStyle = DataGridViewCellStyle30
        Me.TestCost.HeaderText = "Cost"
        Me.TestCost.Name = "TestCost"
        Me.TestCost.ReadOnly = True
        Me.TestCost.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TestCost.Visible = False
        Me.TestCost.Width = 60
        '
        'LabCharge
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.LabCharge.DefaultCellStyle = DataGridViewCellStyle7
        Me.LabCharge.HeaderText = "Lab Charge"
        Me.LabCharge.Name = "LabCharge"
        Me.LabCharge.ReadOnly = True
        Me.LabCharge.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LabCharge.Visible = False
        '
        'UrgentCharge
        '
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.Format = "N0"
        DataGridViewCellStyle33.NullValue = Nothing
        Me.UrgentCharge.DefaultCellStyle = DataGridViewCellStyle33
        Me.UrgentCharge.HeaderText = "Urgent Charge"
        Me.UrgentCharge.Name = "UrgentCharge"
        Me.UrgentCharge.ReadOnly = True
        Me.UrgentCharge.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.UrgentCharge.Visible = False
        '
        'Expenses
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.Format = "N0"
        DataGridViewCellStyle32.NullValue = Nothing
        Me.Expenses.DefaultCellStyle = DataGridViewCellStyle32
        Me.Expenses.HeaderText = "Expenses"
        Me.Expenses.Name = "Expenses"
        Me.Expenses.ReadOnly = True
        Me.Expenses.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Expenses.Visible = False
        '
        'Commission
        '
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.Format = "N0"
        DataGridViewCellStyle35.NullValue = Nothing
        Me.Commission.DefaultCellStyle = DataGridViewCellStyle35
        Me.Commission.HeaderText = "Commission"
        Me.Commission.Name = "Commission"
        Me.Commission.ReadOnly = True
        Me.Commission.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Commission.Visible = False
        '
        'Discount
        '
        Me.Discount.HeaderText = "Discount"
        Me.Discount.Name = "Discount"
        Me.Discount.ReadOnly = True
        Me.Discount.Visible = False
        '
        'IsSubGroup
        '
        Me.IsSubGroup.HeaderText = "IsSubGroup"
        Me.IsSubGroup.Name = "IsSubGroup"
        Me.IsSubGroup.ReadOnly = True
        Me.IsSubGroup.Visible = False
        '
        'PrintInReport
        '
        Me.PrintInReport.HeaderText = "PrintInReport"
        Me.PrintInReport.Name = "PrintInReport"
        Me.PrintInReport.ReadOnly = True
        Me.PrintInReport.Visible = False
        '
        'Formula
        '
        Me.Formula.HeaderText = "Formula"
        Me.Formula.Name = "Formula"
        Me.Formula.ReadOnly = True
        Me.Formula.Visible = False
        '
        'CatagoryName
        '
        Me.CatagoryName.HeaderText = "CatagoryName"
        Me.CatagoryName.Name = "CatagoryName"
        Me.CatagoryName.ReadOnly = True
        Me.CatagoryName.Visible = False
        '
        'TLowerRange
        '
        Me.TLowerRange.HeaderText = "Lower Range"
        Me.TLowerRange.Name = "TLowerRange"
        Me.TLowerRange.ReadOnly = True
        Me.TLowerRange.Visible = False
        '
        'TUpperRange
        '
        Me.TUpperRange.HeaderText = "Upper Range"
        Me.TUpperRange.Name = "TUpperRange"
        Me.TUpperRange.ReadOnly = True
        Me.TUpperRange.Visible = False
        '
        'TMinRange
        '
        Me.TMinRange.HeaderText = "Min Range"
        Me.TMinRange.Name = "TMinRange"
        Me.TMinRange.ReadOnly = True
        Me.TMinRange.Visible = False
        '
        'TMaxRange
        '
        Me.TMaxRange.HeaderText = "Max Range"
        Me.TMaxRange.Name = "TMaxRange"
        Me.TMaxRange.ReadOnly = True
        Me.TMaxRange.Visible = False
        '
        'TValidation
        '
        Me.TValidation.HeaderText = "Validation"
        Me.TValidation.Name = "TValidation"
        Me.TValidation.ReadOnly = True
        Me.TValidation.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TValidation.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.TValidation.Visible = False
        '
        'TRemarks
        '
        Me.TRemarks.HeaderText = "Remarks"
        Me.TRemarks.Name = "TRemarks"
        Me.TRemarks.ReadOnly = True
        Me.TRemarks.Visible = False
        '
        'TResultInteger
        '
        Me.TResultInteger.HeaderText = "ResultInteger"
        Me.TResultInteger.Name = "TResultInteger"
        Me.TResultInteger.ReadOnly = True
        Me.TResultInteger.Visible = False
        '
        'TResultDecimal
        '
        Me.TResultDecimal.HeaderText = "ResultDecimal"
        Me.TResultDecimal.Name = "TResultDecimal"
        Me.TResultDecimal.ReadOnly = True
        Me.TResultDecimal.Visible = False
        '
        'TUnitIfNumeric
        '
        Me.TUnitIfNumeric.HeaderText = "UnitIfNumeric"
        Me.TUnitIfNumeric.Name = "TUnitIfNumeric"
        Me.TUnitIfNumeric.ReadOnly = True
        Me.TUnitIfNumeric.Visible = False
        '
        'TUnit2
        '
        Me.TUnit2.HeaderText = "Unit2"
        Me.TUnit2.Name = "TUnit2"
        Me.TUnit2.ReadOnly = True
        Me.TUnit2.Visible = False
        '
        'TDefaultValuepaste
        '
        Me.TDefaultValuepaste.HeaderText = "DefaultValuePaste"
        Me.TDefaultValuepaste.Name = "TDefaultValuepaste"
        Me.TDefaultValuepaste.ReadOnly = True
        Me.TDefaultValuepaste.Visible = False
        '
        'TDefaultValue
        '
        Me.TDefaultValue.HeaderText = "DefaultValue"
        Me.TDefaultValue.Name = "TDefaultValue"
        Me.TDefaultValue.ReadOnly = True
        Me.TDefaultValue.Visible = False
        '
        'TGoToNext
        '
        Me.TGoToNext.HeaderText = "GoToNext"
        Me.TGoToNext.Name = "TGoToNext"
        Me.TGoToNext.ReadOnly = True
        Me.TGoToNext.Visible = False
        '
        'txtResult2
        '
        Me.txtResult2.Location = New System.Drawing.Point(1014, 78)
        Me.txtResult2.Name = "txtResult2"
        Me.txtResult2.Size = New System.Drawing.Size(100, 20)
        Me.txtResult2.TabIndex = 28
        Me.txtResult2.Visible = False
        '
        'chkValidation
        '
        Me.chkValidation.AutoSize = True
        Me.chkValidation.Location = New System.Drawing.Point(1008, 113)
        Me.chkValidation.Name = "chkValidation"
        Me.chkValidation.Size = New System.Drawing.Size(90, 17)
        Me.chkValidation.TabIndex = 20
        Me.chkValidation.Text = "chkValidation"
        Me.chkValidation.UseVisualStyleBackColor = True
        Me.chkValidation.Visible = False
        '
        'rtbHematologyData
        '
        Me.rtbHematologyData.Location = New System.Drawing.Point(1015, -9)
        Me.rtbHematologyData.Name = "rtbHematologyData"
        Me.rtbHematologyData.Size = New System.Drawing.Size(302, 57)
        Me.rtbHematologyData.TabIndex = 113
        Me.rtbHematologyData.Text = ""
        '
        'pnlSearch
        '
        Me.pnlSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSearch.Controls.Add(Me.gridProfileName)
        Me.pnlSearch.Controls.Add(Me.chkProfileName)
        Me.pnlSearch.Controls.Add(Me.Panel2)
        Me.pnlSearch.Controls.Add(Me.grpSearchBy)
        Me.pnlSearch.Controls.Add(Me.btnExit2)
        Me.pnlSearch.Controls.Add(Me.dgvSearch)
        Me.pnlSearch.Location = New System.Drawing.Point(1014, 456)
        Me.pnlSearch.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(1005, 590)
        Me.pnlSearch.TabIndex = 71
        Me.pnlSearch.Visible = False
        '
        'gridProfileName
        '
        Me.gridProfileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gridProfileName.CheckValue = False
        Me.gridProfileName.DbQuery = Nothing
        Me.gridProfileName.HelpFrm = Nothing
        Me.gridProfileName.Location = New System.Drawing.Point(153, 201)
        Me.gridProfileName.Name = "gridProfileName"
        Me.gridProfileName.Size = New System.Drawing.Size(397, 22)
        Me.gridProfileName.TabIndex = 25
        Me.gridProfileName.TabNm = Nothing
        Me.gridProfileName.TxtBkCo = System.Drawing.Color.Empty
        Me.gridProfileName.TxtSeBkCo = System.Drawing.Color.Empty
        '
        'chkProfileName
        '
        Me.chkProfileName.AutoSize = True
        Me.chkProfileName.ForeColor = System.Drawing.Color.Blue
        Me.chkProfileName.Location = New System.Drawing.Point(30, 203)
        Me.chkProfileName.Name = "chkProfileName"
        Me.chkProfileName.Size = New System.Drawing.Size(86, 17)
        Me.chkProfileName.TabIndex = 23
        Me.chkProfileName.Text = "Profile Name"
        Me.chkProfileName.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(819, 9)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(179, 542)
        Me.Panel2.TabIndex = 24
        '
        'grpSearchBy
        '
        Me.grpSearchBy.Controls.Add(Me.GroupBox1)
        Me.grpSearchBy.Controls.Add(Me.grpShow)
        Me.grpSearchBy.Controls.Add(Me.grpPatientName)
        Me.grpSearchBy.Controls.Add(Me.grpDoctorName)
        Me.grpSearchBy.Controls.Add(Me.grpMobileNo)
        Me.grpSearchBy.Controls.Add(Me.grpDate)
        Me.grpSearchBy.ForeColor = System.Drawing.Color.Blue
        Me.grpSearchBy.Location = New System.Drawing.Point(3, 3)
        Me.grpSearchBy.Name = "grpSearchBy"
        Me.grpSearchBy.Size = New System.Drawing.Size(809, 192)
        Me.grpSearchBy.TabIndex = 23
        Me.grpSearchBy.TabStop = False
        Me.grpSearchBy.Text = "Search By"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(628, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(175, 161)
        Me.GroupBox1.TabIndex = 37
        Me.GroupBox1.TabStop = False
        '
        'grpShow
        '
        Me.grpShow.Controls.Add(Me.btnShow)
        Me.grpShow.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpShow.Location = New System.Drawing.Point(436, 139)
        Me.grpShow.Name = "grpShow"
        Me.grpShow.Size = New System.Drawing.Size(186, 39)
        Me.grpShow.TabIndex = 36
        Me.grpShow.TabStop = False
        '
        'btnShow
        '
        Me.btnShow.ForeColor = System.Drawing.Color.Blue
        Me.btnShow.Location = New System.Drawing.Point(57, 12)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(75, 23)
        Me.btnShow.TabIndex = 19
        Me.btnShow.Text = "Show"
        Me.btnShow.UseVisualStyleBackColor = True
        '
        'grpPatientName
        '
        Me.grpPatientName.Controls.Add(Me.rdbCPatient)
        Me.grpPatientName.Controls.Add(Me.rdbSPatient)
        Me.grpPatientName.Controls.Add(Me.chkPatientName)
        Me.grpPatientName.Controls.Add(Me.txtSearchPatientName)
        Me.grpPatientName.Controls.Add(Me.Label3)
        Me.grpPatientName.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpPatientName.Location = New System.Drawing.Point(7, 16)
        Me.grpPatientName.Name = "grpPatientName"
        Me.grpPatientName.Size = New System.Drawing.Size(615, 39)
        Me.grpPatientName.TabIndex = 35
        Me.grpPatientName.TabStop = False
        '
        'rdbCPatient
        '
        Me.rdbCPatient.AutoSize = True
        Me.rdbCPatient.ForeColor = System.Drawing.Color.Blue
        Me.rdbCPatient.Location = New System.Drawing.Point(515, 14)
        Me.rdbCPatient.Name = "rdbCPatient"
        Me.rdbCPatient.Size = New System.Drawing.Size(86, 17)
        Me.rdbCPatient.TabIndex = 31
        Me.rdbCPatient.TabStop = True
        Me.rdbCPatient.Text = "Contain With"
        Me.rdbCPatient.UseVisualStyleBackColor = True
        '
        'rdbSPatient
        '
        Me.rdbSPatient.AutoSize = True
        Me.rdbSPatient.ForeColor = System.Drawing.Color.Blue
        Me.rdbSPatient.Location = New System.Drawing.Point(429, 14)
        Me.rdbSPatient.Name = "rdbSPatient"
        Me.rdbSPatient.Size = New System.Drawing.Size(72, 17)
        Me.rdbSPatient.TabIndex = 30
        Me.rdbSPatient.TabStop = True
        Me.rdbSPatient.Text = "Start With"
        Me.rdbSPatient.UseVisualStyleBackColor = True
        '
        'chkPatientName
        '
        Me.chkPatientName.AutoSize = True
        Me.chkPatientName.ForeColor = System.Drawing.Color.Blue
        Me.chkPatientName.Location = New System.Drawing.Point(19, 14)
        Me.chkPatientName.Name = "chkPatientName"
        Me.chkPatientName.Size = New System.Drawing.Size(90, 17)
        Me.chkPatientName.TabIndex = 23
        Me.chkPatientName.Text = "Patient Name"
        Me.chkPatientName.UseVisualStyleBackColor = True
        '
        'txtSearchPatientName
        '
        Me.txtSearchPatientName.Location = New System.Drawing.Point(141, 12)
        Me.txtSearchPatientName.Name = "txtSearchPatientName"
        Me.txtSearchPatientName.Size = New System.Drawing.Size(267, 20)
        Me.txtSearchPatientName.TabIndex = 24
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(117, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = ":"
        '
        'grpDoctorName
        '
        Me.grpDoctorName.Controls.Add(Me.rdbCReferenceBy)
        Me.grpDoctorName.Controls.Add(Me.chkReferenceBy)
        Me.grpDoctorName.Controls.Add(Me.rdbSReferenceBy)
        Me.grpDoctorName.Controls.Add(Me.txtSearchReferenceBy)
        Me.grpDoctorName.Controls.Add(Me.Label11)
        Me.grpDoctorName.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpDoctorName.Location = New System.Drawing.Point(7, 57)
        Me.grpDoctorName.Name = "grpDoctorName"
        Me.grpDoctorName.Size = New System.Drawing.Size(615, 39)
        Me.grpDoctorName.TabIndex = 34
        Me.grpDoctorName.TabStop = False
        '
        'rdbCReferenceBy
        '
        Me.rdbCReferenceBy.AutoSize = True
        Me.rdbCReferenceBy.ForeColor = System.Drawing.Color.Blue
        Me.rdbCReferenceBy.Location = New System.Drawing.Point(515, 15)
        Me.rdbCReferenceBy.Name = "rdbCReferenceBy"
        Me.rdbCReferenceBy.Size = New System.Drawing.Size(86, 17)
        Me.rdbCReferenceBy.TabIndex = 33
        Me.rdbCReferenceBy.TabStop = True
        Me.rdbCReferenceBy.Text = "Contain With"
        Me.rdbCReferenceBy.UseVisualStyleBackColor = True
        '
        'chkReferenceBy
        '
        Me.chkReferenceBy.AutoSize = True
        Me.chkReferenceBy.ForeColor = System.Drawing.Color.Blue
        Me.chkReferenceBy.Location = New System.Drawing.Point(19, 15)
        Me.chkReferenceBy.Name = "chkReferenceBy"
        Me.chkReferenceBy.Size = New System.Drawing.Size(91, 17)
        Me.chkReferenceBy.TabIndex = 27
        Me.chkReferenceBy.Text = "Reference By"
        Me.chkReferenceBy.UseVisualStyleBackColor = True
        '
        'rdbSReferenceBy
        '
        Me.rdbSReferenceBy.AutoSize = True
        Me.rdbSReferenceBy.ForeColor = System.Drawing.Color.Blue
        Me.rdbSReferenceBy.Location = New System.Drawing.Point(429, 15)
        Me.rdbSReferenceBy.Name = "rdbSReferenceBy"
        Me.rdbSReferenceBy.Size = New System.Drawing.Size(72, 17)
        Me.rdbSReferenceBy.TabIndex = 32
        Me.rdbSReferenceBy.TabStop = True
        Me.rdbSReferenceBy.Text = "Start With"
        Me.rdbSReferenceBy.UseVisualStyleBackColor = True
        '
        'txtSearchReferenceBy
        '
        Me.txtSearchReferenceBy.Location = New System.Drawing.Point(141, 13)
        Me.txtSearchReferenceBy.Name = "txtSearchReferenceBy"
        Me.txtSearchReferenceBy.Size = New System.Drawing.Size(267, 20)
        Me.txtSearchReferenceBy.TabIndex = 28
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(117, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(10, 13)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = ":"
        '
        'grpMobileNo
        '
        Me.grpMobileNo.Controls.Add(Me.rdbCMobile)
        Me.grpMobileNo.Controls.Add(Me.chkMobileNo)
        Me.grpMobileNo.Controls.Add(Me.rdbSMobile)
        Me.grpMobileNo.Controls.Add(Me.txtSearchMobileNo)
        Me.grpMobileNo.Controls.Add(Me.Label13)
        Me.grpMobileNo.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpMobileNo.Location = New System.Drawing.Point(7, 98)
        Me.grpMobileNo.Name = "grpMobileNo"
        Me.grpMobileNo.Size = New System.Drawing.Size(615, 39)
        Me.grpMobileNo.TabIndex = 33
        Me.grpMobileNo.TabStop = False
        '
        'rdbCMobile
        '
        Me.rdbCMobile.AutoSize = True
        Me.rdbCMobile.ForeColor = System.Drawing.Color.Blue
        Me.rdbCMobile.Location = New System.Drawing.Point(515, 15)
        Me.rdbCMobile.Name = "rdbCMobile"
        Me.rdbCMobile.Size = New System.Drawing.Size(86, 17)
        Me.rdbCMobile.TabIndex = 35
        Me.rdbCMobile.TabStop = True
        Me.rdbCMobile.Text = "Contain With"
        Me.rdbCMobile.UseVisualStyleBackColor = True
        '
        'chkMobileNo
        '
        Me.chkMobileNo.AutoSize = True
        Me.chkMobileNo.ForeColor = System.Drawing.Color.Blue
        Me.chkMobileNo.Location = New System.Drawing.Point(19, 15)
        Me.chkMobileNo.Name = "chkMobileNo"
        Me.chkMobileNo.Size = New System.Drawing.Size(77, 17)
        Me.chkMobileNo.TabIndex = 25
        Me.chkMobileNo.Text = "Mobile No."
        Me.chkMobileNo.UseVisualStyleBackColor = True
        '
        'rdbSMobile
        '
        Me.rdbSMobile.AutoSize = True
        Me.rdbSMobile.ForeColor = System.Drawing.Color.Blue
        Me.rdbSMobile.Location = New System.Drawing.Point(429, 15)
        Me.rdbSMobile.Name = "rdbSMobile"
        Me.rdbSMobile.Size = New System.Drawing.Size(72, 17)
        Me.rdbSMobile.TabIndex = 34
        Me.rdbSMobile.TabStop = True
        Me.rdbSMobile.Text = "Start With"
        Me.rdbSMobile.UseVisualStyleBackColor = True
        '
        'txtSearchMobileNo
        '
        Me.txtSearchMobileNo.Location = New System.Drawing.Point(141, 13)
        Me.txtSearchMobileNo.Name = "txtSearchMobileNo"
        Me.txtSearchMobileNo.Size = New System.Drawing.Size(267, 20)
        Me.txtSearchMobileNo.TabIndex = 26
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(117, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 13)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = ":"
        '
        'grpDate
        '
        Me.grpDate.Controls.Add(Me.chkDate)
        Me.grpDate.Controls.Add(Me.dtpFrom)
        Me.grpDate.Controls.Add(Me.Label25)
        Me.grpDate.Controls.Add(Me.dtpTo)
        Me.grpDate.Controls.Add(Me.Label26)
        Me.grpDate.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpDate.Location = New System.Drawing.Point(7, 139)
        Me.grpDate.Name = "grpDate"
        Me.grpDate.Size = New System.Drawing.Size(422, 39)
        Me.grpDate.TabIndex = 32
        Me.grpDate.TabStop = False
        '
        'chkDate
        '
        Me.chkDate.AutoSize = True
        Me.chkDate.ForeColor = System.Drawing.Color.Blue
        Me.chkDate.Location = New System.Drawing.Point(19, 17)
        Me.chkDate.Name = "chkDate"
        Me.chkDate.Size = New System.Drawing.Size(49, 17)
        Me.chkDate.TabIndex = 22
        Me.chkDate.Text = "Date"
        Me.chkDate.UseVisualStyleBackColor = True
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(141, 13)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(84, 20)
        Me.dtpFrom.TabIndex = 20
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(260, 18)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(29, 13)
        Me.Label25.TabIndex = 18
        Me.Label25.Text = "To  :"
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = "dd/MM/yyyy"
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(324, 15)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(84, 20)
        Me.dtpTo.TabIndex = 21
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(73, 18)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(54, 13)
        Me.Label26.TabIndex = 17
        Me.Label26.Text = "From       :"
        '
        'btnExit2
        '
        Me.btnExit2.BackgroundImage = CType(resources.GetObject("btnExit2.BackgroundImage"), System.Drawing.Image)
        Me.btnExit2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExit2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit2.Location = New System.Drawing.Point(365, 560)
        Me.btnExit2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnExit2.Name = "btnExit2"
        Me.btnExit2.Size = New System.Drawing.Size(68, 24)
        Me.btnExit2.TabIndex = 11
        Me.btnExit2.Text = "EXIT"
        Me.btnExit2.UseVisualStyleBackColor = True
        '
        'dgvSearch
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSearch.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvSearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSearch.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvSearch.Location = New System.Drawing.Point(2, 228)
        Me.dgvSearch.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dgvSearch.Name = "dgvSearch"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSearch.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvSearch.Size = New System.Drawing.Size(812, 326)
        Me.dgvSearch.TabIndex = 0
        '
        'pnlImage
        '
        Me.pnlImage.Location = New System.Drawing.Point(1014, 201)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(252, 233)
        Me.pnlImage.TabIndex = 70
        Me.pnlImage.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Image Files (*.bmp, *.jpg)|*.bmp;*.jpg"
        '
        'tmrCatagory
        '
        Me.tmrCatagory.Interval = 1000
        '
        'frmTestResultEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1002, 596)
        Me.Controls.Add(Me.chkValidation)
        Me.Controls.Add(Me.txtResult2)
        Me.Controls.Add(Me.pnlSearch)
        Me.Controls.Add(Me.rtbHematologyData)
        Me.Controls.Add(Me.pnlImage)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTestResultEntry"
        Me.Text = "Test Result Entry"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlPatient.ResumeLayout(False)
        CType(Me.dgvPatient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvPatientRemovable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRS232.ResumeLayout(False)
        CType(Me.dgvRS232, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPrint.ResumeLayout(False)
        CType(Me.dgvPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlProfileSet.ResumeLayout(False)
        CType(Me.dgvProfileSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.dgvAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.pnlCharges.ResumeLayout(False)
        Me.pnlCharges.PerformLayout()
        CType(Me.dgvCatagory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTestGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearch.PerformLayout()
        Me.grpSearchBy.ResumeLayout(False)
        Me.grpShow.ResumeLayout(False)
        Me.grpPatientName.ResumeLayout(False)
        Me.grpPatientName.PerformLayout()
        Me.grpDoctorName.ResumeLayout(False)
        Me.grpDoctorName.PerformLayout()
        Me.grpMobileNo.ResumeLayout(False)
        Me.grpMobileNo.PerformLayout()
        Me.grpDate.ResumeLayout(False)
        Me.grpDate.PerformLayout()
        CType(Me.dgvSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
