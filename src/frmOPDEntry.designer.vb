Partial Class frmOPDEntry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOPDEntry))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblmode = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlPatient = New System.Windows.Forms.Panel()
        Me.dgvPatient = New System.Windows.Forms.DataGridView()
        Me.dgvTest1 = New System.Windows.Forms.DataGridView()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.lblCatagory = New System.Windows.Forms.Label()
        Me.gridCollectionman = New Laboratory.gridtxt1()
        Me.lblColCollectionman = New System.Windows.Forms.Label()
        Me.lblCollectionMan = New System.Windows.Forms.Label()
        Me.gridDoctor2 = New Laboratory.gridtxt1()
        Me.txtDoctor = New System.Windows.Forms.TextBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.btnPrintBill = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnPrintReport = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkChangeLabNo = New System.Windows.Forms.CheckBox()
        Me.lblInvoiceNo = New System.Windows.Forms.Label()
        Me.lblInvoiceColon = New System.Windows.Forms.Label()
        Me.txtInvoiceNo = New System.Windows.Forms.TextBox()
        Me.chkLabNo = New System.Windows.Forms.CheckBox()
        Me.cmbCollectionType = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblGender = New System.Windows.Forms.Label()
        Me.txtAge = New System.Windows.Forms.TextBox()
        Me.lblAge = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPatientName = New System.Windows.Forms.TextBox()
        Me.lblCaseNo = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtMobNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblMobNo = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbAgeType = New System.Windows.Forms.ComboBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.cmbGender = New System.Windows.Forms.ComboBox()
        Me.cmbCaseNo = New System.Windows.Forms.ComboBox()
        Me.pnlCharges = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtServiceCharge = New System.Windows.Forms.TextBox()
        Me.txtServiceChargePer = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblExpenses = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblChargeType = New System.Windows.Forms.Label()
        Me.lblTotalCharge = New System.Windows.Forms.Label()
        Me.lblDiscount = New System.Windows.Forms.Label()
        Me.txtExpenses = New System.Windows.Forms.TextBox()
        Me.lblAdvance = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCharge = New System.Windows.Forms.TextBox()
        Me.txtDiscount = New System.Windows.Forms.TextBox()
        Me.txtAdvance = New System.Windows.Forms.TextBox()
        Me.cmbChargeType = New System.Windows.Forms.ComboBox()
        Me.txtDiscPer = New System.Windows.Forms.TextBox()
        Me.lblNet = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtDueAmount = New System.Windows.Forms.TextBox()
        Me.lblPayableAmount = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPayableAmount = New System.Windows.Forms.TextBox()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.gridDoctor = New Laboratory.gridtxt1()
        Me.txtSearchCatagory = New System.Windows.Forms.TextBox()
        Me.dgvCatagory = New System.Windows.Forms.DataGridView()
        Me.txtPatientType = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblReference = New System.Windows.Forms.Label()
        Me.txtDoctor2 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblReference2 = New System.Windows.Forms.Label()
        Me.pnlSearch = New System.Windows.Forms.Panel()
        Me.gridProfileName = New Laboratory.gridtxt1()
        Me.chkProfileName = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.grpSearchBy = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grpShow = New System.Windows.Forms.GroupBox()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.grpPatientName = New System.Windows.Forms.GroupBox()
        Me.rdbCPatient = New System.Windows.Forms.RadioButton()
        Me.rdbSPatient = New System.Windows.Forms.RadioButton()
        Me.chkPatientName = New System.Windows.Forms.CheckBox()
        Me.txtSearchPatientName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grpDoctorName = New System.Windows.Forms.GroupBox()
        Me.rdbCReferenceBy = New System.Windows.Forms.RadioButton()
        Me.chkReferenceBy = New System.Windows.Forms.CheckBox()
        Me.rdbSReferenceBy = New System.Windows.Forms.RadioButton()
        Me.txtSearchReferenceBy = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.grpMobileNo = New System.Windows.Forms.GroupBox()
        Me.rdbCMobile = New System.Windows.Forms.RadioButton()
        Me.chkMobileNo = New System.Windows.Forms.CheckBox()
        Me.rdbSMobile = New System.Windows.Forms.RadioButton()
        Me.txtSearchMobileNo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.grpDate = New System.Windows.Forms.GroupBox()
        Me.chkDate = New System.Windows.Forms.CheckBox()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btnExit2 = New System.Windows.Forms.Button()
        Me.dgvSearch = New System.Windows.Forms.DataGridView()
        Me.pnlImage = New System.Windows.Forms.Panel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.tmrCatagory = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.pnlPatient.SuspendLayout()
        CType(Me.dgvPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTest1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnlCharges.SuspendLayout()
        CType(Me.dgvCatagory, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblmode.Location = New System.Drawing.Point(869, 19)
        Me.lblmode.Name = "lblmode"
        Me.lblmode.Size = New System.Drawing.Size(25, 13)
        Me.lblmode.TabIndex = 3
        Me.lblmode.Text = "INS"
        Me.lblmode.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.pnlPatient)
        Me.Panel1.Controls.Add(Me.dgvTest1)
        Me.Panel1.Controls.Add(Me.btnDown)
        Me.Panel1.Controls.Add(Me.btnUp)
        Me.Panel1.Controls.Add(Me.lblCatagory)
        Me.Panel1.Controls.Add(Me.gridCollectionman)
        Me.Panel1.Controls.Add(Me.lblColCollectionman)
        Me.Panel1.Controls.Add(Me.lblCollectionMan)
        Me.Panel1.Controls.Add(Me.gridDoctor2)
        Me.Panel1.Controls.Add(Me.txtDoctor)
        Me.Panel1.Controls.Add(Me.lblmode)
        Me.Panel1.Controls.Add(Me.Panel12)
        Me.Panel1.Controls.Add(Me.Panel10)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.pnlCharges)
        Me.Panel1.Controls.Add(Me.txtId)
        Me.Panel1.Controls.Add(Me.gridDoctor)
        Me.Panel1.Controls.Add(Me.txtSearchCatagory)
        Me.Panel1.Controls.Add(Me.dgvCatagory)
        Me.Panel1.Controls.Add(Me.txtPatientType)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.lblReference)
        Me.Panel1.Controls.Add(Me.txtDoctor2)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.lblReference2)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(711, 413)
        Me.Panel1.TabIndex = 2
        '
        'pnlPatient
        '
        Me.pnlPatient.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPatient.Controls.Add(Me.dgvPatient)
        Me.pnlPatient.Location = New System.Drawing.Point(64, 227)
        Me.pnlPatient.Name = "pnlPatient"
        Me.pnlPatient.Size = New System.Drawing.Size(358, 150)
        Me.pnlPatient.TabIndex = 120
        Me.pnlPatient.Visible = False
        '
        'dgvPatient
        '
        Me.dgvPatient.BackgroundColor = System.Drawing.Color.White
        Me.dgvPatient.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPatient.Location = New System.Drawing.Point(3, 3)
        Me.dgvPatient.Name = "dgvPatient"
        Me.dgvPatient.Size = New System.Drawing.Size(350, 143)
        Me.dgvPatient.TabIndex = 118
        '
        'dgvTest1
        '
        Me.dgvTest1.BackgroundColor = System.Drawing.Color.White
        Me.dgvTest1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTest1.Location = New System.Drawing.Point(355, 3)
        Me.dgvTest1.Name = "dgvTest1"
        Me.dgvTest1.Size = New System.Drawing.Size(350, 186)
        Me.dgvTest1.TabIndex = 131
        '
        'btnDown
        '
        Me.btnDown.Location = New System.Drawing.Point(520, 199)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(52, 23)
        Me.btnDown.TabIndex = 133
        Me.btnDown.Text = "D&own(-)"
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'btnUp
        '
        Me.btnUp.Location = New System.Drawing.Point(462, 199)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(52, 23)
        Me.btnUp.TabIndex = 132
        Me.btnUp.Text = "&Up(+)"
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'lblCatagory
        '
        Me.lblCatagory.AutoSize = True
        Me.lblCatagory.BackColor = System.Drawing.Color.Transparent
        Me.lblCatagory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCatagory.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblCatagory.Location = New System.Drawing.Point(739, 461)
        Me.lblCatagory.Name = "lblCatagory"
        Me.lblCatagory.Size = New System.Drawing.Size(324, 13)
        Me.lblCatagory.TabIndex = 97
        Me.lblCatagory.Text = "{Enter} - Select Profile, {Esc} - Go To Next Step, {F2} - Result Entry"
        Me.lblCatagory.Visible = False
        '
        'gridCollectionman
        '
        Me.gridCollectionman.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gridCollectionman.CheckValue = False
        Me.gridCollectionman.DbQuery = "Select CollectionmanId,CollectionmanName From MstCollectionman"
        Me.gridCollectionman.HelpFrm = Nothing
        Me.gridCollectionman.Location = New System.Drawing.Point(787, 548)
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
        Me.lblColCollectionman.Location = New System.Drawing.Point(771, 553)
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
        Me.lblCollectionMan.Location = New System.Drawing.Point(665, 553)
        Me.lblCollectionMan.Name = "lblCollectionMan"
        Me.lblCollectionMan.Size = New System.Drawing.Size(104, 13)
        Me.lblCollectionMan.TabIndex = 126
        Me.lblCollectionMan.Text = "Sample Collected By"
        Me.lblCollectionMan.Visible = False
        '
        'gridDoctor2
        '
        Me.gridDoctor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gridDoctor2.CheckValue = False
        Me.gridDoctor2.DbQuery = "Select DoctorId,DoctorName From MstDoctor Where IsActive=True"
        Me.gridDoctor2.HelpFrm = Nothing
        Me.gridDoctor2.Location = New System.Drawing.Point(96, 228)
        Me.gridDoctor2.Name = "gridDoctor2"
        Me.gridDoctor2.Size = New System.Drawing.Size(248, 21)
        Me.gridDoctor2.TabIndex = 123
        Me.gridDoctor2.TabNm = Nothing
        Me.gridDoctor2.TxtBkCo = System.Drawing.Color.Empty
        Me.gridDoctor2.TxtSeBkCo = System.Drawing.Color.Empty
        Me.gridDoctor2.Visible = False
        '
        'txtDoctor
        '
        Me.txtDoctor.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDoctor.Location = New System.Drawing.Point(96, 198)
        Me.txtDoctor.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDoctor.Name = "txtDoctor"
        Me.txtDoctor.Size = New System.Drawing.Size(248, 21)
        Me.txtDoctor.TabIndex = 115
        '
        'Panel12
        '
        Me.Panel12.BackgroundImage = CType(resources.GetObject("Panel12.BackgroundImage"), System.Drawing.Image)
        Me.Panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Location = New System.Drawing.Point(759, 495)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(348, 27)
        Me.Panel12.TabIndex = 108
        Me.Panel12.Visible = False
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.btnPrintBill)
        Me.Panel10.Controls.Add(Me.btnNew)
        Me.Panel10.Controls.Add(Me.btnSave)
        Me.Panel10.Controls.Add(Me.btnClose)
        Me.Panel10.Controls.Add(Me.btnDelete)
        Me.Panel10.Controls.Add(Me.btnSearch)
        Me.Panel10.Controls.Add(Me.btnPrintReport)
        Me.Panel10.Location = New System.Drawing.Point(357, 342)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(348, 66)
        Me.Panel10.TabIndex = 107
        '
        'btnPrintBill
        '
        Me.btnPrintBill.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrintBill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintBill.Location = New System.Drawing.Point(40, 34)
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
        Me.btnNew.Location = New System.Drawing.Point(55, 5)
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
        Me.btnSave.Location = New System.Drawing.Point(120, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(107, 25)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&SAVE"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(253, 34)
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
        Me.btnDelete.Location = New System.Drawing.Point(227, 5)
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
        Me.btnSearch.Location = New System.Drawing.Point(188, 34)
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
        Me.btnPrintReport.Location = New System.Drawing.Point(123, 34)
        Me.btnPrintReport.Name = "btnPrintReport"
        Me.btnPrintReport.Size = New System.Drawing.Size(65, 25)
        Me.btnPrintReport.TabIndex = 4
        Me.btnPrintReport.Text = "&PRINT"
        Me.btnPrintReport.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(350, 184)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1, 70)
        Me.Panel8.TabIndex = 105
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(3, 184)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1, 72)
        Me.Panel7.TabIndex = 104
        '
        'Panel6
        '
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label12)
        Me.Panel6.Controls.Add(Me.Label14)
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
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.cmbAgeType)
        Me.Panel6.Controls.Add(Me.txtAddress)
        Me.Panel6.Controls.Add(Me.dtpDate)
        Me.Panel6.Controls.Add(Me.lblAddress)
        Me.Panel6.Controls.Add(Me.cmbGender)
        Me.Panel6.Controls.Add(Me.cmbCaseNo)
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(348, 186)
        Me.Panel6.TabIndex = 103
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(269, 161)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(10, 13)
        Me.Label12.TabIndex = 54
        Me.Label12.Text = ":"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(208, 157)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 20)
        Me.Label14.TabIndex = 53
        Me.Label14.Text = "Case Type"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.cmbCollectionType.Items.AddRange(New Object() {"New", "Old"})
        Me.cmbCollectionType.Location = New System.Drawing.Point(283, 156)
        Me.cmbCollectionType.Name = "cmbCollectionType"
        Me.cmbCollectionType.Size = New System.Drawing.Size(58, 23)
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
        Me.lblGender.Location = New System.Drawing.Point(242, 133)
        Me.lblGender.Name = "lblGender"
        Me.lblGender.Size = New System.Drawing.Size(26, 20)
        Me.lblGender.TabIndex = 22
        Me.lblGender.Text = "Sex"
        Me.lblGender.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAge
        '
        Me.txtAge.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(93, 133)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(54, 21)
        Me.txtAge.TabIndex = 20
        '
        'lblAge
        '
        Me.lblAge.ForeColor = System.Drawing.Color.Navy
        Me.lblAge.Location = New System.Drawing.Point(2, 133)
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
        Me.lblCaseNo.Text = "OPD No."
        Me.lblCaseNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(269, 137)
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
        Me.txtMobNo.Location = New System.Drawing.Point(93, 157)
        Me.txtMobNo.Name = "txtMobNo"
        Me.txtMobNo.Size = New System.Drawing.Size(84, 21)
        Me.txtMobNo.TabIndex = 27
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(80, 137)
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
        Me.Label28.Location = New System.Drawing.Point(80, 161)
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
        Me.lblMobNo.Location = New System.Drawing.Point(2, 157)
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
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(81, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = ":"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbAgeType
        '
        Me.cmbAgeType.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.cmbAgeType.FormattingEnabled = True
        Me.cmbAgeType.Items.AddRange(New Object() {"Year", "Month", "Day", "New Born"})
        Me.cmbAgeType.Location = New System.Drawing.Point(150, 133)
        Me.cmbAgeType.Name = "cmbAgeType"
        Me.cmbAgeType.Size = New System.Drawing.Size(71, 23)
        Me.cmbAgeType.TabIndex = 21
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(94, 84)
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(246, 43)
        Me.txtAddress.TabIndex = 17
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
        'lblAddress
        '
        Me.lblAddress.ForeColor = System.Drawing.Color.Navy
        Me.lblAddress.Location = New System.Drawing.Point(2, 77)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(73, 20)
        Me.lblAddress.TabIndex = 15
        Me.lblAddress.Text = "Address"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbGender
        '
        Me.cmbGender.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.cmbGender.FormattingEnabled = True
        Me.cmbGender.Items.AddRange(New Object() {"Male", "Female"})
        Me.cmbGender.Location = New System.Drawing.Point(283, 133)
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
        Me.pnlCharges.Location = New System.Drawing.Point(357, 235)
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
        'txtId
        '
        Me.txtId.Location = New System.Drawing.Point(742, 33)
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
        Me.gridDoctor.Location = New System.Drawing.Point(96, 198)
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
        Me.txtSearchCatagory.Location = New System.Drawing.Point(92, 255)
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
        Me.dgvCatagory.Location = New System.Drawing.Point(3, 253)
        Me.dgvCatagory.Name = "dgvCatagory"
        Me.dgvCatagory.RowHeadersVisible = False
        Me.dgvCatagory.Size = New System.Drawing.Size(348, 155)
        Me.dgvCatagory.TabIndex = 109
        '
        'txtPatientType
        '
        Me.txtPatientType.Location = New System.Drawing.Point(504, 78)
        Me.txtPatientType.Name = "txtPatientType"
        Me.txtPatientType.ReadOnly = True
        Me.txtPatientType.Size = New System.Drawing.Size(72, 20)
        Me.txtPatientType.TabIndex = 44
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(83, 203)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(10, 13)
        Me.Label10.TabIndex = 107
        Me.Label10.Text = ":"
        '
        'lblReference
        '
        Me.lblReference.ForeColor = System.Drawing.Color.Navy
        Me.lblReference.Location = New System.Drawing.Point(5, 202)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Size = New System.Drawing.Size(81, 15)
        Me.lblReference.TabIndex = 106
        Me.lblReference.Text = "Reference By 1"
        '
        'txtDoctor2
        '
        Me.txtDoctor2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDoctor2.Location = New System.Drawing.Point(96, 228)
        Me.txtDoctor2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtDoctor2.Name = "txtDoctor2"
        Me.txtDoctor2.Size = New System.Drawing.Size(248, 21)
        Me.txtDoctor2.TabIndex = 124
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(83, 233)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(10, 13)
        Me.Label19.TabIndex = 122
        Me.Label19.Text = ":"
        '
        'lblReference2
        '
        Me.lblReference2.ForeColor = System.Drawing.Color.Navy
        Me.lblReference2.Location = New System.Drawing.Point(5, 232)
        Me.lblReference2.Name = "lblReference2"
        Me.lblReference2.Size = New System.Drawing.Size(82, 15)
        Me.lblReference2.TabIndex = 121
        Me.lblReference2.Text = "Reference By 2"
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSearch.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSearch.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvSearch.Location = New System.Drawing.Point(2, 228)
        Me.dgvSearch.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dgvSearch.Name = "dgvSearch"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSearch.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvSearch.Size = New System.Drawing.Size(812, 326)
        Me.dgvSearch.TabIndex = 0
        '
        'pnlImage
        '
        Me.pnlImage.Location = New System.Drawing.Point(1203, 201)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(63, 233)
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
        'frmOPDEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(716, 420)
        Me.Controls.Add(Me.pnlSearch)
        Me.Controls.Add(Me.pnlImage)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOPDEntry"
        Me.Text = "OPD Entry"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlPatient.ResumeLayout(False)
        CType(Me.dgvPatient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTest1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.pnlCharges.ResumeLayout(False)
        Me.pnlCharges.PerformLayout()
        CType(Me.dgvCatagory, System.ComponentModel.ISupportInitialize).EndInit()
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

    End Sub
End Class
