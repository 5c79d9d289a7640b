Partial Class frmReportConfiguration
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportConfiguration))
        Me.lblmode = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.pnlReport = New System.Windows.Forms.Panel()
        Me.btnSaveNew = New System.Windows.Forms.Button()
        Me.pnlImport = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.lblFormatFrom = New System.Windows.Forms.Label()
        Me.lblFormatTo = New System.Windows.Forms.Label()
        Me.txtTo = New System.Windows.Forms.TextBox()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.btnUpTitle = New System.Windows.Forms.Button()
        Me.btnDownTitle = New System.Windows.Forms.Button()
        Me.pnlShow = New System.Windows.Forms.Panel()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.pnlCollection = New System.Windows.Forms.Panel()
        Me.grpCommission = New System.Windows.Forms.GroupBox()
        Me.chkStaffExpenses = New System.Windows.Forms.CheckBox()
        Me.lblPercentage = New System.Windows.Forms.Label()
        Me.rdbTotalCharge = New System.Windows.Forms.RadioButton()
        Me.txtPercentage = New System.Windows.Forms.TextBox()
        Me.rdbTotalProfit = New System.Windows.Forms.RadioButton()
        Me.chkDoctorCharge = New System.Windows.Forms.CheckBox()
        Me.chkDueAmount = New System.Windows.Forms.CheckBox()
        Me.chkPrintDueAmount = New System.Windows.Forms.CheckBox()
        Me.lblDoctorName = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.comDoctorName = New System.Windows.Forms.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.txtColor = New System.Windows.Forms.TextBox()
        Me.cmbGroup = New System.Windows.Forms.ComboBox()
        Me.txtGroup = New System.Windows.Forms.TextBox()
        Me.dgvGroup = New System.Windows.Forms.DataGridView()
        Me.btnGroup = New System.Windows.Forms.Button()
        Me.pnlPageSetup = New System.Windows.Forms.Panel()
        Me.txtSize = New System.Windows.Forms.TextBox()
        Me.lblOrientation = New System.Windows.Forms.Label()
        Me.cmbOrientation = New System.Windows.Forms.ComboBox()
        Me.nudHeight = New System.Windows.Forms.NumericUpDown()
        Me.nudWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbPaperSize = New System.Windows.Forms.ComboBox()
        Me.lblPaperSize = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtBottom = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtTop = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtRight = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtLeft = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtReport = New System.Windows.Forms.TextBox()
        Me.cmbReport = New System.Windows.Forms.ComboBox()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.pnlButton = New System.Windows.Forms.Panel()
        Me.pnlOption = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rdbSummary = New System.Windows.Forms.RadioButton()
        Me.rdbDetail = New System.Windows.Forms.RadioButton()
        Me.cmbOption = New System.Windows.Forms.ComboBox()
        Me.btnAddView = New System.Windows.Forms.Button()
        Me.pnlFields = New System.Windows.Forms.Panel()
        Me.dgvTransaction = New System.Windows.Forms.DataGridView()
        Me.TTableName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TTableShortName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TFieldName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TDataType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TLength = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TDecimal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TFormat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TAlignment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TGroupTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TLastTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TRepeat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvPatient = New System.Windows.Forms.DataGridView()
        Me.PTableName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PTableShortName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PFieldName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PDataType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PLength = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PDecimal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PFormat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PAlignment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PGroupTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PLastTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PRepeat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvTitle = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExportReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgvReport = New System.Windows.Forms.DataGridView()
        Me.pnlUpDown = New System.Windows.Forms.Panel()
        Me.dlgFont = New System.Windows.Forms.FontDialog()
        Me.ToolTipDranonor = New System.Windows.Forms.ToolTip(Me.components)
        Me.grdDoctorName = New gridtxt1()
        Me.pnlReport.SuspendLayout()
        Me.pnlImport.SuspendLayout()
        Me.pnlShow.SuspendLayout()
        Me.pnlCollection.SuspendLayout()
        Me.grpCommission.SuspendLayout()
        CType(Me.dgvGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPageSetup.SuspendLayout()
        CType(Me.nudHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButton.SuspendLayout()
        Me.pnlOption.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlFields.SuspendLayout()
        CType(Me.dgvTransaction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.dgvReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlUpDown.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblmode
        '
        Me.lblmode.AutoSize = True
        Me.lblmode.Location = New System.Drawing.Point(324, 33)
        Me.lblmode.Name = "lblmode"
        Me.lblmode.Size = New System.Drawing.Size(25, 13)
        Me.lblmode.TabIndex = 1
        Me.lblmode.Text = "INS"
        Me.lblmode.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.BackgroundImage = CType(resources.GetObject("btnDelete.BackgroundImage"), System.Drawing.Image)
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(92, 1)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(89, 28)
        Me.btnDelete.TabIndex = 33
        Me.btnDelete.Text = "&DELETE"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.BackgroundImage = CType(resources.GetObject("btnExit.BackgroundImage"), System.Drawing.Image)
        Me.btnExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(181, 1)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(89, 28)
        Me.btnExit.TabIndex = 34
        Me.btnExit.Text = "&RETURN"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.BackgroundImage = CType(resources.GetObject("btnSave.BackgroundImage"), System.Drawing.Image)
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(3, 1)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(89, 28)
        Me.btnSave.TabIndex = 30
        Me.btnSave.Tag = "SAVE"
        Me.btnSave.Text = "&SAVE"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnUp
        '
        Me.btnUp.Location = New System.Drawing.Point(11, 4)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(57, 23)
        Me.btnUp.TabIndex = 28
        Me.btnUp.Text = "&Up(+)"
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        Me.btnDown.Location = New System.Drawing.Point(75, 4)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(57, 23)
        Me.btnDown.TabIndex = 29
        Me.btnDown.Text = "D&own(-)"
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'pnlReport
        '
        Me.pnlReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlReport.Controls.Add(Me.btnSaveNew)
        Me.pnlReport.Controls.Add(Me.pnlImport)
        Me.pnlReport.Controls.Add(Me.btnUpTitle)
        Me.pnlReport.Controls.Add(Me.btnDownTitle)
        Me.pnlReport.Controls.Add(Me.pnlShow)
        Me.pnlReport.Controls.Add(Me.pnlCollection)
        Me.pnlReport.Controls.Add(Me.txtColor)
        Me.pnlReport.Controls.Add(Me.cmbGroup)
        Me.pnlReport.Controls.Add(Me.txtGroup)
        Me.pnlReport.Controls.Add(Me.dgvGroup)
        Me.pnlReport.Controls.Add(Me.btnGroup)
        Me.pnlReport.Controls.Add(Me.pnlPageSetup)
        Me.pnlReport.Controls.Add(Me.txtReport)
        Me.pnlReport.Controls.Add(Me.cmbReport)
        Me.pnlReport.Controls.Add(Me.txtTitle)
        Me.pnlReport.Controls.Add(Me.lblmode)
        Me.pnlReport.Controls.Add(Me.pnlButton)
        Me.pnlReport.Controls.Add(Me.pnlOption)
        Me.pnlReport.Controls.Add(Me.pnlFields)
        Me.pnlReport.Controls.Add(Me.dgvTitle)
        Me.pnlReport.Controls.Add(Me.dgvReport)
        Me.pnlReport.Controls.Add(Me.pnlUpDown)
        Me.pnlReport.Location = New System.Drawing.Point(5, 3)
        Me.pnlReport.Name = "pnlReport"
        Me.pnlReport.Size = New System.Drawing.Size(992, 590)
        Me.pnlReport.TabIndex = 36
        '
        'btnSaveNew
        '
        Me.btnSaveNew.BackgroundImage = CType(resources.GetObject("btnSaveNew.BackgroundImage"), System.Drawing.Image)
        Me.btnSaveNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveNew.Location = New System.Drawing.Point(694, 552)
        Me.btnSaveNew.Name = "btnSaveNew"
        Me.btnSaveNew.Size = New System.Drawing.Size(169, 28)
        Me.btnSaveNew.TabIndex = 35
        Me.btnSaveNew.Tag = "SAVENEW"
        Me.btnSaveNew.Text = "SAVE AS NEW REPORT"
        Me.btnSaveNew.UseVisualStyleBackColor = True
        '
        'pnlImport
        '
        Me.pnlImport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlImport.Controls.Add(Me.btnCancel)
        Me.pnlImport.Controls.Add(Me.btnOk)
        Me.pnlImport.Controls.Add(Me.lblFormatFrom)
        Me.pnlImport.Controls.Add(Me.lblFormatTo)
        Me.pnlImport.Controls.Add(Me.txtTo)
        Me.pnlImport.Controls.Add(Me.txtFrom)
        Me.pnlImport.Location = New System.Drawing.Point(342, 65)
        Me.pnlImport.Name = "pnlImport"
        Me.pnlImport.Size = New System.Drawing.Size(513, 66)
        Me.pnlImport.TabIndex = 158
        Me.pnlImport.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(404, 21)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(49, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(347, 21)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(49, 23)
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'lblFormatFrom
        '
        Me.lblFormatFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormatFrom.ForeColor = System.Drawing.Color.Navy
        Me.lblFormatFrom.Location = New System.Drawing.Point(21, 22)
        Me.lblFormatFrom.Name = "lblFormatFrom"
        Me.lblFormatFrom.Size = New System.Drawing.Size(221, 20)
        Me.lblFormatFrom.TabIndex = 0
        Me.lblFormatFrom.Text = "Label4"
        Me.lblFormatFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFormatTo
        '
        Me.lblFormatTo.AutoSize = True
        Me.lblFormatTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormatTo.ForeColor = System.Drawing.Color.Navy
        Me.lblFormatTo.Location = New System.Drawing.Point(278, 24)
        Me.lblFormatTo.Name = "lblFormatTo"
        Me.lblFormatTo.Size = New System.Drawing.Size(25, 16)
        Me.lblFormatTo.TabIndex = 2
        Me.lblFormatTo.Text = "To"
        '
        'txtTo
        '
        Me.txtTo.Location = New System.Drawing.Point(305, 22)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(23, 20)
        Me.txtTo.TabIndex = 3
        '
        'txtFrom
        '
        Me.txtFrom.Location = New System.Drawing.Point(250, 22)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(23, 20)
        Me.txtFrom.TabIndex = 1
        '
        'btnUpTitle
        '
        Me.btnUpTitle.Location = New System.Drawing.Point(934, 23)
        Me.btnUpTitle.Name = "btnUpTitle"
        Me.btnUpTitle.Size = New System.Drawing.Size(52, 23)
        Me.btnUpTitle.TabIndex = 156
        Me.btnUpTitle.Text = "&Up(+)"
        Me.btnUpTitle.UseVisualStyleBackColor = True
        '
        'btnDownTitle
        '
        Me.btnDownTitle.Location = New System.Drawing.Point(934, 50)
        Me.btnDownTitle.Name = "btnDownTitle"
        Me.btnDownTitle.Size = New System.Drawing.Size(52, 23)
        Me.btnDownTitle.TabIndex = 157
        Me.btnDownTitle.Text = "D&own(-)"
        Me.btnDownTitle.UseVisualStyleBackColor = True
        '
        'pnlShow
        '
        Me.pnlShow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlShow.Controls.Add(Me.btnShow)
        Me.pnlShow.Controls.Add(Me.btnClose)
        Me.pnlShow.Location = New System.Drawing.Point(789, 552)
        Me.pnlShow.Name = "pnlShow"
        Me.pnlShow.Size = New System.Drawing.Size(186, 32)
        Me.pnlShow.TabIndex = 155
        '
        'btnShow
        '
        Me.btnShow.BackgroundImage = My.Resources.Resources._1
        Me.btnShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnShow.Location = New System.Drawing.Point(3, 1)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(89, 28)
        Me.btnShow.TabIndex = 12
        Me.btnShow.Text = "SHOW"
        Me.btnShow.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImage = My.Resources.Resources._1
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnClose.Location = New System.Drawing.Point(92, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(89, 28)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "E&XIT"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pnlCollection
        '
        Me.pnlCollection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCollection.Controls.Add(Me.grdDoctorName)
        Me.pnlCollection.Controls.Add(Me.grpCommission)
        Me.pnlCollection.Controls.Add(Me.chkDueAmount)
        Me.pnlCollection.Controls.Add(Me.chkPrintDueAmount)
        Me.pnlCollection.Controls.Add(Me.lblDoctorName)
        Me.pnlCollection.Controls.Add(Me.Label1)
        Me.pnlCollection.Controls.Add(Me.comDoctorName)
        Me.pnlCollection.Controls.Add(Me.dtpTo)
        Me.pnlCollection.Controls.Add(Me.lblTo)
        Me.pnlCollection.Controls.Add(Me.dtpFrom)
        Me.pnlCollection.Controls.Add(Me.lblFrom)
        Me.pnlCollection.Location = New System.Drawing.Point(389, 328)
        Me.pnlCollection.Name = "pnlCollection"
        Me.pnlCollection.Size = New System.Drawing.Size(659, 261)
        Me.pnlCollection.TabIndex = 71
        Me.pnlCollection.Visible = False
        '
        'grpCommission
        '
        Me.grpCommission.Controls.Add(Me.chkStaffExpenses)
        Me.grpCommission.Controls.Add(Me.lblPercentage)
        Me.grpCommission.Controls.Add(Me.rdbTotalCharge)
        Me.grpCommission.Controls.Add(Me.txtPercentage)
        Me.grpCommission.Controls.Add(Me.rdbTotalProfit)
        Me.grpCommission.Controls.Add(Me.chkDoctorCharge)
        Me.grpCommission.Location = New System.Drawing.Point(216, 128)
        Me.grpCommission.Name = "grpCommission"
        Me.grpCommission.Size = New System.Drawing.Size(327, 100)
        Me.grpCommission.TabIndex = 22
        Me.grpCommission.TabStop = False
        Me.grpCommission.Text = "Commission On"
        Me.grpCommission.Visible = False
        '
        'chkStaffExpenses
        '
        Me.chkStaffExpenses.AutoSize = True
        Me.chkStaffExpenses.Enabled = False
        Me.chkStaffExpenses.Location = New System.Drawing.Point(118, 46)
        Me.chkStaffExpenses.Name = "chkStaffExpenses"
        Me.chkStaffExpenses.Size = New System.Drawing.Size(141, 17)
        Me.chkStaffExpenses.TabIndex = 23
        Me.chkStaffExpenses.Text = "Consider Staff Expenses"
        Me.chkStaffExpenses.UseVisualStyleBackColor = True
        '
        'lblPercentage
        '
        Me.lblPercentage.AutoSize = True
        Me.lblPercentage.Location = New System.Drawing.Point(166, 21)
        Me.lblPercentage.Name = "lblPercentage"
        Me.lblPercentage.Size = New System.Drawing.Size(15, 13)
        Me.lblPercentage.TabIndex = 13
        Me.lblPercentage.Text = "%"
        '
        'rdbTotalCharge
        '
        Me.rdbTotalCharge.AutoSize = True
        Me.rdbTotalCharge.Checked = True
        Me.rdbTotalCharge.Location = New System.Drawing.Point(19, 19)
        Me.rdbTotalCharge.Name = "rdbTotalCharge"
        Me.rdbTotalCharge.Size = New System.Drawing.Size(86, 17)
        Me.rdbTotalCharge.TabIndex = 0
        Me.rdbTotalCharge.TabStop = True
        Me.rdbTotalCharge.Text = "Total Charge"
        Me.rdbTotalCharge.UseVisualStyleBackColor = True
        '
        'txtPercentage
        '
        Me.txtPercentage.Location = New System.Drawing.Point(117, 17)
        Me.txtPercentage.Name = "txtPercentage"
        Me.txtPercentage.Size = New System.Drawing.Size(45, 20)
        Me.txtPercentage.TabIndex = 12
        '
        'rdbTotalProfit
        '
        Me.rdbTotalProfit.AutoSize = True
        Me.rdbTotalProfit.Location = New System.Drawing.Point(19, 46)
        Me.rdbTotalProfit.Name = "rdbTotalProfit"
        Me.rdbTotalProfit.Size = New System.Drawing.Size(76, 17)
        Me.rdbTotalProfit.TabIndex = 1
        Me.rdbTotalProfit.Text = "Total Profit"
        Me.rdbTotalProfit.UseVisualStyleBackColor = True
        '
        'chkDoctorCharge
        '
        Me.chkDoctorCharge.AutoSize = True
        Me.chkDoctorCharge.Location = New System.Drawing.Point(19, 72)
        Me.chkDoctorCharge.Name = "chkDoctorCharge"
        Me.chkDoctorCharge.Size = New System.Drawing.Size(95, 17)
        Me.chkDoctorCharge.TabIndex = 22
        Me.chkDoctorCharge.Text = "Doctor Charge"
        Me.chkDoctorCharge.UseVisualStyleBackColor = True
        '
        'chkDueAmount
        '
        Me.chkDueAmount.AutoSize = True
        Me.chkDueAmount.Location = New System.Drawing.Point(136, 69)
        Me.chkDueAmount.Name = "chkDueAmount"
        Me.chkDueAmount.Size = New System.Drawing.Size(144, 17)
        Me.chkDueAmount.TabIndex = 14
        Me.chkDueAmount.Text = "Only Due Amount Report"
        Me.chkDueAmount.UseVisualStyleBackColor = True
        Me.chkDueAmount.Visible = False
        '
        'chkPrintDueAmount
        '
        Me.chkPrintDueAmount.AutoSize = True
        Me.chkPrintDueAmount.Location = New System.Drawing.Point(527, 81)
        Me.chkPrintDueAmount.Name = "chkPrintDueAmount"
        Me.chkPrintDueAmount.Size = New System.Drawing.Size(109, 17)
        Me.chkPrintDueAmount.TabIndex = 20
        Me.chkPrintDueAmount.Text = "Print Due Amount"
        Me.chkPrintDueAmount.UseVisualStyleBackColor = True
        Me.chkPrintDueAmount.Visible = False
        '
        'lblDoctorName
        '
        Me.lblDoctorName.AutoSize = True
        Me.lblDoctorName.Location = New System.Drawing.Point(23, 41)
        Me.lblDoctorName.Name = "lblDoctorName"
        Me.lblDoctorName.Size = New System.Drawing.Size(91, 13)
        Me.lblDoctorName.TabIndex = 8
        Me.lblDoctorName.Text = "Reference  Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(118, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = ":"
        '
        'comDoctorName
        '
        Me.comDoctorName.AutoSize = True
        Me.comDoctorName.Location = New System.Drawing.Point(118, 41)
        Me.comDoctorName.Name = "comDoctorName"
        Me.comDoctorName.Size = New System.Drawing.Size(10, 13)
        Me.comDoctorName.TabIndex = 10
        Me.comDoctorName.Text = ":"
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = "dd/MM/yyyy"
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(280, 10)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(103, 20)
        Me.dtpTo.TabIndex = 5
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Location = New System.Drawing.Point(248, 14)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(26, 13)
        Me.lblTo.TabIndex = 4
        Me.lblTo.Text = "To :"
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(136, 10)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(106, 20)
        Me.dtpFrom.TabIndex = 3
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Location = New System.Drawing.Point(23, 14)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(59, 13)
        Me.lblFrom.TabIndex = 2
        Me.lblFrom.Text = "Date From "
        '
        'txtColor
        '
        Me.txtColor.BackColor = System.Drawing.Color.Black
        Me.txtColor.Location = New System.Drawing.Point(55, 351)
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(100, 20)
        Me.txtColor.TabIndex = 154
        Me.txtColor.Visible = False
        '
        'cmbGroup
        '
        Me.cmbGroup.AllowDrop = True
        Me.cmbGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbGroup.FormattingEnabled = True
        Me.cmbGroup.Location = New System.Drawing.Point(342, 209)
        Me.cmbGroup.Name = "cmbGroup"
        Me.cmbGroup.Size = New System.Drawing.Size(77, 21)
        Me.cmbGroup.TabIndex = 152
        Me.cmbGroup.Visible = False
        '
        'txtGroup
        '
        Me.txtGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtGroup.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGroup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGroup.Location = New System.Drawing.Point(202, 180)
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.Size = New System.Drawing.Size(71, 26)
        Me.txtGroup.TabIndex = 153
        Me.txtGroup.Visible = False
        '
        'dgvGroup
        '
        Me.dgvGroup.BackgroundColor = System.Drawing.Color.White
        Me.dgvGroup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGroup.Location = New System.Drawing.Point(35, 137)
        Me.dgvGroup.Name = "dgvGroup"
        Me.dgvGroup.Size = New System.Drawing.Size(778, 143)
        Me.dgvGroup.TabIndex = 151
        Me.dgvGroup.Visible = False
        '
        'btnGroup
        '
        Me.btnGroup.BackgroundImage = CType(resources.GetObject("btnGroup.BackgroundImage"), System.Drawing.Image)
        Me.btnGroup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGroup.Location = New System.Drawing.Point(249, 552)
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.Size = New System.Drawing.Size(117, 28)
        Me.btnGroup.TabIndex = 150
        Me.btnGroup.Text = "Report Group"
        Me.btnGroup.UseVisualStyleBackColor = True
        '
        'pnlPageSetup
        '
        Me.pnlPageSetup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPageSetup.Controls.Add(Me.txtSize)
        Me.pnlPageSetup.Controls.Add(Me.lblOrientation)
        Me.pnlPageSetup.Controls.Add(Me.cmbOrientation)
        Me.pnlPageSetup.Controls.Add(Me.nudHeight)
        Me.pnlPageSetup.Controls.Add(Me.nudWidth)
        Me.pnlPageSetup.Controls.Add(Me.Label3)
        Me.pnlPageSetup.Controls.Add(Me.cmbPaperSize)
        Me.pnlPageSetup.Controls.Add(Me.lblPaperSize)
        Me.pnlPageSetup.Controls.Add(Me.Label31)
        Me.pnlPageSetup.Controls.Add(Me.Label30)
        Me.pnlPageSetup.Controls.Add(Me.Label29)
        Me.pnlPageSetup.Controls.Add(Me.Label28)
        Me.pnlPageSetup.Controls.Add(Me.txtBottom)
        Me.pnlPageSetup.Controls.Add(Me.Label18)
        Me.pnlPageSetup.Controls.Add(Me.txtTop)
        Me.pnlPageSetup.Controls.Add(Me.Label20)
        Me.pnlPageSetup.Controls.Add(Me.txtRight)
        Me.pnlPageSetup.Controls.Add(Me.Label21)
        Me.pnlPageSetup.Controls.Add(Me.Label22)
        Me.pnlPageSetup.Controls.Add(Me.txtLeft)
        Me.pnlPageSetup.Controls.Add(Me.Label23)
        Me.pnlPageSetup.Location = New System.Drawing.Point(721, 401)
        Me.pnlPageSetup.Name = "pnlPageSetup"
        Me.pnlPageSetup.Size = New System.Drawing.Size(266, 143)
        Me.pnlPageSetup.TabIndex = 149
        '
        'txtSize
        '
        Me.txtSize.BackColor = System.Drawing.Color.White
        Me.txtSize.Enabled = False
        Me.txtSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSize.Location = New System.Drawing.Point(179, 114)
        Me.txtSize.Name = "txtSize"
        Me.txtSize.Size = New System.Drawing.Size(32, 22)
        Me.txtSize.TabIndex = 171
        '
        'lblOrientation
        '
        Me.lblOrientation.Location = New System.Drawing.Point(4, 116)
        Me.lblOrientation.Name = "lblOrientation"
        Me.lblOrientation.Size = New System.Drawing.Size(59, 13)
        Me.lblOrientation.TabIndex = 170
        Me.lblOrientation.Text = "Orientation"
        Me.lblOrientation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbOrientation
        '
        Me.cmbOrientation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrientation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOrientation.FormattingEnabled = True
        Me.cmbOrientation.Items.AddRange(New Object() {"Portrait", "Landscape"})
        Me.cmbOrientation.Location = New System.Drawing.Point(64, 110)
        Me.cmbOrientation.Name = "cmbOrientation"
        Me.cmbOrientation.Size = New System.Drawing.Size(91, 24)
        Me.cmbOrientation.TabIndex = 169
        '
        'nudHeight
        '
        Me.nudHeight.DecimalPlaces = 2
        Me.nudHeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudHeight.Increment = New Decimal(New Integer() {10, 0, 0, 131072})
        Me.nudHeight.Location = New System.Drawing.Point(206, 77)
        Me.nudHeight.Name = "nudHeight"
        Me.nudHeight.Size = New System.Drawing.Size(53, 22)
        Me.nudHeight.TabIndex = 168
        Me.nudHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudWidth
        '
        Me.nudWidth.DecimalPlaces = 2
        Me.nudWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudWidth.Increment = New Decimal(New Integer() {10, 0, 0, 131072})
        Me.nudWidth.Location = New System.Drawing.Point(136, 77)
        Me.nudWidth.Name = "nudWidth"
        Me.nudWidth.Size = New System.Drawing.Size(53, 22)
        Me.nudWidth.TabIndex = 167
        Me.nudWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(191, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 13)
        Me.Label3.TabIndex = 165
        Me.Label3.Text = "X"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPaperSize
        '
        Me.cmbPaperSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaperSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPaperSize.FormattingEnabled = True
        Me.cmbPaperSize.Items.AddRange(New Object() {"Letter", "Legal", "A4", "A5", "A6", "Custom"})
        Me.cmbPaperSize.Location = New System.Drawing.Point(64, 75)
        Me.cmbPaperSize.Name = "cmbPaperSize"
        Me.cmbPaperSize.Size = New System.Drawing.Size(69, 24)
        Me.cmbPaperSize.TabIndex = 163
        '
        'lblPaperSize
        '
        Me.lblPaperSize.Location = New System.Drawing.Point(4, 81)
        Me.lblPaperSize.Name = "lblPaperSize"
        Me.lblPaperSize.Size = New System.Drawing.Size(59, 13)
        Me.lblPaperSize.TabIndex = 162
        Me.lblPaperSize.Text = "Paper Size"
        Me.lblPaperSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(190, 54)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(10, 13)
        Me.Label31.TabIndex = 161
        Me.Label31.Text = ":"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(190, 30)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(10, 13)
        Me.Label30.TabIndex = 160
        Me.Label30.Text = ":"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(43, 54)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(10, 13)
        Me.Label29.TabIndex = 159
        Me.Label29.Text = ":"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(43, 30)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(10, 13)
        Me.Label28.TabIndex = 158
        Me.Label28.Text = ":"
        '
        'txtBottom
        '
        Me.txtBottom.BackColor = System.Drawing.Color.White
        Me.txtBottom.Location = New System.Drawing.Point(204, 50)
        Me.txtBottom.Name = "txtBottom"
        Me.txtBottom.Size = New System.Drawing.Size(32, 20)
        Me.txtBottom.TabIndex = 156
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(144, 54)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 13)
        Me.Label18.TabIndex = 155
        Me.Label18.Text = "Bottom"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTop
        '
        Me.txtTop.BackColor = System.Drawing.Color.White
        Me.txtTop.Location = New System.Drawing.Point(59, 50)
        Me.txtTop.Name = "txtTop"
        Me.txtTop.Size = New System.Drawing.Size(32, 20)
        Me.txtTop.TabIndex = 154
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 54)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(27, 13)
        Me.Label20.TabIndex = 153
        Me.Label20.Text = "Top"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRight
        '
        Me.txtRight.BackColor = System.Drawing.Color.White
        Me.txtRight.Location = New System.Drawing.Point(204, 26)
        Me.txtRight.Name = "txtRight"
        Me.txtRight.Size = New System.Drawing.Size(32, 20)
        Me.txtRight.TabIndex = 152
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(144, 30)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 13)
        Me.Label21.TabIndex = 151
        Me.Label21.Text = "Right"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(89, 13)
        Me.Label22.TabIndex = 150
        Me.Label22.Text = "Margin"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLeft
        '
        Me.txtLeft.BackColor = System.Drawing.Color.White
        Me.txtLeft.Location = New System.Drawing.Point(59, 26)
        Me.txtLeft.Name = "txtLeft"
        Me.txtLeft.Size = New System.Drawing.Size(32, 20)
        Me.txtLeft.TabIndex = 149
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 30)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 13)
        Me.Label23.TabIndex = 148
        Me.Label23.Text = "Left"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReport
        '
        Me.txtReport.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtReport.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReport.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtReport.Location = New System.Drawing.Point(389, 451)
        Me.txtReport.Name = "txtReport"
        Me.txtReport.Size = New System.Drawing.Size(71, 26)
        Me.txtReport.TabIndex = 74
        Me.txtReport.Visible = False
        '
        'cmbReport
        '
        Me.cmbReport.AllowDrop = True
        Me.cmbReport.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReport.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbReport.FormattingEnabled = True
        Me.cmbReport.Location = New System.Drawing.Point(496, 451)
        Me.cmbReport.Name = "cmbReport"
        Me.cmbReport.Size = New System.Drawing.Size(77, 21)
        Me.cmbReport.TabIndex = 73
        Me.cmbReport.Visible = False
        '
        'txtTitle
        '
        Me.txtTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTitle.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTitle.Location = New System.Drawing.Point(441, 33)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(71, 26)
        Me.txtTitle.TabIndex = 72
        Me.txtTitle.Visible = False
        '
        'pnlButton
        '
        Me.pnlButton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlButton.Controls.Add(Me.btnSave)
        Me.pnlButton.Controls.Add(Me.btnDelete)
        Me.pnlButton.Controls.Add(Me.btnExit)
        Me.pnlButton.Location = New System.Drawing.Point(392, 550)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(275, 32)
        Me.pnlButton.TabIndex = 70
        '
        'pnlOption
        '
        Me.pnlOption.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOption.Controls.Add(Me.Panel2)
        Me.pnlOption.Controls.Add(Me.cmbOption)
        Me.pnlOption.Controls.Add(Me.btnAddView)
        Me.pnlOption.Location = New System.Drawing.Point(3, 4)
        Me.pnlOption.Name = "pnlOption"
        Me.pnlOption.Size = New System.Drawing.Size(228, 100)
        Me.pnlOption.TabIndex = 69
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.rdbSummary)
        Me.Panel2.Controls.Add(Me.rdbDetail)
        Me.Panel2.Location = New System.Drawing.Point(3, 37)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(220, 33)
        Me.Panel2.TabIndex = 67
        '
        'rdbSummary
        '
        Me.rdbSummary.AutoSize = True
        Me.rdbSummary.Location = New System.Drawing.Point(110, 7)
        Me.rdbSummary.Name = "rdbSummary"
        Me.rdbSummary.Size = New System.Drawing.Size(68, 17)
        Me.rdbSummary.TabIndex = 1
        Me.rdbSummary.Text = "Summary"
        Me.rdbSummary.UseVisualStyleBackColor = True
        '
        'rdbDetail
        '
        Me.rdbDetail.AutoSize = True
        Me.rdbDetail.Checked = True
        Me.rdbDetail.Location = New System.Drawing.Point(14, 7)
        Me.rdbDetail.Name = "rdbDetail"
        Me.rdbDetail.Size = New System.Drawing.Size(52, 17)
        Me.rdbDetail.TabIndex = 0
        Me.rdbDetail.TabStop = True
        Me.rdbDetail.Text = "Detail"
        Me.rdbDetail.UseVisualStyleBackColor = True
        '
        'cmbOption
        '
        Me.cmbOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOption.Enabled = False
        Me.cmbOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOption.FormattingEnabled = True
        Me.cmbOption.Location = New System.Drawing.Point(3, 4)
        Me.cmbOption.Name = "cmbOption"
        Me.cmbOption.Size = New System.Drawing.Size(220, 28)
        Me.cmbOption.TabIndex = 63
        '
        'btnAddView
        '
        Me.btnAddView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddView.Location = New System.Drawing.Point(3, 73)
        Me.btnAddView.Name = "btnAddView"
        Me.btnAddView.Size = New System.Drawing.Size(220, 23)
        Me.btnAddView.TabIndex = 66
        Me.btnAddView.Text = "Add New Report"
        Me.btnAddView.UseVisualStyleBackColor = True
        '
        'pnlFields
        '
        Me.pnlFields.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFields.Controls.Add(Me.dgvTransaction)
        Me.pnlFields.Controls.Add(Me.dgvPatient)
        Me.pnlFields.Location = New System.Drawing.Point(854, 206)
        Me.pnlFields.Name = "pnlFields"
        Me.pnlFields.Size = New System.Drawing.Size(983, 292)
        Me.pnlFields.TabIndex = 68
        Me.pnlFields.Visible = False
        '
        'dgvTransaction
        '
        Me.dgvTransaction.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTransaction.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TTableName, Me.TTableShortName, Me.TFieldName, Me.TDescription, Me.TDataType, Me.TLength, Me.TDecimal, Me.TFormat, Me.TAlignment, Me.TGroup, Me.TGroupTotal, Me.TLastTotal, Me.TRepeat})
        Me.dgvTransaction.Location = New System.Drawing.Point(229, 2)
        Me.dgvTransaction.Name = "dgvTransaction"
        Me.dgvTransaction.Size = New System.Drawing.Size(223, 286)
        Me.dgvTransaction.TabIndex = 67
        '
        'TTableName
        '
        Me.TTableName.HeaderText = "Table Name"
        Me.TTableName.Name = "TTableName"
        Me.TTableName.Visible = False
        '
        'TTableShortName
        '
        Me.TTableShortName.HeaderText = "Table Short Name"
        Me.TTableShortName.Name = "TTableShortName"
        Me.TTableShortName.Visible = False
        '
        'TFieldName
        '
        Me.TFieldName.HeaderText = "Field Name"
        Me.TFieldName.Name = "TFieldName"
        Me.TFieldName.Visible = False
        '
        'TDescription
        '
        Me.TDescription.HeaderText = "Description"
        Me.TDescription.Name = "TDescription"
        Me.TDescription.Width = 200
        '
        'TDataType
        '
        Me.TDataType.HeaderText = "Data Type"
        Me.TDataType.Name = "TDataType"
        Me.TDataType.Visible = False
        '
        'TLength
        '
        Me.TLength.HeaderText = "Length"
        Me.TLength.Name = "TLength"
        Me.TLength.Visible = False
        '
        'TDecimal
        '
        Me.TDecimal.HeaderText = "Decimal"
        Me.TDecimal.Name = "TDecimal"
        Me.TDecimal.Visible = False
        '
        'TFormat
        '
        Me.TFormat.HeaderText = "Format"
        Me.TFormat.Name = "TFormat"
        Me.TFormat.Visible = False
        '
        'TAlignment
        '
        Me.TAlignment.HeaderText = "Alignment"
        Me.TAlignment.Name = "TAlignment"
        Me.TAlignment.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TAlignment.Visible = False
        '
        'TGroup
        '
        Me.TGroup.HeaderText = "Group"
        Me.TGroup.Name = "TGroup"
        Me.TGroup.Visible = False
        '
        'TGroupTotal
        '
        Me.TGroupTotal.HeaderText = "Group Total"
        Me.TGroupTotal.Name = "TGroupTotal"
        Me.TGroupTotal.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TGroupTotal.Visible = False
        '
        'TLastTotal
        '
        Me.TLastTotal.HeaderText = "Last Total"
        Me.TLastTotal.Name = "TLastTotal"
        Me.TLastTotal.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TLastTotal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TLastTotal.Visible = False
        '
        'TRepeat
        '
        Me.TRepeat.HeaderText = "Repeat"
        Me.TRepeat.Name = "TRepeat"
        Me.TRepeat.Visible = False
        '
        'dgvPatient
        '
        Me.dgvPatient.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPatient.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PTableName, Me.PTableShortName, Me.PFieldName, Me.PDescription, Me.PDataType, Me.PLength, Me.PDecimal, Me.PFormat, Me.PAlignment, Me.PGroup, Me.PGroupTotal, Me.PLastTotal, Me.PRepeat})
        Me.dgvPatient.Location = New System.Drawing.Point(3, 2)
        Me.dgvPatient.Name = "dgvPatient"
        Me.dgvPatient.Size = New System.Drawing.Size(223, 286)
        Me.dgvPatient.TabIndex = 37
        '
        'PTableName
        '
        Me.PTableName.HeaderText = "Table Name"
        Me.PTableName.Name = "PTableName"
        Me.PTableName.Visible = False
        '
        'PTableShortName
        '
        Me.PTableShortName.HeaderText = "Table Short Name"
        Me.PTableShortName.Name = "PTableShortName"
        Me.PTableShortName.Visible = False
        '
        'PFieldName
        '
        Me.PFieldName.HeaderText = "Field Name"
        Me.PFieldName.Name = "PFieldName"
        Me.PFieldName.Visible = False
        '
        'PDescription
        '
        Me.PDescription.HeaderText = "Description"
        Me.PDescription.Name = "PDescription"
        Me.PDescription.Width = 200
        '
        'PDataType
        '
        Me.PDataType.HeaderText = "Data Type"
        Me.PDataType.Name = "PDataType"
        Me.PDataType.Visible = False
        '
        'PLength
        '
        Me.PLength.HeaderText = "Length"
        Me.PLength.Name = "PLength"
        Me.PLength.Visible = False
        '
        'PDecimal
        '
        Me.PDecimal.HeaderText = "Decimal"
        Me.PDecimal.Name = "PDecimal"
        Me.PDecimal.Visible = False
        '
        'PFormat
        '
        Me.PFormat.HeaderText = "Format"
        Me.PFormat.Name = "PFormat"
        Me.PFormat.Visible = False
        '
        'PAlignment
        '
        Me.PAlignment.HeaderText = "Alignment"
        Me.PAlignment.Name = "PAlignment"
        Me.PAlignment.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PAlignment.Visible = False
        '
        'PGroup
        '
        Me.PGroup.HeaderText = "Group"
        Me.PGroup.Name = "PGroup"
        Me.PGroup.Visible = False
        '
        'PGroupTotal
        '
        Me.PGroupTotal.HeaderText = "Group Total"
        Me.PGroupTotal.Name = "PGroupTotal"
        Me.PGroupTotal.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PGroupTotal.Visible = False
        '
        'PLastTotal
        '
        Me.PLastTotal.HeaderText = "Last Total"
        Me.PLastTotal.Name = "PLastTotal"
        Me.PLastTotal.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PLastTotal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PLastTotal.Visible = False
        '
        'PRepeat
        '
        Me.PRepeat.HeaderText = "Repeat"
        Me.PRepeat.Name = "PRepeat"
        Me.PRepeat.Visible = False
        '
        'dgvTitle
        '
        Me.dgvTitle.BackgroundColor = System.Drawing.Color.White
        Me.dgvTitle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTitle.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgvTitle.Location = New System.Drawing.Point(234, 4)
        Me.dgvTitle.Name = "dgvTitle"
        Me.dgvTitle.Size = New System.Drawing.Size(698, 100)
        Me.dgvTitle.TabIndex = 65
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportReport, Me.ImportReportToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(149, 48)
        '
        'ExportReport
        '
        Me.ExportReport.Name = "ExportReport"
        Me.ExportReport.Size = New System.Drawing.Size(148, 22)
        Me.ExportReport.Text = "Export Report"
        '
        'ImportReportToolStripMenuItem
        '
        Me.ImportReportToolStripMenuItem.Name = "ImportReportToolStripMenuItem"
        Me.ImportReportToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ImportReportToolStripMenuItem.Text = "Import Report"
        '
        'dgvReport
        '
        Me.dgvReport.BackgroundColor = System.Drawing.Color.White
        Me.dgvReport.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReport.Location = New System.Drawing.Point(3, 401)
        Me.dgvReport.Name = "dgvReport"
        Me.dgvReport.Size = New System.Drawing.Size(715, 143)
        Me.dgvReport.TabIndex = 64
        '
        'pnlUpDown
        '
        Me.pnlUpDown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlUpDown.Controls.Add(Me.btnUp)
        Me.pnlUpDown.Controls.Add(Me.btnDown)
        Me.pnlUpDown.Location = New System.Drawing.Point(101, 550)
        Me.pnlUpDown.Name = "pnlUpDown"
        Me.pnlUpDown.Size = New System.Drawing.Size(142, 32)
        Me.pnlUpDown.TabIndex = 62
        '
        'ToolTipDranonor
        '
        Me.ToolTipDranonor.OwnerDraw = True
        '
        'grdDoctorName
        '
        Me.grdDoctorName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grdDoctorName.CheckValue = False
        Me.grdDoctorName.DbQuery = Nothing
        Me.grdDoctorName.HelpFrm = Nothing
        Me.grdDoctorName.Location = New System.Drawing.Point(136, 37)
        Me.grdDoctorName.Name = "grdDoctorName"
        Me.grdDoctorName.Size = New System.Drawing.Size(247, 21)
        Me.grdDoctorName.TabIndex = 11
        Me.grdDoctorName.TabNm = Nothing
        Me.grdDoctorName.TxtBkCo = System.Drawing.Color.Empty
        Me.grdDoctorName.TxtSeBkCo = System.Drawing.Color.Empty
        '
        'frmReportConfiguration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1002, 596)
        Me.Controls.Add(Me.pnlReport)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportConfiguration"
        Me.Text = "Report Configuration"
        Me.pnlReport.ResumeLayout(False)
        Me.pnlReport.PerformLayout()
        Me.pnlImport.ResumeLayout(False)
        Me.pnlImport.PerformLayout()
        Me.pnlShow.ResumeLayout(False)
        Me.pnlCollection.ResumeLayout(False)
        Me.pnlCollection.PerformLayout()
        Me.grpCommission.ResumeLayout(False)
        Me.grpCommission.PerformLayout()
        CType(Me.dgvGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPageSetup.ResumeLayout(False)
        Me.pnlPageSetup.PerformLayout()
        CType(Me.nudHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButton.ResumeLayout(False)
        Me.pnlOption.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlFields.ResumeLayout(False)
        CType(Me.dgvTransaction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvPatient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.dgvReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlUpDown.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
