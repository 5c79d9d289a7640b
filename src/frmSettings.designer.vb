Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.cmbOption = New System.Windows.Forms.ComboBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.pnLSettings = New System.Windows.Forms.Panel
        Me.chkRateDisplay = New System.Windows.Forms.CheckBox
        Me.cmbDoctorSortOrder = New System.Windows.Forms.ComboBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.lblDoctorSortOrder = New System.Windows.Forms.Label
        Me.chkNoNegativeCommission = New System.Windows.Forms.CheckBox
        Me.txtAnalyzer = New System.Windows.Forms.TextBox
        Me.txtCellCounter = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.chkAskDuePrint = New System.Windows.Forms.CheckBox
        Me.chkShowPrintDialog = New System.Windows.Forms.CheckBox
        Me.chkHighlight = New System.Windows.Forms.CheckBox
        Me.chkSaveMessage = New System.Windows.Forms.CheckBox
        Me.chkPaidAmount = New System.Windows.Forms.CheckBox
        Me.chkPatientHistory = New System.Windows.Forms.CheckBox
        Me.chkInvoiceNoRequire = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.rdbInvoiceNoOnPrintedBill = New System.Windows.Forms.RadioButton
        Me.rdbInvoiceNoOnEveryBill = New System.Windows.Forms.RadioButton
        Me.lblInvoiceSeries = New System.Windows.Forms.Label
        Me.lblInvoiceFormat = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbInvoiceNo = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtInvoiceNo = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblReadPort = New System.Windows.Forms.Label
        Me.cmbReadPort = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblSendPort = New System.Windows.Forms.Label
        Me.cmbSendPort = New System.Windows.Forms.ComboBox
        Me.chkCollection = New System.Windows.Forms.CheckBox
        Me.chkNoCommission = New System.Windows.Forms.CheckBox
        Me.chkShowPreview = New System.Windows.Forms.CheckBox
        Me.grpSaveButton = New System.Windows.Forms.GroupBox
        Me.rdbSavePrint = New System.Windows.Forms.RadioButton
        Me.rdbSave = New System.Windows.Forms.RadioButton
        Me.chkNewProfile = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblCommPort = New System.Windows.Forms.Label
        Me.cmbPort = New System.Windows.Forms.ComboBox
        Me.chkHematology = New System.Windows.Forms.CheckBox
        Me.cmbProfileSortOrder = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblProfileSortOrder = New System.Windows.Forms.Label
        Me.cmbLabNo = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblLabNo = New System.Windows.Forms.Label
        Me.cmbChargeOn = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblChargesOn = New System.Windows.Forms.Label
        Me.btnDefaultApplicationBackColor = New System.Windows.Forms.Button
        Me.rdbBackColor = New System.Windows.Forms.RadioButton
        Me.dlgColor = New System.Windows.Forms.ColorDialog
        Me.pnlTestReport = New System.Windows.Forms.Panel
        Me.pnlImage = New System.Windows.Forms.Panel
        Me.btnInsertImage = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnImageClose = New System.Windows.Forms.Button
        Me.btnImageSave = New System.Windows.Forms.Button
        Me.grpLocation = New System.Windows.Forms.GroupBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.grpSize = New System.Windows.Forms.GroupBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.cmbReportFormat = New System.Windows.Forms.ComboBox
        Me.pnlPageMargin = New System.Windows.Forms.Panel
        Me.txtBottomMargin = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTopMargin = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtRightMargin = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtLeftMargin = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnMargin = New System.Windows.Forms.Button
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.rtbHeader6 = New System.Windows.Forms.RichTextBox
        Me.rtbHeader7 = New System.Windows.Forms.RichTextBox
        Me.chkHeader7 = New System.Windows.Forms.CheckBox
        Me.lblHeader7 = New System.Windows.Forms.Label
        Me.chkHeader6 = New System.Windows.Forms.CheckBox
        Me.lblHeader6 = New System.Windows.Forms.Label
        Me.rtbHeader4 = New System.Windows.Forms.RichTextBox
        Me.btnCloseHeader = New System.Windows.Forms.Button
        Me.rtbHeader3 = New System.Windows.Forms.RichTextBox
        Me.chkLabName = New System.Windows.Forms.CheckBox
        Me.rtbHeader2 = New System.Windows.Forms.RichTextBox
        Me.chkBPhone = New System.Windows.Forms.CheckBox
        Me.rtbHeader1 = New System.Windows.Forms.RichTextBox
        Me.chkUPhone = New System.Windows.Forms.CheckBox
        Me.rtbHeader5 = New System.Windows.Forms.RichTextBox
        Me.chkIPhone = New System.Windows.Forms.CheckBox
        Me.chkHeader5 = New System.Windows.Forms.CheckBox
        Me.txtCPhone = New System.Windows.Forms.TextBox
        Me.lblHeader5 = New System.Windows.Forms.Label
        Me.txtNPhone = New System.Windows.Forms.TextBox
        Me.chkHeader4 = New System.Windows.Forms.CheckBox
        Me.txtSPhone = New System.Windows.Forms.TextBox
        Me.lblHeader4 = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.chkHeader3 = New System.Windows.Forms.CheckBox
        Me.cmbAPhone = New System.Windows.Forms.ComboBox
        Me.lblHeader3 = New System.Windows.Forms.Label
        Me.btnDPhone = New System.Windows.Forms.Button
        Me.chkHeader2 = New System.Windows.Forms.CheckBox
        Me.chkBAddress = New System.Windows.Forms.CheckBox
        Me.chkHeader1 = New System.Windows.Forms.CheckBox
        Me.chkUAddress = New System.Windows.Forms.CheckBox
        Me.lblHeader2 = New System.Windows.Forms.Label
        Me.chkIAddress = New System.Windows.Forms.CheckBox
        Me.lblHeader1 = New System.Windows.Forms.Label
        Me.txtCAddress = New System.Windows.Forms.TextBox
        Me.txtNAddress = New System.Windows.Forms.TextBox
        Me.txtSAddress = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.cmbAAddress = New System.Windows.Forms.ComboBox
        Me.btnDAddress = New System.Windows.Forms.Button
        Me.chkBLabName = New System.Windows.Forms.CheckBox
        Me.chkULabName = New System.Windows.Forms.CheckBox
        Me.chkILabName = New System.Windows.Forms.CheckBox
        Me.txtCLabName = New System.Windows.Forms.TextBox
        Me.txtNLabName = New System.Windows.Forms.TextBox
        Me.txtSLabName = New System.Windows.Forms.TextBox
        Me.lblLabName = New System.Windows.Forms.Label
        Me.cmbALabName = New System.Windows.Forms.ComboBox
        Me.chkPhone = New System.Windows.Forms.CheckBox
        Me.btnDLabName = New System.Windows.Forms.Button
        Me.chkAddress = New System.Windows.Forms.CheckBox
        Me.chkBlankSpace = New System.Windows.Forms.CheckBox
        Me.lblDefaultPrinter = New System.Windows.Forms.Label
        Me.cmbPrinter = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPrefixLabNo = New System.Windows.Forms.TextBox
        Me.chkSetAsDefault = New System.Windows.Forms.CheckBox
        Me.lblNew = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbBoxLine = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.rtbFooter4 = New System.Windows.Forms.RichTextBox
        Me.lblFormat = New System.Windows.Forms.Label
        Me.rtbFooter3 = New System.Windows.Forms.RichTextBox
        Me.rtbFooter2 = New System.Windows.Forms.RichTextBox
        Me.rtbFooter1 = New System.Windows.Forms.RichTextBox
        Me.rtbFooter5 = New System.Windows.Forms.RichTextBox
        Me.chkFooter5 = New System.Windows.Forms.CheckBox
        Me.lblFooter5 = New System.Windows.Forms.Label
        Me.chkFooter4 = New System.Windows.Forms.CheckBox
        Me.lblFooter4 = New System.Windows.Forms.Label
        Me.chkFooter3 = New System.Windows.Forms.CheckBox
        Me.lblFooter3 = New System.Windows.Forms.Label
        Me.pnlMargin = New System.Windows.Forms.Panel
        Me.lblPageMargin = New System.Windows.Forms.Label
        Me.txtLeft = New System.Windows.Forms.TextBox
        Me.lblLeft = New System.Windows.Forms.Label
        Me.lblTop = New System.Windows.Forms.Label
        Me.txtTop = New System.Windows.Forms.TextBox
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.lblHeight = New System.Windows.Forms.Label
        Me.lblWidth = New System.Windows.Forms.Label
        Me.txtWidth = New System.Windows.Forms.TextBox
        Me.btnDPageMargin = New System.Windows.Forms.Button
        Me.lblReportFormat = New System.Windows.Forms.Label
        Me.cmbFormat = New System.Windows.Forms.ComboBox
        Me.btnPageSetup = New System.Windows.Forms.Button
        Me.grpUpload = New System.Windows.Forms.GroupBox
        Me.chkUploadMessage = New System.Windows.Forms.CheckBox
        Me.rdbAutomatic = New System.Windows.Forms.RadioButton
        Me.rdbAsk = New System.Windows.Forms.RadioButton
        Me.rdbNo = New System.Windows.Forms.RadioButton
        Me.chkFooter2 = New System.Windows.Forms.CheckBox
        Me.chkFooter1 = New System.Windows.Forms.CheckBox
        Me.btnDProfileName = New System.Windows.Forms.Button
        Me.cmbAProfileName = New System.Windows.Forms.ComboBox
        Me.lblProfileName = New System.Windows.Forms.Label
        Me.txtSProfileName = New System.Windows.Forms.TextBox
        Me.txtNProfileName = New System.Windows.Forms.TextBox
        Me.txtCProfileName = New System.Windows.Forms.TextBox
        Me.chkIProfileName = New System.Windows.Forms.CheckBox
        Me.chkUProfileName = New System.Windows.Forms.CheckBox
        Me.chkBProfileName = New System.Windows.Forms.CheckBox
        Me.lblFooter2 = New System.Windows.Forms.Label
        Me.lblFooter1 = New System.Windows.Forms.Label
        Me.btnDTestResultDiference = New System.Windows.Forms.Button
        Me.btnDTestName = New System.Windows.Forms.Button
        Me.btnDTestHeading = New System.Windows.Forms.Button
        Me.btnDSubGroupName = New System.Windows.Forms.Button
        Me.btnDGroupName = New System.Windows.Forms.Button
        Me.cmbAAbnormalValue = New System.Windows.Forms.ComboBox
        Me.lblAbnormalValue = New System.Windows.Forms.Label
        Me.txtSAbnormalValue = New System.Windows.Forms.TextBox
        Me.txtNAbnormalValue = New System.Windows.Forms.TextBox
        Me.txtCAbnormalValue = New System.Windows.Forms.TextBox
        Me.chkIAbnormalValue = New System.Windows.Forms.CheckBox
        Me.chkUAbnormalValue = New System.Windows.Forms.CheckBox
        Me.chkBAbnormalValue = New System.Windows.Forms.CheckBox
        Me.cmbATestName = New System.Windows.Forms.ComboBox
        Me.cmbATestHeading = New System.Windows.Forms.ComboBox
        Me.cmbASubGroupName = New System.Windows.Forms.ComboBox
        Me.cmbAGroupName = New System.Windows.Forms.ComboBox
        Me.lblAlign = New System.Windows.Forms.Label
        Me.lblTestName = New System.Windows.Forms.Label
        Me.lblTestHeading = New System.Windows.Forms.Label
        Me.lblSubGroupName = New System.Windows.Forms.Label
        Me.lblGroupName = New System.Windows.Forms.Label
        Me.txtSTestName = New System.Windows.Forms.TextBox
        Me.txtNTestName = New System.Windows.Forms.TextBox
        Me.txtCTestName = New System.Windows.Forms.TextBox
        Me.chkITestName = New System.Windows.Forms.CheckBox
        Me.chkUTestName = New System.Windows.Forms.CheckBox
        Me.chkBTestName = New System.Windows.Forms.CheckBox
        Me.txtSTestHeading = New System.Windows.Forms.TextBox
        Me.txtNTestHeading = New System.Windows.Forms.TextBox
        Me.txtCTestHeading = New System.Windows.Forms.TextBox
        Me.chkITestHeading = New System.Windows.Forms.CheckBox
        Me.chkUTestHeading = New System.Windows.Forms.CheckBox
        Me.chkBTestHeading = New System.Windows.Forms.CheckBox
        Me.txtSSubGroupName = New System.Windows.Forms.TextBox
        Me.txtNSubGroupName = New System.Windows.Forms.TextBox
        Me.txtCSubGroupName = New System.Windows.Forms.TextBox
        Me.chkISubGroupName = New System.Windows.Forms.CheckBox
        Me.chkUSubGroupName = New System.Windows.Forms.CheckBox
        Me.chkBSubGroupName = New System.Windows.Forms.CheckBox
        Me.txtSGroupName = New System.Windows.Forms.TextBox
        Me.txtNGroupname = New System.Windows.Forms.TextBox
        Me.txtCGroupName = New System.Windows.Forms.TextBox
        Me.chkIGroupName = New System.Windows.Forms.CheckBox
        Me.chkUGroupName = New System.Windows.Forms.CheckBox
        Me.chkBGroupName = New System.Windows.Forms.CheckBox
        Me.lblColor = New System.Windows.Forms.Label
        Me.lblItalic = New System.Windows.Forms.Label
        Me.lblUnderLine = New System.Windows.Forms.Label
        Me.lblBold = New System.Windows.Forms.Label
        Me.lblFontSize = New System.Windows.Forms.Label
        Me.lblFontName = New System.Windows.Forms.Label
        Me.btnHeader = New System.Windows.Forms.Button
        Me.chkPrintHighLow = New System.Windows.Forms.CheckBox
        Me.dlgFont = New System.Windows.Forms.FontDialog
        Me.dlgPageSetup = New System.Windows.Forms.PageSetupDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tbrFont = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tbrBold = New System.Windows.Forms.ToolStripButton
        Me.tbrItalic = New System.Windows.Forms.ToolStripButton
        Me.tbrUnderline = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tbrColor = New System.Windows.Forms.ToolStripButton
        Me.btnDelete = New System.Windows.Forms.Button
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.pnlPatientBill = New System.Windows.Forms.Panel
        Me.rtbBHeader4 = New System.Windows.Forms.RichTextBox
        Me.rtbBHeader3 = New System.Windows.Forms.RichTextBox
        Me.rtbBHeader2 = New System.Windows.Forms.RichTextBox
        Me.rtbBHeader1 = New System.Windows.Forms.RichTextBox
        Me.rtbBHeader5 = New System.Windows.Forms.RichTextBox
        Me.chkBHeader5 = New System.Windows.Forms.CheckBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.chkBHeader4 = New System.Windows.Forms.CheckBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.chkBHeader3 = New System.Windows.Forms.CheckBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.chkBHeader2 = New System.Windows.Forms.CheckBox
        Me.chkBHeader1 = New System.Windows.Forms.CheckBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.chkHeader = New System.Windows.Forms.CheckBox
        Me.rtbBFooter4 = New System.Windows.Forms.RichTextBox
        Me.rtbBFooter3 = New System.Windows.Forms.RichTextBox
        Me.rtbBFooter2 = New System.Windows.Forms.RichTextBox
        Me.rtbBFooter1 = New System.Windows.Forms.RichTextBox
        Me.rtbBFooter5 = New System.Windows.Forms.RichTextBox
        Me.chkBFooter5 = New System.Windows.Forms.CheckBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.chkBFooter4 = New System.Windows.Forms.CheckBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.chkBFooter3 = New System.Windows.Forms.CheckBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.chkBFooter2 = New System.Windows.Forms.CheckBox
        Me.chkBFooter1 = New System.Windows.Forms.CheckBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtBillLabNo = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.cmbBillFormat = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.pnlPaperSize = New System.Windows.Forms.Panel
        Me.btnPageSizeOk = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtPageHeight = New System.Windows.Forms.TextBox
        Me.txtPageWidth = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblSize = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblPaperSize = New System.Windows.Forms.Label
        Me.ComboPaperSize = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.btnBillMargin = New System.Windows.Forms.Button
        Me.txtPBBottom = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtPBTop = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtPBRight = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtPBLeft = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblBillFmt = New System.Windows.Forms.Label
        Me.cmbBillFmt = New System.Windows.Forms.ComboBox
        Me.pnLSettings.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpSaveButton.SuspendLayout()
        Me.pnlTestReport.SuspendLayout()
        Me.pnlImage.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLocation.SuspendLayout()
        Me.grpSize.SuspendLayout()
        Me.pnlPageMargin.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.pnlMargin.SuspendLayout()
        Me.grpUpload.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlPatientBill.SuspendLayout()
        Me.pnlPaperSize.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        'cmbOption
        Me.cmbOption.Enabled = False
        Me.cmbOption.FormattingEnabled = True
        Me.cmbOption.Items.AddRange(New Object() {"Application", "Test Report", "Patient Bill"})
        Me.cmbOption.Location = New System.Drawing.Point(3, 34)
        Me.cmbOption.Name = "cmbOption"
        Me.cmbOption.Size = New System.Drawing.Size(841, 21)
        Me.cmbOption.TabIndex = 0
        Me.cmbOption.Text = "Select Option"
        'btnSave
        Me.btnSave.Location = New System.Drawing.Point(396, 557)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(54, 23)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        'btnClose
        Me.btnClose.Location = New System.Drawing.Point(456, 557)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(54, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        'pnLSettings
        Me.pnLSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnLSettings.Controls.Add(Me.chkRateDisplay)
        Me.pnLSettings.Controls.Add(Me.cmbDoctorSortOrder)
        Me.pnLSettings.Controls.Add(Me.Label51)
        Me.pnLSettings.Controls.Add(Me.lblDoctorSortOrder)
        Me.pnLSettings.Controls.Add(Me.chkNoNegativeCommission)
        Me.pnLSettings.Controls.Add(Me.txtAnalyzer)
        Me.pnLSettings.Controls.Add(Me.txtCellCounter)
        Me.pnLSettings.Controls.Add(Me.Label49)
        Me.pnLSettings.Controls.Add(Me.Label50)
        Me.pnLSettings.Controls.Add(Me.Label47)
        Me.pnLSettings.Controls.Add(Me.Label48)
        Me.pnLSettings.Controls.Add(Me.chkAskDuePrint)
        Me.pnLSettings.Controls.Add(Me.chkShowPrintDialog)
        Me.pnLSettings.Controls.Add(Me.chkHighlight)
        Me.pnLSettings.Controls.Add(Me.chkSaveMessage)
        Me.pnLSettings.Controls.Add(Me.chkPaidAmount)
        Me.pnLSettings.Controls.Add(Me.chkPatientHistory)
        Me.pnLSettings.Controls.Add(Me.chkInvoiceNoRequire)
        Me.pnLSettings.Controls.Add(Me.Panel2)
        Me.pnLSettings.Controls.Add(Me.Label19)
        Me.pnLSettings.Controls.Add(Me.lblReadPort)
        Me.pnLSettings.Controls.Add(Me.cmbReadPort)
        Me.pnLSettings.Controls.Add(Me.Label17)
        Me.pnLSettings.Controls.Add(Me.lblSendPort)
        Me.pnLSettings.Controls.Add(Me.cmbSendPort)
        Me.pnLSettings.Controls.Add(Me.chkCollection)
        Me.pnLSettings.Controls.Add(Me.chkNoCommission)
        Me.pnLSettings.Controls.Add(Me.chkShowPreview)
        Me.pnLSettings.Controls.Add(Me.grpSaveButton)
        Me.pnLSettings.Controls.Add(Me.chkNewProfile)
        Me.pnLSettings.Controls.Add(Me.Label4)
        Me.pnLSettings.Controls.Add(Me.lblCommPort)
        Me.pnLSettings.Controls.Add(Me.cmbPort)
        Me.pnLSettings.Controls.Add(Me.chkHematology)
        Me.pnLSettings.Controls.Add(Me.cmbProfileSortOrder)
        Me.pnLSettings.Controls.Add(Me.Label3)
        Me.pnLSettings.Controls.Add(Me.lblProfileSortOrder)
        Me.pnLSettings.Controls.Add(Me.cmbLabNo)
        Me.pnLSettings.Controls.Add(Me.Label2)
        Me.pnLSettings.Controls.Add(Me.lblLabNo)
        Me.pnLSettings.Controls.Add(Me.cmbChargeOn)
        Me.pnLSettings.Controls.Add(Me.Label1)
        Me.pnLSettings.Controls.Add(Me.lblChargesOn)
        Me.pnLSettings.Controls.Add(Me.btnDefaultApplicationBackColor)
        Me.pnLSettings.Controls.Add(Me.rdbBackColor)
        Me.pnLSettings.Location = New System.Drawing.Point(783, 105)
        Me.pnLSettings.Name = "pnLSettings"
        Me.pnLSettings.Size = New System.Drawing.Size(611, 487)
        Me.pnLSettings.TabIndex = 3
        'chkRateDisplay
        Me.chkRateDisplay.AutoSize = True
        Me.chkRateDisplay.Location = New System.Drawing.Point(259, 390)
        Me.chkRateDisplay.Name = "chkRateDisplay"
        Me.chkRateDisplay.Size = New System.Drawing.Size(187, 17)
        Me.chkRateDisplay.TabIndex = 178
        Me.chkRateDisplay.Text = "Rate Display While Test Selection"
        Me.chkRateDisplay.UseVisualStyleBackColor = True
        'cmbDoctorSortOrder
        Me.cmbDoctorSortOrder.FormattingEnabled = True
        Me.cmbDoctorSortOrder.Items.AddRange(New Object() {"Alphabatic", "Top Most Use on Top"})
        Me.cmbDoctorSortOrder.Location = New System.Drawing.Point(117, 140)
        Me.cmbDoctorSortOrder.Name = "cmbDoctorSortOrder"
        Me.cmbDoctorSortOrder.Size = New System.Drawing.Size(133, 21)
        Me.cmbDoctorSortOrder.TabIndex = 177
        'Label51
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(101, 145)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(10, 13)
        Me.Label51.TabIndex = 176
        Me.Label51.Text = ":"
        'lblDoctorSortOrder
        Me.lblDoctorSortOrder.AutoSize = True
        Me.lblDoctorSortOrder.Location = New System.Drawing.Point(13, 145)
        Me.lblDoctorSortOrder.Name = "lblDoctorSortOrder"
        Me.lblDoctorSortOrder.Size = New System.Drawing.Size(90, 13)
        Me.lblDoctorSortOrder.TabIndex = 175
        Me.lblDoctorSortOrder.Text = "Doctor Sort Order"
        'chkNoNegativeCommission
        Me.chkNoNegativeCommission.AutoSize = True
        Me.chkNoNegativeCommission.Location = New System.Drawing.Point(16, 317)
        Me.chkNoNegativeCommission.Name = "chkNoNegativeCommission"
        Me.chkNoNegativeCommission.Size = New System.Drawing.Size(225, 17)
        Me.chkNoNegativeCommission.TabIndex = 174
        Me.chkNoNegativeCommission.Text = "No Negative Commission if Lab Expenses "
        Me.chkNoNegativeCommission.UseVisualStyleBackColor = True
        'txtAnalyzer
        Me.txtAnalyzer.Location = New System.Drawing.Point(126, 458)
        Me.txtAnalyzer.Name = "txtAnalyzer"
        Me.txtAnalyzer.Size = New System.Drawing.Size(463, 20)
        Me.txtAnalyzer.TabIndex = 173
        Me.txtAnalyzer.Visible = False
        'txtCellCounter
        Me.txtCellCounter.Location = New System.Drawing.Point(126, 430)
        Me.txtCellCounter.Name = "txtCellCounter"
        Me.txtCellCounter.Size = New System.Drawing.Size(463, 20)
        Me.txtCellCounter.TabIndex = 172
        Me.txtCellCounter.Visible = False
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(13, 462)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(73, 13)
        Me.Label49.TabIndex = 171
        Me.Label49.Text = "Analyzer Note"
        Me.Label49.Visible = False
        'Label50
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(109, 462)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(10, 13)
        Me.Label50.TabIndex = 169
        Me.Label50.Text = ":"
        Me.Label50.Visible = False
        'Label47
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(13, 434)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(90, 13)
        Me.Label47.TabIndex = 168
        Me.Label47.Text = "Cell Counter Note"
        Me.Label47.Visible = False
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(109, 434)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(10, 13)
        Me.Label48.TabIndex = 166
        Me.Label48.Text = ":"
        Me.Label48.Visible = False
        'chkAskDuePrint
        Me.chkAskDuePrint.AutoSize = True
        Me.chkAskDuePrint.Location = New System.Drawing.Point(258, 252)
        Me.chkAskDuePrint.Name = "chkAskDuePrint"
        Me.chkAskDuePrint.Size = New System.Drawing.Size(175, 17)
        Me.chkAskDuePrint.TabIndex = 165
        Me.chkAskDuePrint.Text = "Ask to Print if Due Amount Exist"
        Me.chkAskDuePrint.UseVisualStyleBackColor = True
        'chkShowPrintDialog
        Me.chkShowPrintDialog.AutoSize = True
        Me.chkShowPrintDialog.Checked = True
        Me.chkShowPrintDialog.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowPrintDialog.Location = New System.Drawing.Point(258, 219)
        Me.chkShowPrintDialog.Name = "chkShowPrintDialog"
        Me.chkShowPrintDialog.Size = New System.Drawing.Size(116, 17)
        Me.chkShowPrintDialog.TabIndex = 164
        Me.chkShowPrintDialog.Text = "Show Print Dialoge"
        Me.chkShowPrintDialog.UseVisualStyleBackColor = True
        'chkHighlight
        Me.chkHighlight.AutoSize = True
        Me.chkHighlight.Location = New System.Drawing.Point(258, 305)
        Me.chkHighlight.Name = "chkHighlight"
        Me.chkHighlight.Size = New System.Drawing.Size(235, 17)
        Me.chkHighlight.TabIndex = 163
        Me.chkHighlight.Text = "Highlight Current Line In Patient Result Entry"
        Me.chkHighlight.UseVisualStyleBackColor = True
        'chkSaveMessage
        Me.chkSaveMessage.AutoSize = True
        Me.chkSaveMessage.Checked = True
        Me.chkSaveMessage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaveMessage.Location = New System.Drawing.Point(258, 277)
        Me.chkSaveMessage.Name = "chkSaveMessage"
        Me.chkSaveMessage.Size = New System.Drawing.Size(252, 17)
        Me.chkSaveMessage.TabIndex = 162
        Me.chkSaveMessage.Text = "Save/Update Message Require In Patient Entry"
        Me.chkSaveMessage.UseVisualStyleBackColor = True
        'chkPaidAmount
        Me.chkPaidAmount.AutoSize = True
        Me.chkPaidAmount.Location = New System.Drawing.Point(259, 364)
        Me.chkPaidAmount.Name = "chkPaidAmount"
        Me.chkPaidAmount.Size = New System.Drawing.Size(177, 17)
        Me.chkPaidAmount.TabIndex = 161
        Me.chkPaidAmount.Text = "Patient Entry With Paid Amount "
        Me.chkPaidAmount.UseVisualStyleBackColor = True
        'chkPatientHistory
        Me.chkPatientHistory.AutoSize = True
        Me.chkPatientHistory.Checked = True
        Me.chkPatientHistory.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPatientHistory.Location = New System.Drawing.Point(258, 332)
        Me.chkPatientHistory.Name = "chkPatientHistory"
        Me.chkPatientHistory.Size = New System.Drawing.Size(198, 17)
        Me.chkPatientHistory.TabIndex = 160
        Me.chkPatientHistory.Text = "Show Patient History in Patient Entry"
        Me.chkPatientHistory.UseVisualStyleBackColor = True
        'chkInvoiceNoRequire
        Me.chkInvoiceNoRequire.AutoSize = True
        Me.chkInvoiceNoRequire.Location = New System.Drawing.Point(255, 22)
        Me.chkInvoiceNoRequire.Name = "chkInvoiceNoRequire"
        Me.chkInvoiceNoRequire.Size = New System.Drawing.Size(121, 17)
        Me.chkInvoiceNoRequire.TabIndex = 157
        Me.chkInvoiceNoRequire.Text = "Invoice No. Require"
        Me.chkInvoiceNoRequire.UseVisualStyleBackColor = True
        'Panel2
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.rdbInvoiceNoOnPrintedBill)
        Me.Panel2.Controls.Add(Me.rdbInvoiceNoOnEveryBill)
        Me.Panel2.Controls.Add(Me.lblInvoiceSeries)
        Me.Panel2.Controls.Add(Me.lblInvoiceFormat)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.cmbInvoiceNo)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.txtInvoiceNo)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Location = New System.Drawing.Point(255, 51)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(334, 97)
        Me.Panel2.TabIndex = 159
        'rdbInvoiceNoOnPrintedBill
        Me.rdbInvoiceNoOnPrintedBill.AutoSize = True
        Me.rdbInvoiceNoOnPrintedBill.Location = New System.Drawing.Point(159, 9)
        Me.rdbInvoiceNoOnPrintedBill.Name = "rdbInvoiceNoOnPrintedBill"
        Me.rdbInvoiceNoOnPrintedBill.Size = New System.Drawing.Size(173, 17)
        Me.rdbInvoiceNoOnPrintedBill.TabIndex = 159
        Me.rdbInvoiceNoOnPrintedBill.TabStop = True
        Me.rdbInvoiceNoOnPrintedBill.Text = "Invoice No. On Printed Bill Only"
        Me.rdbInvoiceNoOnPrintedBill.UseVisualStyleBackColor = True
        'rdbInvoiceNoOnEveryBill
        Me.rdbInvoiceNoOnEveryBill.AutoSize = True
        Me.rdbInvoiceNoOnEveryBill.Location = New System.Drawing.Point(13, 9)
        Me.rdbInvoiceNoOnEveryBill.Name = "rdbInvoiceNoOnEveryBill"
        Me.rdbInvoiceNoOnEveryBill.Size = New System.Drawing.Size(143, 17)
        Me.rdbInvoiceNoOnEveryBill.TabIndex = 158
        Me.rdbInvoiceNoOnEveryBill.TabStop = True
        Me.rdbInvoiceNoOnEveryBill.Text = "Invoice No. On Every Bill"
        Me.rdbInvoiceNoOnEveryBill.UseVisualStyleBackColor = True
        'lblInvoiceSeries
        Me.lblInvoiceSeries.AutoSize = True
        Me.lblInvoiceSeries.Location = New System.Drawing.Point(13, 40)
        Me.lblInvoiceSeries.Name = "lblInvoiceSeries"
        Me.lblInvoiceSeries.Size = New System.Drawing.Size(94, 13)
        Me.lblInvoiceSeries.TabIndex = 156
        Me.lblInvoiceSeries.Text = "Invoice No. Series"
        'lblInvoiceFormat
        Me.lblInvoiceFormat.AutoSize = True
        Me.lblInvoiceFormat.Location = New System.Drawing.Point(13, 66)
        Me.lblInvoiceFormat.Name = "lblInvoiceFormat"
        Me.lblInvoiceFormat.Size = New System.Drawing.Size(77, 13)
        Me.lblInvoiceFormat.TabIndex = 155
        Me.lblInvoiceFormat.Text = "Invoice Format"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(109, 36)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(10, 13)
        Me.Label15.TabIndex = 154
        Me.Label15.Text = ":"
        'cmbInvoiceNo
        Me.cmbInvoiceNo.FormattingEnabled = True
        Me.cmbInvoiceNo.Items.AddRange(New Object() {"Single", "Datewise", "Monthwise"})
        Me.cmbInvoiceNo.Location = New System.Drawing.Point(126, 32)
        Me.cmbInvoiceNo.Name = "cmbInvoiceNo"
        Me.cmbInvoiceNo.Size = New System.Drawing.Size(98, 21)
        Me.cmbInvoiceNo.TabIndex = 153
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(232, 66)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 13)
        Me.Label13.TabIndex = 151
        Me.Label13.Text = "yyyyMMdd0000"
        'txtInvoiceNo
        Me.txtInvoiceNo.Location = New System.Drawing.Point(126, 62)
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.Size = New System.Drawing.Size(98, 20)
        Me.txtInvoiceNo.TabIndex = 150
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(109, 66)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(10, 13)
        Me.Label14.TabIndex = 149
        Me.Label14.Text = ":"
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(97, 402)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(10, 13)
        Me.Label19.TabIndex = 158
        Me.Label19.Text = ":"
        'lblReadPort
        Me.lblReadPort.AutoSize = True
        Me.lblReadPort.Location = New System.Drawing.Point(13, 402)
        Me.lblReadPort.Name = "lblReadPort"
        Me.lblReadPort.Size = New System.Drawing.Size(81, 13)
        Me.lblReadPort.TabIndex = 157
        Me.lblReadPort.Text = "SMS Read Port"
        'cmbReadPort
        Me.cmbReadPort.FormattingEnabled = True
        Me.cmbReadPort.Location = New System.Drawing.Point(113, 398)
        Me.cmbReadPort.Name = "cmbReadPort"
        Me.cmbReadPort.Size = New System.Drawing.Size(76, 21)
        Me.cmbReadPort.TabIndex = 156
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(96, 370)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(10, 13)
        Me.Label17.TabIndex = 155
        Me.Label17.Text = ":"
        'lblSendPort
        Me.lblSendPort.AutoSize = True
        Me.lblSendPort.Location = New System.Drawing.Point(12, 370)
        Me.lblSendPort.Name = "lblSendPort"
        Me.lblSendPort.Size = New System.Drawing.Size(80, 13)
        Me.lblSendPort.TabIndex = 154
        Me.lblSendPort.Text = "SMS Send Port"
        'cmbSendPort
        Me.cmbSendPort.FormattingEnabled = True
        Me.cmbSendPort.Location = New System.Drawing.Point(112, 366)
        Me.cmbSendPort.Name = "cmbSendPort"
        Me.cmbSendPort.Size = New System.Drawing.Size(76, 21)
        Me.cmbSendPort.TabIndex = 153
        'chkCollection
        Me.chkCollection.AutoSize = True
        Me.chkCollection.Location = New System.Drawing.Point(16, 341)
        Me.chkCollection.Name = "chkCollection"
        Me.chkCollection.Size = New System.Drawing.Size(215, 17)
        Me.chkCollection.TabIndex = 152
        Me.chkCollection.Text = "Show Collection Window On Main Page"
        Me.chkCollection.UseVisualStyleBackColor = True
        'chkNoCommission
        Me.chkNoCommission.AutoSize = True
        Me.chkNoCommission.Location = New System.Drawing.Point(16, 293)
        Me.chkNoCommission.Name = "chkNoCommission"
        Me.chkNoCommission.Size = New System.Drawing.Size(230, 17)
        Me.chkNoCommission.TabIndex = 20
        Me.chkNoCommission.Text = "No Commission if Discount Given to Patient"
        Me.chkNoCommission.UseVisualStyleBackColor = True
        'chkShowPreview
        Me.chkShowPreview.AutoSize = True
        Me.chkShowPreview.Checked = True
        Me.chkShowPreview.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowPreview.Location = New System.Drawing.Point(258, 192)
        Me.chkShowPreview.Name = "chkShowPreview"
        Me.chkShowPreview.Size = New System.Drawing.Size(94, 17)
        Me.chkShowPreview.TabIndex = 19
        Me.chkShowPreview.Text = "Show Preview"
        Me.chkShowPreview.UseVisualStyleBackColor = True
        'grpSaveButton
        Me.grpSaveButton.Controls.Add(Me.rdbSavePrint)
        Me.grpSaveButton.Controls.Add(Me.rdbSave)
        Me.grpSaveButton.Location = New System.Drawing.Point(16, 189)
        Me.grpSaveButton.Name = "grpSaveButton"
        Me.grpSaveButton.Size = New System.Drawing.Size(236, 42)
        Me.grpSaveButton.TabIndex = 18
        Me.grpSaveButton.TabStop = False
        Me.grpSaveButton.Text = "Test Save Button"
        'rdbSavePrint
        Me.rdbSavePrint.AutoSize = True
        Me.rdbSavePrint.Location = New System.Drawing.Point(122, 19)
        Me.rdbSavePrint.Name = "rdbSavePrint"
        Me.rdbSavePrint.Size = New System.Drawing.Size(83, 17)
        Me.rdbSavePrint.TabIndex = 1
        Me.rdbSavePrint.TabStop = True
        Me.rdbSavePrint.Text = "Save && Print"
        Me.rdbSavePrint.UseVisualStyleBackColor = True
        'rdbSave
        Me.rdbSave.AutoSize = True
        Me.rdbSave.Location = New System.Drawing.Point(44, 19)
        Me.rdbSave.Name = "rdbSave"
        Me.rdbSave.Size = New System.Drawing.Size(50, 17)
        Me.rdbSave.TabIndex = 0
        Me.rdbSave.TabStop = True
        Me.rdbSave.Text = "Save"
        Me.rdbSave.UseVisualStyleBackColor = True
        'chkNewProfile
        Me.chkNewProfile.AutoSize = True
        Me.chkNewProfile.Checked = True
        Me.chkNewProfile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNewProfile.Location = New System.Drawing.Point(16, 167)
        Me.chkNewProfile.Name = "chkNewProfile"
        Me.chkNewProfile.Size = New System.Drawing.Size(150, 17)
        Me.chkNewProfile.TabIndex = 17
        Me.chkNewProfile.Text = "New Profile On New Page"
        Me.chkNewProfile.UseVisualStyleBackColor = True
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(100, 270)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = ":"
        'lblCommPort
        Me.lblCommPort.AutoSize = True
        Me.lblCommPort.Location = New System.Drawing.Point(16, 270)
        Me.lblCommPort.Name = "lblCommPort"
        Me.lblCommPort.Size = New System.Drawing.Size(58, 13)
        Me.lblCommPort.TabIndex = 15
        Me.lblCommPort.Text = "Comm Port"
        'cmbPort
        Me.cmbPort.FormattingEnabled = True
        Me.cmbPort.Location = New System.Drawing.Point(116, 266)
        Me.cmbPort.Name = "cmbPort"
        Me.cmbPort.Size = New System.Drawing.Size(76, 21)
        Me.cmbPort.TabIndex = 14
        'chkHematology
        Me.chkHematology.AutoSize = True
        Me.chkHematology.Location = New System.Drawing.Point(16, 244)
        Me.chkHematology.Name = "chkHematology"
        Me.chkHematology.Size = New System.Drawing.Size(223, 17)
        Me.chkHematology.TabIndex = 11
        Me.chkHematology.Text = "Data Receive From Hematology Analyser "
        Me.chkHematology.UseVisualStyleBackColor = True
        'cmbProfileSortOrder
        Me.cmbProfileSortOrder.FormattingEnabled = True
        Me.cmbProfileSortOrder.Items.AddRange(New Object() {"Alphabatic", "Top Most Use on Top"})
        Me.cmbProfileSortOrder.Location = New System.Drawing.Point(116, 111)
        Me.cmbProfileSortOrder.Name = "cmbProfileSortOrder"
        Me.cmbProfileSortOrder.Size = New System.Drawing.Size(133, 21)
        Me.cmbProfileSortOrder.TabIndex = 10
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(100, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = ":"
        'lblProfileSortOrder
        Me.lblProfileSortOrder.AutoSize = True
        Me.lblProfileSortOrder.Location = New System.Drawing.Point(12, 116)
        Me.lblProfileSortOrder.Name = "lblProfileSortOrder"
        Me.lblProfileSortOrder.Size = New System.Drawing.Size(87, 13)
        Me.lblProfileSortOrder.TabIndex = 8
        Me.lblProfileSortOrder.Text = "Profile Sort Order"
        'cmbLabNo
        Me.cmbLabNo.FormattingEnabled = True
        Me.cmbLabNo.Items.AddRange(New Object() {"Single", "Datewise", "Monthwise"})
        Me.cmbLabNo.Location = New System.Drawing.Point(116, 81)
        Me.cmbLabNo.Name = "cmbLabNo"
        Me.cmbLabNo.Size = New System.Drawing.Size(133, 21)
        Me.cmbLabNo.TabIndex = 7
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(100, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = ":"
        'lblLabNo
        Me.lblLabNo.AutoSize = True
        Me.lblLabNo.Location = New System.Drawing.Point(5, 86)
        Me.lblLabNo.Name = "lblLabNo"
        Me.lblLabNo.Size = New System.Drawing.Size(94, 13)
        Me.lblLabNo.TabIndex = 5
        Me.lblLabNo.Text = "Lab No. Series On"
        'cmbChargeOn
        Me.cmbChargeOn.Enabled = False
        Me.cmbChargeOn.FormattingEnabled = True
        Me.cmbChargeOn.Items.AddRange(New Object() {"Test Profile", "Test Group", "Test"})
        Me.cmbChargeOn.Location = New System.Drawing.Point(116, 51)
        Me.cmbChargeOn.Name = "cmbChargeOn"
        Me.cmbChargeOn.Size = New System.Drawing.Size(133, 21)
        Me.cmbChargeOn.TabIndex = 4
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(100, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = ":"
        'lblChargesOn
        Me.lblChargesOn.AutoSize = True
        Me.lblChargesOn.Location = New System.Drawing.Point(41, 56)
        Me.lblChargesOn.Name = "lblChargesOn"
        Me.lblChargesOn.Size = New System.Drawing.Size(58, 13)
        Me.lblChargesOn.TabIndex = 2
        Me.lblChargesOn.Text = "Charge On"
        'btnDefaultApplicationBackColor
        Me.btnDefaultApplicationBackColor.Location = New System.Drawing.Point(116, 19)
        Me.btnDefaultApplicationBackColor.Name = "btnDefaultApplicationBackColor"
        Me.btnDefaultApplicationBackColor.Size = New System.Drawing.Size(75, 23)
        Me.btnDefaultApplicationBackColor.TabIndex = 1
        Me.btnDefaultApplicationBackColor.Text = "Default"
        Me.btnDefaultApplicationBackColor.UseVisualStyleBackColor = True
        'rdbBackColor
        Me.rdbBackColor.AutoSize = True
        Me.rdbBackColor.Location = New System.Drawing.Point(16, 22)
        Me.rdbBackColor.Name = "rdbBackColor"
        Me.rdbBackColor.Size = New System.Drawing.Size(77, 17)
        Me.rdbBackColor.TabIndex = 0
        Me.rdbBackColor.TabStop = True
        Me.rdbBackColor.Text = "Back Color"
        Me.rdbBackColor.UseVisualStyleBackColor = True
        'pnlTestReport
        Me.pnlTestReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTestReport.Controls.Add(Me.pnlImage)
        Me.pnlTestReport.Controls.Add(Me.cmbReportFormat)
        Me.pnlTestReport.Controls.Add(Me.pnlPageMargin)
        Me.pnlTestReport.Controls.Add(Me.btnMargin)
        Me.pnlTestReport.Controls.Add(Me.pnlHeader)
        Me.pnlTestReport.Controls.Add(Me.chkBlankSpace)
        Me.pnlTestReport.Controls.Add(Me.lblDefaultPrinter)
        Me.pnlTestReport.Controls.Add(Me.cmbPrinter)
        Me.pnlTestReport.Controls.Add(Me.Label7)
        Me.pnlTestReport.Controls.Add(Me.txtPrefixLabNo)
        Me.pnlTestReport.Controls.Add(Me.chkSetAsDefault)
        Me.pnlTestReport.Controls.Add(Me.lblNew)
        Me.pnlTestReport.Controls.Add(Me.Label6)
        Me.pnlTestReport.Controls.Add(Me.cmbBoxLine)
        Me.pnlTestReport.Controls.Add(Me.Label5)
        Me.pnlTestReport.Controls.Add(Me.rtbFooter4)
        Me.pnlTestReport.Controls.Add(Me.lblFormat)
        Me.pnlTestReport.Controls.Add(Me.rtbFooter3)
        Me.pnlTestReport.Controls.Add(Me.rtbFooter2)
        Me.pnlTestReport.Controls.Add(Me.rtbFooter1)
        Me.pnlTestReport.Controls.Add(Me.rtbFooter5)
        Me.pnlTestReport.Controls.Add(Me.chkFooter5)
        Me.pnlTestReport.Controls.Add(Me.lblFooter5)
        Me.pnlTestReport.Controls.Add(Me.chkFooter4)
        Me.pnlTestReport.Controls.Add(Me.lblFooter4)
        Me.pnlTestReport.Controls.Add(Me.chkFooter3)
        Me.pnlTestReport.Controls.Add(Me.lblFooter3)
        Me.pnlTestReport.Controls.Add(Me.pnlMargin)
        Me.pnlTestReport.Controls.Add(Me.lblReportFormat)
        Me.pnlTestReport.Controls.Add(Me.cmbFormat)
        Me.pnlTestReport.Controls.Add(Me.btnPageSetup)
        Me.pnlTestReport.Controls.Add(Me.grpUpload)
        Me.pnlTestReport.Controls.Add(Me.chkFooter2)
        Me.pnlTestReport.Controls.Add(Me.chkFooter1)
        Me.pnlTestReport.Controls.Add(Me.btnDProfileName)
        Me.pnlTestReport.Controls.Add(Me.cmbAProfileName)
        Me.pnlTestReport.Controls.Add(Me.lblProfileName)
        Me.pnlTestReport.Controls.Add(Me.txtSProfileName)
        Me.pnlTestReport.Controls.Add(Me.txtNProfileName)
        Me.pnlTestReport.Controls.Add(Me.txtCProfileName)
        Me.pnlTestReport.Controls.Add(Me.chkIProfileName)
        Me.pnlTestReport.Controls.Add(Me.chkUProfileName)
        Me.pnlTestReport.Controls.Add(Me.chkBProfileName)
        Me.pnlTestReport.Controls.Add(Me.lblFooter2)
        Me.pnlTestReport.Controls.Add(Me.lblFooter1)
        Me.pnlTestReport.Controls.Add(Me.btnDTestResultDiference)
        Me.pnlTestReport.Controls.Add(Me.btnDTestName)
        Me.pnlTestReport.Controls.Add(Me.btnDTestHeading)
        Me.pnlTestReport.Controls.Add(Me.btnDSubGroupName)
        Me.pnlTestReport.Controls.Add(Me.btnDGroupName)
        Me.pnlTestReport.Controls.Add(Me.cmbAAbnormalValue)
        Me.pnlTestReport.Controls.Add(Me.lblAbnormalValue)
        Me.pnlTestReport.Controls.Add(Me.txtSAbnormalValue)
        Me.pnlTestReport.Controls.Add(Me.txtNAbnormalValue)
        Me.pnlTestReport.Controls.Add(Me.txtCAbnormalValue)
        Me.pnlTestReport.Controls.Add(Me.chkIAbnormalValue)
        Me.pnlTestReport.Controls.Add(Me.chkUAbnormalValue)
        Me.pnlTestReport.Controls.Add(Me.chkBAbnormalValue)
        Me.pnlTestReport.Controls.Add(Me.cmbATestName)
        Me.pnlTestReport.Controls.Add(Me.cmbATestHeading)
        Me.pnlTestReport.Controls.Add(Me.cmbASubGroupName)
        Me.pnlTestReport.Controls.Add(Me.cmbAGroupName)
        Me.pnlTestReport.Controls.Add(Me.lblAlign)
        Me.pnlTestReport.Controls.Add(Me.lblTestName)
        Me.pnlTestReport.Controls.Add(Me.lblTestHeading)
        Me.pnlTestReport.Controls.Add(Me.lblSubGroupName)
        Me.pnlTestReport.Controls.Add(Me.lblGroupName)
        Me.pnlTestReport.Controls.Add(Me.txtSTestName)
        Me.pnlTestReport.Controls.Add(Me.txtNTestName)
        Me.pnlTestReport.Controls.Add(Me.txtCTestName)
        Me.pnlTestReport.Controls.Add(Me.chkITestName)
        Me.pnlTestReport.Controls.Add(Me.chkUTestName)
        Me.pnlTestReport.Controls.Add(Me.chkBTestName)
        Me.pnlTestReport.Controls.Add(Me.txtSTestHeading)
        Me.pnlTestReport.Controls.Add(Me.txtNTestHeading)
        Me.pnlTestReport.Controls.Add(Me.txtCTestHeading)
        Me.pnlTestReport.Controls.Add(Me.chkITestHeading)
        Me.pnlTestReport.Controls.Add(Me.chkUTestHeading)
        Me.pnlTestReport.Controls.Add(Me.chkBTestHeading)
        Me.pnlTestReport.Controls.Add(Me.txtSSubGroupName)
        Me.pnlTestReport.Controls.Add(Me.txtNSubGroupName)
        Me.pnlTestReport.Controls.Add(Me.txtCSubGroupName)
        Me.pnlTestReport.Controls.Add(Me.chkISubGroupName)
        Me.pnlTestReport.Controls.Add(Me.chkUSubGroupName)
        Me.pnlTestReport.Controls.Add(Me.chkBSubGroupName)
        Me.pnlTestReport.Controls.Add(Me.txtSGroupName)
        Me.pnlTestReport.Controls.Add(Me.txtNGroupname)
        Me.pnlTestReport.Controls.Add(Me.txtCGroupName)
        Me.pnlTestReport.Controls.Add(Me.chkIGroupName)
        Me.pnlTestReport.Controls.Add(Me.chkUGroupName)
        Me.pnlTestReport.Controls.Add(Me.chkBGroupName)
        Me.pnlTestReport.Controls.Add(Me.lblColor)
        Me.pnlTestReport.Controls.Add(Me.lblItalic)
        Me.pnlTestReport.Controls.Add(Me.lblUnderLine)
        Me.pnlTestReport.Controls.Add(Me.lblBold)
        Me.pnlTestReport.Controls.Add(Me.lblFontSize)
        Me.pnlTestReport.Controls.Add(Me.lblFontName)
        Me.pnlTestReport.Controls.Add(Me.btnHeader)
        Me.pnlTestReport.Controls.Add(Me.chkPrintHighLow)
        Me.pnlTestReport.Location = New System.Drawing.Point(803, 73)
        Me.pnlTestReport.Name = "pnlTestReport"
        Me.pnlTestReport.Size = New System.Drawing.Size(841, 492)
        Me.pnlTestReport.TabIndex = 5
        'pnlImage
        Me.pnlImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlImage.Controls.Add(Me.btnInsertImage)
        Me.pnlImage.Controls.Add(Me.PictureBox1)
        Me.pnlImage.Controls.Add(Me.btnImageClose)
        Me.pnlImage.Controls.Add(Me.btnImageSave)
        Me.pnlImage.Controls.Add(Me.grpLocation)
        Me.pnlImage.Controls.Add(Me.grpSize)
        Me.pnlImage.Location = New System.Drawing.Point(611, 65)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(790, 315)
        Me.pnlImage.TabIndex = 150
        'btnInsertImage
        Me.btnInsertImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsertImage.ForeColor = System.Drawing.Color.Navy
        Me.btnInsertImage.Location = New System.Drawing.Point(36, 247)
        Me.btnInsertImage.Name = "btnInsertImage"
        Me.btnInsertImage.Size = New System.Drawing.Size(157, 28)
        Me.btnInsertImage.TabIndex = 10
        Me.btnInsertImage.Text = "Insert Image"
        Me.btnInsertImage.UseVisualStyleBackColor = True
        'PictureBox1
        Me.PictureBox1.Location = New System.Drawing.Point(301, 39)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(185, 99)
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        'btnImageClose
        Me.btnImageClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImageClose.ForeColor = System.Drawing.Color.Navy
        Me.btnImageClose.Location = New System.Drawing.Point(454, 273)
        Me.btnImageClose.Name = "btnImageClose"
        Me.btnImageClose.Size = New System.Drawing.Size(75, 28)
        Me.btnImageClose.TabIndex = 8
        Me.btnImageClose.Text = "Close"
        Me.btnImageClose.UseVisualStyleBackColor = True
        'btnImageSave
        Me.btnImageSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImageSave.ForeColor = System.Drawing.Color.Navy
        Me.btnImageSave.Location = New System.Drawing.Point(454, 232)
        Me.btnImageSave.Name = "btnImageSave"
        Me.btnImageSave.Size = New System.Drawing.Size(75, 28)
        Me.btnImageSave.TabIndex = 7
        Me.btnImageSave.Text = "Save"
        Me.btnImageSave.UseVisualStyleBackColor = True
        'grpLocation
        Me.grpLocation.Controls.Add(Me.Label56)
        Me.grpLocation.Controls.Add(Me.Label57)
        Me.grpLocation.Controls.Add(Me.TextBox3)
        Me.grpLocation.Controls.Add(Me.TextBox4)
        Me.grpLocation.Controls.Add(Me.Label58)
        Me.grpLocation.Controls.Add(Me.Label59)
        Me.grpLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLocation.ForeColor = System.Drawing.Color.Navy
        Me.grpLocation.Location = New System.Drawing.Point(231, 224)
        Me.grpLocation.Name = "grpLocation"
        Me.grpLocation.Size = New System.Drawing.Size(103, 78)
        Me.grpLocation.TabIndex = 6
        Me.grpLocation.TabStop = False
        Me.grpLocation.Text = "Location"
        'Label56
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(41, 49)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(11, 16)
        Me.Label56.TabIndex = 5
        Me.Label56.Text = ":"
        'Label57
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(41, 23)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(11, 16)
        Me.Label57.TabIndex = 4
        Me.Label57.Text = ":"
        'TextBox3
        Me.TextBox3.Location = New System.Drawing.Point(63, 46)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(35, 22)
        Me.TextBox3.TabIndex = 3
        'TextBox4
        Me.TextBox4.Location = New System.Drawing.Point(63, 20)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(35, 22)
        Me.TextBox4.TabIndex = 2
        'Label58
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(11, 49)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(29, 16)
        Me.Label58.TabIndex = 1
        Me.Label58.Text = "Left"
        'Label59
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(7, 23)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(33, 16)
        Me.Label59.TabIndex = 0
        Me.Label59.Text = "Top"
        'grpSize
        Me.grpSize.Controls.Add(Me.Label55)
        Me.grpSize.Controls.Add(Me.Label54)
        Me.grpSize.Controls.Add(Me.TextBox2)
        Me.grpSize.Controls.Add(Me.TextBox1)
        Me.grpSize.Controls.Add(Me.Label53)
        Me.grpSize.Controls.Add(Me.Label52)
        Me.grpSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSize.ForeColor = System.Drawing.Color.Navy
        Me.grpSize.Location = New System.Drawing.Point(343, 225)
        Me.grpSize.Name = "grpSize"
        Me.grpSize.Size = New System.Drawing.Size(103, 78)
        Me.grpSize.TabIndex = 0
        Me.grpSize.TabStop = False
        Me.grpSize.Text = "Size"
        'Label55
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(52, 49)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(11, 16)
        Me.Label55.TabIndex = 5
        Me.Label55.Text = ":"
        'Label54
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(52, 23)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(11, 16)
        Me.Label54.TabIndex = 4
        Me.Label54.Text = ":"
        'TextBox2
        Me.TextBox2.Location = New System.Drawing.Point(63, 46)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(35, 22)
        Me.TextBox2.TabIndex = 3
        'TextBox1
        Me.TextBox1.Location = New System.Drawing.Point(63, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(35, 22)
        Me.TextBox1.TabIndex = 2
        'Label53
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(9, 49)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(42, 16)
        Me.Label53.TabIndex = 1
        Me.Label53.Text = "Width"
        'Label52
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(5, 23)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(47, 16)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "Height"
        'cmbReportFormat
        Me.cmbReportFormat.FormattingEnabled = True
        Me.cmbReportFormat.Location = New System.Drawing.Point(55, 23)
        Me.cmbReportFormat.Name = "cmbReportFormat"
        Me.cmbReportFormat.Size = New System.Drawing.Size(47, 21)
        Me.cmbReportFormat.TabIndex = 148
        'pnlPageMargin
        Me.pnlPageMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPageMargin.Controls.Add(Me.txtBottomMargin)
        Me.pnlPageMargin.Controls.Add(Me.Label12)
        Me.pnlPageMargin.Controls.Add(Me.txtTopMargin)
        Me.pnlPageMargin.Controls.Add(Me.Label11)
        Me.pnlPageMargin.Controls.Add(Me.txtRightMargin)
        Me.pnlPageMargin.Controls.Add(Me.Label10)
        Me.pnlPageMargin.Controls.Add(Me.Label9)
        Me.pnlPageMargin.Controls.Add(Me.txtLeftMargin)
        Me.pnlPageMargin.Controls.Add(Me.Label8)
        Me.pnlPageMargin.Controls.Add(Me.btnOk)
        Me.pnlPageMargin.Location = New System.Drawing.Point(297, 278)
        Me.pnlPageMargin.Name = "pnlPageMargin"
        Me.pnlPageMargin.Size = New System.Drawing.Size(262, 137)
        Me.pnlPageMargin.TabIndex = 147
        Me.pnlPageMargin.Visible = False
        'txtBottomMargin
        Me.txtBottomMargin.BackColor = System.Drawing.Color.White
        Me.txtBottomMargin.Location = New System.Drawing.Point(209, 53)
        Me.txtBottomMargin.Name = "txtBottomMargin"
        Me.txtBottomMargin.Size = New System.Drawing.Size(32, 20)
        Me.txtBottomMargin.TabIndex = 156
        'Label12
        Me.Label12.Location = New System.Drawing.Point(154, 57)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(46, 13)
        Me.Label12.TabIndex = 155
        Me.Label12.Text = "Bottom"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtTopMargin
        Me.txtTopMargin.BackColor = System.Drawing.Color.White
        Me.txtTopMargin.Location = New System.Drawing.Point(64, 53)
        Me.txtTopMargin.Name = "txtTopMargin"
        Me.txtTopMargin.Size = New System.Drawing.Size(32, 20)
        Me.txtTopMargin.TabIndex = 154
        'Label11
        Me.Label11.Location = New System.Drawing.Point(13, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 153
        Me.Label11.Text = "Top"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtRightMargin
        Me.txtRightMargin.BackColor = System.Drawing.Color.White
        Me.txtRightMargin.Location = New System.Drawing.Point(209, 26)
        Me.txtRightMargin.Name = "txtRightMargin"
        Me.txtRightMargin.Size = New System.Drawing.Size(32, 20)
        Me.txtRightMargin.TabIndex = 152
        'Label10
        Me.Label10.Location = New System.Drawing.Point(154, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 13)
        Me.Label10.TabIndex = 151
        Me.Label10.Text = "Right"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label9
        Me.Label9.Location = New System.Drawing.Point(13, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 13)
        Me.Label9.TabIndex = 150
        Me.Label9.Text = "Margin"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtLeftMargin
        Me.txtLeftMargin.BackColor = System.Drawing.Color.White
        Me.txtLeftMargin.Location = New System.Drawing.Point(64, 26)
        Me.txtLeftMargin.Name = "txtLeftMargin"
        Me.txtLeftMargin.Size = New System.Drawing.Size(32, 20)
        Me.txtLeftMargin.TabIndex = 149
        'Label8
        Me.Label8.Location = New System.Drawing.Point(13, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 148
        Me.Label8.Text = "Left"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btnOk
        Me.btnOk.Location = New System.Drawing.Point(93, 96)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        'btnMargin
        Me.btnMargin.Location = New System.Drawing.Point(69, 455)
        Me.btnMargin.Name = "btnMargin"
        Me.btnMargin.Size = New System.Drawing.Size(75, 23)
        Me.btnMargin.TabIndex = 146
        Me.btnMargin.Text = "Margin"
        Me.btnMargin.UseVisualStyleBackColor = True
        'pnlHeader
        Me.pnlHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHeader.Controls.Add(Me.rtbHeader6)
        Me.pnlHeader.Controls.Add(Me.rtbHeader7)
        Me.pnlHeader.Controls.Add(Me.chkHeader7)
        Me.pnlHeader.Controls.Add(Me.lblHeader7)
        Me.pnlHeader.Controls.Add(Me.chkHeader6)
        Me.pnlHeader.Controls.Add(Me.lblHeader6)
        Me.pnlHeader.Controls.Add(Me.rtbHeader4)
        Me.pnlHeader.Controls.Add(Me.btnCloseHeader)
        Me.pnlHeader.Controls.Add(Me.rtbHeader3)
        Me.pnlHeader.Controls.Add(Me.chkLabName)
        Me.pnlHeader.Controls.Add(Me.rtbHeader2)
        Me.pnlHeader.Controls.Add(Me.chkBPhone)
        Me.pnlHeader.Controls.Add(Me.rtbHeader1)
        Me.pnlHeader.Controls.Add(Me.chkUPhone)
        Me.pnlHeader.Controls.Add(Me.rtbHeader5)
        Me.pnlHeader.Controls.Add(Me.chkIPhone)
        Me.pnlHeader.Controls.Add(Me.chkHeader5)
        Me.pnlHeader.Controls.Add(Me.txtCPhone)
        Me.pnlHeader.Controls.Add(Me.lblHeader5)
        Me.pnlHeader.Controls.Add(Me.txtNPhone)
        Me.pnlHeader.Controls.Add(Me.chkHeader4)
        Me.pnlHeader.Controls.Add(Me.txtSPhone)
        Me.pnlHeader.Controls.Add(Me.lblHeader4)
        Me.pnlHeader.Controls.Add(Me.lblPhone)
        Me.pnlHeader.Controls.Add(Me.chkHeader3)
        Me.pnlHeader.Controls.Add(Me.cmbAPhone)
        Me.pnlHeader.Controls.Add(Me.lblHeader3)
        Me.pnlHeader.Controls.Add(Me.btnDPhone)
        Me.pnlHeader.Controls.Add(Me.chkHeader2)
        Me.pnlHeader.Controls.Add(Me.chkBAddress)
        Me.pnlHeader.Controls.Add(Me.chkHeader1)
        Me.pnlHeader.Controls.Add(Me.chkUAddress)
        Me.pnlHeader.Controls.Add(Me.lblHeader2)
        Me.pnlHeader.Controls.Add(Me.chkIAddress)
        Me.pnlHeader.Controls.Add(Me.lblHeader1)
        Me.pnlHeader.Controls.Add(Me.txtCAddress)
        Me.pnlHeader.Controls.Add(Me.txtNAddress)
        Me.pnlHeader.Controls.Add(Me.txtSAddress)
        Me.pnlHeader.Controls.Add(Me.lblAddress)
        Me.pnlHeader.Controls.Add(Me.cmbAAddress)
        Me.pnlHeader.Controls.Add(Me.btnDAddress)
        Me.pnlHeader.Controls.Add(Me.chkBLabName)
        Me.pnlHeader.Controls.Add(Me.chkULabName)
        Me.pnlHeader.Controls.Add(Me.chkILabName)
        Me.pnlHeader.Controls.Add(Me.txtCLabName)
        Me.pnlHeader.Controls.Add(Me.txtNLabName)
        Me.pnlHeader.Controls.Add(Me.txtSLabName)
        Me.pnlHeader.Controls.Add(Me.lblLabName)
        Me.pnlHeader.Controls.Add(Me.cmbALabName)
        Me.pnlHeader.Controls.Add(Me.chkPhone)
        Me.pnlHeader.Controls.Add(Me.btnDLabName)
        Me.pnlHeader.Controls.Add(Me.chkAddress)
        Me.pnlHeader.Location = New System.Drawing.Point(628, 281)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(838, 408)
        Me.pnlHeader.TabIndex = 144
        Me.pnlHeader.Visible = False
        'rtbHeader6
        Me.rtbHeader6.Location = New System.Drawing.Point(72, 270)
        Me.rtbHeader6.Name = "rtbHeader6"
        Me.rtbHeader6.Size = New System.Drawing.Size(763, 20)
        Me.rtbHeader6.TabIndex = 165
        Me.rtbHeader6.Text = ""
        'rtbHeader7
        Me.rtbHeader7.Location = New System.Drawing.Point(72, 290)
        Me.rtbHeader7.Name = "rtbHeader7"
        Me.rtbHeader7.Size = New System.Drawing.Size(763, 81)
        Me.rtbHeader7.TabIndex = 164
        Me.rtbHeader7.Text = ""
        'chkHeader7
        Me.chkHeader7.AutoSize = True
        Me.chkHeader7.Location = New System.Drawing.Point(6, 293)
        Me.chkHeader7.Name = "chkHeader7"
        Me.chkHeader7.Size = New System.Drawing.Size(15, 14)
        Me.chkHeader7.TabIndex = 163
        Me.chkHeader7.UseVisualStyleBackColor = True
        'lblHeader7
        Me.lblHeader7.AutoSize = True
        Me.lblHeader7.Location = New System.Drawing.Point(21, 294)
        Me.lblHeader7.Name = "lblHeader7"
        Me.lblHeader7.Size = New System.Drawing.Size(51, 13)
        Me.lblHeader7.TabIndex = 162
        Me.lblHeader7.Text = "Header 7"
        'chkHeader6
        Me.chkHeader6.AutoSize = True
        Me.chkHeader6.Location = New System.Drawing.Point(6, 273)
        Me.chkHeader6.Name = "chkHeader6"
        Me.chkHeader6.Size = New System.Drawing.Size(15, 14)
        Me.chkHeader6.TabIndex = 161
        Me.chkHeader6.UseVisualStyleBackColor = True
        'lblHeader6
        Me.lblHeader6.AutoSize = True
        Me.lblHeader6.Location = New System.Drawing.Point(21, 274)
        Me.lblHeader6.Name = "lblHeader6"
        Me.lblHeader6.Size = New System.Drawing.Size(51, 13)
        Me.lblHeader6.TabIndex = 160
        Me.lblHeader6.Text = "Header 6"
        'rtbHeader4
        Me.rtbHeader4.Location = New System.Drawing.Point(72, 230)
        Me.rtbHeader4.Name = "rtbHeader4"
        Me.rtbHeader4.Size = New System.Drawing.Size(763, 20)
        Me.rtbHeader4.TabIndex = 159
        Me.rtbHeader4.Text = ""
        'btnCloseHeader
        Me.btnCloseHeader.Location = New System.Drawing.Point(359, 381)
        Me.btnCloseHeader.Name = "btnCloseHeader"
        Me.btnCloseHeader.Size = New System.Drawing.Size(118, 23)
        Me.btnCloseHeader.TabIndex = 0
        Me.btnCloseHeader.Text = "Close Header Panel"
        Me.btnCloseHeader.UseVisualStyleBackColor = True
        'rtbHeader3
        Me.rtbHeader3.Location = New System.Drawing.Point(72, 135)
        Me.rtbHeader3.Name = "rtbHeader3"
        Me.rtbHeader3.Size = New System.Drawing.Size(763, 20)
        Me.rtbHeader3.TabIndex = 158
        Me.rtbHeader3.Text = ""
        'chkLabName
        Me.chkLabName.AutoSize = True
        Me.chkLabName.Location = New System.Drawing.Point(6, 162)
        Me.chkLabName.Name = "chkLabName"
        Me.chkLabName.Size = New System.Drawing.Size(15, 14)
        Me.chkLabName.TabIndex = 115
        Me.chkLabName.UseVisualStyleBackColor = True
        'rtbHeader2
        Me.rtbHeader2.Location = New System.Drawing.Point(72, 115)
        Me.rtbHeader2.Name = "rtbHeader2"
        Me.rtbHeader2.Size = New System.Drawing.Size(763, 20)
        Me.rtbHeader2.TabIndex = 157
        Me.rtbHeader2.Text = ""
        'chkBPhone
        Me.chkBPhone.AutoSize = True
        Me.chkBPhone.BackColor = System.Drawing.Color.White
        Me.chkBPhone.Enabled = False
        Me.chkBPhone.Location = New System.Drawing.Point(325, 209)
        Me.chkBPhone.Name = "chkBPhone"
        Me.chkBPhone.Size = New System.Drawing.Size(15, 14)
        Me.chkBPhone.TabIndex = 88
        Me.chkBPhone.UseVisualStyleBackColor = False
        'rtbHeader1
        Me.rtbHeader1.Location = New System.Drawing.Point(72, 4)
        Me.rtbHeader1.Name = "rtbHeader1"
        Me.rtbHeader1.Size = New System.Drawing.Size(763, 111)
        Me.rtbHeader1.TabIndex = 156
        Me.rtbHeader1.Text = ""
        'chkUPhone
        Me.chkUPhone.AutoSize = True
        Me.chkUPhone.BackColor = System.Drawing.Color.White
        Me.chkUPhone.Enabled = False
        Me.chkUPhone.Location = New System.Drawing.Point(359, 209)
        Me.chkUPhone.Name = "chkUPhone"
        Me.chkUPhone.Size = New System.Drawing.Size(15, 14)
        Me.chkUPhone.TabIndex = 89
        Me.chkUPhone.UseVisualStyleBackColor = False
        'rtbHeader5
        Me.rtbHeader5.Location = New System.Drawing.Point(72, 250)
        Me.rtbHeader5.Name = "rtbHeader5"
        Me.rtbHeader5.Size = New System.Drawing.Size(763, 20)
        Me.rtbHeader5.TabIndex = 155
        Me.rtbHeader5.Text = ""
        'chkIPhone
        Me.chkIPhone.AutoSize = True
        Me.chkIPhone.BackColor = System.Drawing.Color.White
        Me.chkIPhone.Enabled = False
        Me.chkIPhone.Location = New System.Drawing.Point(393, 209)
        Me.chkIPhone.Name = "chkIPhone"
        Me.chkIPhone.Size = New System.Drawing.Size(15, 14)
        Me.chkIPhone.TabIndex = 90
        Me.chkIPhone.UseVisualStyleBackColor = False
        'chkHeader5
        Me.chkHeader5.AutoSize = True
        Me.chkHeader5.Location = New System.Drawing.Point(6, 253)
        Me.chkHeader5.Name = "chkHeader5"
        Me.chkHeader5.Size = New System.Drawing.Size(15, 14)
        Me.chkHeader5.TabIndex = 154
        Me.chkHeader5.UseVisualStyleBackColor = True
        'txtCPhone
        Me.txtCPhone.BackColor = System.Drawing.Color.White
        Me.txtCPhone.Location = New System.Drawing.Point(421, 206)
        Me.txtCPhone.Name = "txtCPhone"
        Me.txtCPhone.ReadOnly = True
        Me.txtCPhone.Size = New System.Drawing.Size(28, 20)
        Me.txtCPhone.TabIndex = 91
        'lblHeader5
        Me.lblHeader5.AutoSize = True
        Me.lblHeader5.Location = New System.Drawing.Point(21, 254)
        Me.lblHeader5.Name = "lblHeader5"
        Me.lblHeader5.Size = New System.Drawing.Size(51, 13)
        Me.lblHeader5.TabIndex = 153
        Me.lblHeader5.Text = "Header 5"
        'txtNPhone
        Me.txtNPhone.BackColor = System.Drawing.Color.White
        Me.txtNPhone.Location = New System.Drawing.Point(124, 206)
        Me.txtNPhone.Name = "txtNPhone"
        Me.txtNPhone.ReadOnly = True
        Me.txtNPhone.Size = New System.Drawing.Size(146, 20)
        Me.txtNPhone.TabIndex = 92
        'chkHeader4
        Me.chkHeader4.AutoSize = True
        Me.chkHeader4.Location = New System.Drawing.Point(6, 233)
        Me.chkHeader4.Name = "chkHeader4"
        Me.chkHeader4.Size = New System.Drawing.Size(15, 14)
        Me.chkHeader4.TabIndex = 152
        Me.chkHeader4.UseVisualStyleBackColor = True
        'txtSPhone
        Me.txtSPhone.BackColor = System.Drawing.Color.White
        Me.txtSPhone.Location = New System.Drawing.Point(275, 206)
        Me.txtSPhone.Name = "txtSPhone"
        Me.txtSPhone.ReadOnly = True
        Me.txtSPhone.Size = New System.Drawing.Size(35, 20)
        Me.txtSPhone.TabIndex = 93
        'lblHeader4
        Me.lblHeader4.AutoSize = True
        Me.lblHeader4.Location = New System.Drawing.Point(21, 234)
        Me.lblHeader4.Name = "lblHeader4"
        Me.lblHeader4.Size = New System.Drawing.Size(51, 13)
        Me.lblHeader4.TabIndex = 151
        Me.lblHeader4.Text = "Header 4"
        'lblPhone
        Me.lblPhone.Location = New System.Drawing.Point(27, 210)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(89, 13)
        Me.lblPhone.TabIndex = 94
        Me.lblPhone.Text = "Phone No."
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'chkHeader3
        Me.chkHeader3.AutoSize = True
        Me.chkHeader3.Location = New System.Drawing.Point(6, 138)
        Me.chkHeader3.Name = "chkHeader3"
        Me.chkHeader3.Size = New System.Drawing.Size(15, 14)
        Me.chkHeader3.TabIndex = 150
        Me.chkHeader3.UseVisualStyleBackColor = True
        'cmbAPhone
        Me.cmbAPhone.FormattingEnabled = True
        Me.cmbAPhone.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbAPhone.Location = New System.Drawing.Point(456, 206)
        Me.cmbAPhone.Name = "cmbAPhone"
        Me.cmbAPhone.Size = New System.Drawing.Size(65, 21)
        Me.cmbAPhone.TabIndex = 95
        'lblHeader3
        Me.lblHeader3.AutoSize = True
        Me.lblHeader3.Location = New System.Drawing.Point(21, 139)
        Me.lblHeader3.Name = "lblHeader3"
        Me.lblHeader3.Size = New System.Drawing.Size(51, 13)
        Me.lblHeader3.TabIndex = 149
        Me.lblHeader3.Text = "Header 3"
        'btnDPhone
        Me.btnDPhone.Location = New System.Drawing.Point(527, 205)
        Me.btnDPhone.Name = "btnDPhone"
        Me.btnDPhone.Size = New System.Drawing.Size(54, 23)
        Me.btnDPhone.TabIndex = 96
        Me.btnDPhone.Text = "Default"
        Me.btnDPhone.UseVisualStyleBackColor = True
        'chkHeader2
        Me.chkHeader2.AutoSize = True
        Me.chkHeader2.Location = New System.Drawing.Point(6, 118)
        Me.chkHeader2.Name = "chkHeader2"
        Me.chkHeader2.Size = New System.Drawing.Size(15, 14)
        Me.chkHeader2.TabIndex = 148
        Me.chkHeader2.UseVisualStyleBackColor = True
        'chkBAddress
        Me.chkBAddress.AutoSize = True
        Me.chkBAddress.BackColor = System.Drawing.Color.White
        Me.chkBAddress.Enabled = False
        Me.chkBAddress.Location = New System.Drawing.Point(325, 186)
        Me.chkBAddress.Name = "chkBAddress"
        Me.chkBAddress.Size = New System.Drawing.Size(15, 14)
        Me.chkBAddress.TabIndex = 97
        Me.chkBAddress.UseVisualStyleBackColor = False
        'chkHeader1
        Me.chkHeader1.AutoSize = True
        Me.chkHeader1.Location = New System.Drawing.Point(6, 7)
        Me.chkHeader1.Name = "chkHeader1"
        Me.chkHeader1.Size = New System.Drawing.Size(15, 14)
        Me.chkHeader1.TabIndex = 147
        Me.chkHeader1.UseVisualStyleBackColor = True
        'chkUAddress
        Me.chkUAddress.AutoSize = True
        Me.chkUAddress.BackColor = System.Drawing.Color.White
        Me.chkUAddress.Enabled = False
        Me.chkUAddress.Location = New System.Drawing.Point(359, 186)
        Me.chkUAddress.Name = "chkUAddress"
        Me.chkUAddress.Size = New System.Drawing.Size(15, 14)
        Me.chkUAddress.TabIndex = 98
        Me.chkUAddress.UseVisualStyleBackColor = False
        'lblHeader2
        Me.lblHeader2.AutoSize = True
        Me.lblHeader2.Location = New System.Drawing.Point(21, 119)
        Me.lblHeader2.Name = "lblHeader2"
        Me.lblHeader2.Size = New System.Drawing.Size(51, 13)
        Me.lblHeader2.TabIndex = 146
        Me.lblHeader2.Text = "Header 2"
        'chkIAddress
        Me.chkIAddress.AutoSize = True
        Me.chkIAddress.BackColor = System.Drawing.Color.White
        Me.chkIAddress.Enabled = False
        Me.chkIAddress.Location = New System.Drawing.Point(393, 186)
        Me.chkIAddress.Name = "chkIAddress"
        Me.chkIAddress.Size = New System.Drawing.Size(15, 14)
        Me.chkIAddress.TabIndex = 99
        Me.chkIAddress.UseVisualStyleBackColor = False
        'lblHeader1
        Me.lblHeader1.AutoSize = True
        Me.lblHeader1.Location = New System.Drawing.Point(20, 8)
        Me.lblHeader1.Name = "lblHeader1"
        Me.lblHeader1.Size = New System.Drawing.Size(51, 13)
        Me.lblHeader1.TabIndex = 145
        Me.lblHeader1.Text = "Header 1"
        'txtCAddress
        Me.txtCAddress.BackColor = System.Drawing.Color.White
        Me.txtCAddress.Location = New System.Drawing.Point(421, 183)
        Me.txtCAddress.Name = "txtCAddress"
        Me.txtCAddress.ReadOnly = True
        Me.txtCAddress.Size = New System.Drawing.Size(28, 20)
        Me.txtCAddress.TabIndex = 100
        'txtNAddress
        Me.txtNAddress.BackColor = System.Drawing.Color.White
        Me.txtNAddress.Location = New System.Drawing.Point(124, 183)
        Me.txtNAddress.Name = "txtNAddress"
        Me.txtNAddress.ReadOnly = True
        Me.txtNAddress.Size = New System.Drawing.Size(146, 20)
        Me.txtNAddress.TabIndex = 101
        'txtSAddress
        Me.txtSAddress.BackColor = System.Drawing.Color.White
        Me.txtSAddress.Location = New System.Drawing.Point(275, 183)
        Me.txtSAddress.Name = "txtSAddress"
        Me.txtSAddress.ReadOnly = True
        Me.txtSAddress.Size = New System.Drawing.Size(35, 20)
        Me.txtSAddress.TabIndex = 102
        'lblAddress
        Me.lblAddress.Location = New System.Drawing.Point(27, 187)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(89, 13)
        Me.lblAddress.TabIndex = 103
        Me.lblAddress.Text = "Lab Address"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cmbAAddress
        Me.cmbAAddress.FormattingEnabled = True
        Me.cmbAAddress.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbAAddress.Location = New System.Drawing.Point(456, 183)
        Me.cmbAAddress.Name = "cmbAAddress"
        Me.cmbAAddress.Size = New System.Drawing.Size(65, 21)
        Me.cmbAAddress.TabIndex = 104
        'btnDAddress
        Me.btnDAddress.Location = New System.Drawing.Point(527, 182)
        Me.btnDAddress.Name = "btnDAddress"
        Me.btnDAddress.Size = New System.Drawing.Size(54, 23)
        Me.btnDAddress.TabIndex = 105
        Me.btnDAddress.Text = "Default"
        Me.btnDAddress.UseVisualStyleBackColor = True
        'chkBLabName
        Me.chkBLabName.AutoSize = True
        Me.chkBLabName.BackColor = System.Drawing.Color.White
        Me.chkBLabName.Enabled = False
        Me.chkBLabName.Location = New System.Drawing.Point(325, 162)
        Me.chkBLabName.Name = "chkBLabName"
        Me.chkBLabName.Size = New System.Drawing.Size(15, 14)
        Me.chkBLabName.TabIndex = 106
        Me.chkBLabName.UseVisualStyleBackColor = False
        'chkULabName
        Me.chkULabName.AutoSize = True
        Me.chkULabName.BackColor = System.Drawing.Color.White
        Me.chkULabName.Enabled = False
        Me.chkULabName.Location = New System.Drawing.Point(359, 162)
        Me.chkULabName.Name = "chkULabName"
        Me.chkULabName.Size = New System.Drawing.Size(15, 14)
        Me.chkULabName.TabIndex = 107
        Me.chkULabName.UseVisualStyleBackColor = False
        'chkILabName
        Me.chkILabName.AutoSize = True
        Me.chkILabName.BackColor = System.Drawing.Color.White
        Me.chkILabName.Enabled = False
        Me.chkILabName.Location = New System.Drawing.Point(393, 162)
        Me.chkILabName.Name = "chkILabName"
        Me.chkILabName.Size = New System.Drawing.Size(15, 14)
        Me.chkILabName.TabIndex = 108
        Me.chkILabName.UseVisualStyleBackColor = False
        'txtCLabName
        Me.txtCLabName.BackColor = System.Drawing.Color.White
        Me.txtCLabName.Location = New System.Drawing.Point(421, 159)
        Me.txtCLabName.Name = "txtCLabName"
        Me.txtCLabName.ReadOnly = True
        Me.txtCLabName.Size = New System.Drawing.Size(28, 20)
        Me.txtCLabName.TabIndex = 109
        'txtNLabName
        Me.txtNLabName.BackColor = System.Drawing.Color.White
        Me.txtNLabName.Location = New System.Drawing.Point(124, 159)
        Me.txtNLabName.Name = "txtNLabName"
        Me.txtNLabName.ReadOnly = True
        Me.txtNLabName.Size = New System.Drawing.Size(146, 20)
        Me.txtNLabName.TabIndex = 110
        'txtSLabName
        Me.txtSLabName.BackColor = System.Drawing.Color.White
        Me.txtSLabName.Location = New System.Drawing.Point(275, 159)
        Me.txtSLabName.Name = "txtSLabName"
        Me.txtSLabName.ReadOnly = True
        Me.txtSLabName.Size = New System.Drawing.Size(35, 20)
        Me.txtSLabName.TabIndex = 111
        'lblLabName
        Me.lblLabName.Location = New System.Drawing.Point(27, 163)
        Me.lblLabName.Name = "lblLabName"
        Me.lblLabName.Size = New System.Drawing.Size(89, 13)
        Me.lblLabName.TabIndex = 112
        Me.lblLabName.Text = "Lab Name"
        Me.lblLabName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cmbALabName
        Me.cmbALabName.FormattingEnabled = True
        Me.cmbALabName.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbALabName.Location = New System.Drawing.Point(456, 159)
        Me.cmbALabName.Name = "cmbALabName"
        Me.cmbALabName.Size = New System.Drawing.Size(65, 21)
        Me.cmbALabName.TabIndex = 113
        'chkPhone
        Me.chkPhone.AutoSize = True
        Me.chkPhone.Location = New System.Drawing.Point(6, 209)
        Me.chkPhone.Name = "chkPhone"
        Me.chkPhone.Size = New System.Drawing.Size(15, 14)
        Me.chkPhone.TabIndex = 117
        Me.chkPhone.UseVisualStyleBackColor = True
        'btnDLabName
        Me.btnDLabName.Location = New System.Drawing.Point(527, 158)
        Me.btnDLabName.Name = "btnDLabName"
        Me.btnDLabName.Size = New System.Drawing.Size(54, 23)
        Me.btnDLabName.TabIndex = 114
        Me.btnDLabName.Text = "Default"
        Me.btnDLabName.UseVisualStyleBackColor = True
        'chkAddress
        Me.chkAddress.AutoSize = True
        Me.chkAddress.Location = New System.Drawing.Point(6, 186)
        Me.chkAddress.Name = "chkAddress"
        Me.chkAddress.Size = New System.Drawing.Size(15, 14)
        Me.chkAddress.TabIndex = 116
        Me.chkAddress.UseVisualStyleBackColor = True
        'chkBlankSpace
        Me.chkBlankSpace.AutoSize = True
        Me.chkBlankSpace.Checked = True
        Me.chkBlankSpace.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBlankSpace.Location = New System.Drawing.Point(3, 290)
        Me.chkBlankSpace.Name = "chkBlankSpace"
        Me.chkBlankSpace.Size = New System.Drawing.Size(87, 17)
        Me.chkBlankSpace.TabIndex = 143
        Me.chkBlankSpace.Text = "Blank Space"
        Me.chkBlankSpace.UseVisualStyleBackColor = True
        'lblDefaultPrinter
        Me.lblDefaultPrinter.Location = New System.Drawing.Point(149, 429)
        Me.lblDefaultPrinter.Name = "lblDefaultPrinter"
        Me.lblDefaultPrinter.Size = New System.Drawing.Size(89, 13)
        Me.lblDefaultPrinter.TabIndex = 142
        Me.lblDefaultPrinter.Text = "Default Printer"
        Me.lblDefaultPrinter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cmbPrinter
        Me.cmbPrinter.FormattingEnabled = True
        Me.cmbPrinter.Location = New System.Drawing.Point(244, 425)
        Me.cmbPrinter.Name = "cmbPrinter"
        Me.cmbPrinter.Size = New System.Drawing.Size(261, 21)
        Me.cmbPrinter.TabIndex = 141
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(462, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 140
        Me.Label7.Text = "yyyyMMdd0000"
        'txtPrefixLabNo
        Me.txtPrefixLabNo.Location = New System.Drawing.Point(366, 24)
        Me.txtPrefixLabNo.Name = "txtPrefixLabNo"
        Me.txtPrefixLabNo.Size = New System.Drawing.Size(81, 20)
        Me.txtPrefixLabNo.TabIndex = 19
        'chkSetAsDefault
        Me.chkSetAsDefault.AutoSize = True
        Me.chkSetAsDefault.Location = New System.Drawing.Point(9, 49)
        Me.chkSetAsDefault.Name = "chkSetAsDefault"
        Me.chkSetAsDefault.Size = New System.Drawing.Size(94, 17)
        Me.chkSetAsDefault.TabIndex = 139
        Me.chkSetAsDefault.Text = "Set As Default"
        Me.chkSetAsDefault.UseVisualStyleBackColor = True
        'lblNew
        Me.lblNew.AutoSize = True
        Me.lblNew.BackColor = System.Drawing.Color.Green
        Me.lblNew.Location = New System.Drawing.Point(61, 7)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Size = New System.Drawing.Size(29, 13)
        Me.lblNew.TabIndex = 138
        Me.lblNew.Text = "New"
        Me.lblNew.Visible = False
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(349, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = ":"
        'cmbBoxLine
        Me.cmbBoxLine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxLine.FormattingEnabled = True
        Me.cmbBoxLine.Items.AddRange(New Object() {"Box", "Line"})
        Me.cmbBoxLine.Location = New System.Drawing.Point(124, 24)
        Me.cmbBoxLine.Name = "cmbBoxLine"
        Me.cmbBoxLine.Size = New System.Drawing.Size(73, 21)
        Me.cmbBoxLine.TabIndex = 137
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(274, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Prefix Lab No."
        'rtbFooter4
        Me.rtbFooter4.Location = New System.Drawing.Point(69, 373)
        Me.rtbFooter4.Multiline = False
        Me.rtbFooter4.Name = "rtbFooter4"
        Me.rtbFooter4.Size = New System.Drawing.Size(765, 20)
        Me.rtbFooter4.TabIndex = 134
        Me.rtbFooter4.Text = ""
        'lblFormat
        Me.lblFormat.Location = New System.Drawing.Point(3, 27)
        Me.lblFormat.Name = "lblFormat"
        Me.lblFormat.Size = New System.Drawing.Size(49, 13)
        Me.lblFormat.TabIndex = 135
        Me.lblFormat.Text = "Format  :"
        'rtbFooter3
        Me.rtbFooter3.Location = New System.Drawing.Point(69, 353)
        Me.rtbFooter3.Multiline = False
        Me.rtbFooter3.Name = "rtbFooter3"
        Me.rtbFooter3.Size = New System.Drawing.Size(765, 20)
        Me.rtbFooter3.TabIndex = 133
        Me.rtbFooter3.Text = ""
        'rtbFooter2
        Me.rtbFooter2.Location = New System.Drawing.Point(69, 333)
        Me.rtbFooter2.Multiline = False
        Me.rtbFooter2.Name = "rtbFooter2"
        Me.rtbFooter2.Size = New System.Drawing.Size(765, 20)
        Me.rtbFooter2.TabIndex = 132
        Me.rtbFooter2.Text = ""
        'rtbFooter1
        Me.rtbFooter1.Location = New System.Drawing.Point(69, 313)
        Me.rtbFooter1.Multiline = False
        Me.rtbFooter1.Name = "rtbFooter1"
        Me.rtbFooter1.Size = New System.Drawing.Size(765, 20)
        Me.rtbFooter1.TabIndex = 131
        Me.rtbFooter1.Text = ""
        'rtbFooter5
        Me.rtbFooter5.Location = New System.Drawing.Point(69, 393)
        Me.rtbFooter5.Multiline = False
        Me.rtbFooter5.Name = "rtbFooter5"
        Me.rtbFooter5.Size = New System.Drawing.Size(765, 20)
        Me.rtbFooter5.TabIndex = 130
        Me.rtbFooter5.Text = ""
        'chkFooter5
        Me.chkFooter5.AutoSize = True
        Me.chkFooter5.Location = New System.Drawing.Point(3, 396)
        Me.chkFooter5.Name = "chkFooter5"
        Me.chkFooter5.Size = New System.Drawing.Size(15, 14)
        Me.chkFooter5.TabIndex = 129
        Me.chkFooter5.UseVisualStyleBackColor = True
        'lblFooter5
        Me.lblFooter5.AutoSize = True
        Me.lblFooter5.Location = New System.Drawing.Point(18, 397)
        Me.lblFooter5.Name = "lblFooter5"
        Me.lblFooter5.Size = New System.Drawing.Size(46, 13)
        Me.lblFooter5.TabIndex = 127
        Me.lblFooter5.Text = "Footer 5"
        'chkFooter4
        Me.chkFooter4.AutoSize = True
        Me.chkFooter4.Location = New System.Drawing.Point(3, 376)
        Me.chkFooter4.Name = "chkFooter4"
        Me.chkFooter4.Size = New System.Drawing.Size(15, 14)
        Me.chkFooter4.TabIndex = 126
        Me.chkFooter4.UseVisualStyleBackColor = True
        'lblFooter4
        Me.lblFooter4.AutoSize = True
        Me.lblFooter4.Location = New System.Drawing.Point(18, 377)
        Me.lblFooter4.Name = "lblFooter4"
        Me.lblFooter4.Size = New System.Drawing.Size(46, 13)
        Me.lblFooter4.TabIndex = 124
        Me.lblFooter4.Text = "Footer 4"
        'chkFooter3
        Me.chkFooter3.AutoSize = True
        Me.chkFooter3.Location = New System.Drawing.Point(3, 356)
        Me.chkFooter3.Name = "chkFooter3"
        Me.chkFooter3.Size = New System.Drawing.Size(15, 14)
        Me.chkFooter3.TabIndex = 123
        Me.chkFooter3.UseVisualStyleBackColor = True
        'lblFooter3
        Me.lblFooter3.AutoSize = True
        Me.lblFooter3.Location = New System.Drawing.Point(18, 357)
        Me.lblFooter3.Name = "lblFooter3"
        Me.lblFooter3.Size = New System.Drawing.Size(46, 13)
        Me.lblFooter3.TabIndex = 121
        Me.lblFooter3.Text = "Footer 3"
        'pnlMargin
        Me.pnlMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMargin.Controls.Add(Me.lblPageMargin)
        Me.pnlMargin.Controls.Add(Me.txtLeft)
        Me.pnlMargin.Controls.Add(Me.lblLeft)
        Me.pnlMargin.Controls.Add(Me.lblTop)
        Me.pnlMargin.Controls.Add(Me.txtTop)
        Me.pnlMargin.Controls.Add(Me.txtHeight)
        Me.pnlMargin.Controls.Add(Me.lblHeight)
        Me.pnlMargin.Controls.Add(Me.lblWidth)
        Me.pnlMargin.Controls.Add(Me.txtWidth)
        Me.pnlMargin.Controls.Add(Me.btnDPageMargin)
        Me.pnlMargin.Location = New System.Drawing.Point(494, 450)
        Me.pnlMargin.Name = "pnlMargin"
        Me.pnlMargin.Size = New System.Drawing.Size(549, 32)
        Me.pnlMargin.TabIndex = 120
        Me.pnlMargin.Visible = False
        'lblPageMargin
        Me.lblPageMargin.AutoSize = True
        Me.lblPageMargin.Location = New System.Drawing.Point(6, 8)
        Me.lblPageMargin.Name = "lblPageMargin"
        Me.lblPageMargin.Size = New System.Drawing.Size(67, 13)
        Me.lblPageMargin.TabIndex = 64
        Me.lblPageMargin.Text = "Page Margin"
        'txtLeft
        Me.txtLeft.BackColor = System.Drawing.Color.White
        Me.txtLeft.Location = New System.Drawing.Point(120, 4)
        Me.txtLeft.Name = "txtLeft"
        Me.txtLeft.Size = New System.Drawing.Size(35, 20)
        Me.txtLeft.TabIndex = 63
        'lblLeft
        Me.lblLeft.AutoSize = True
        Me.lblLeft.Location = New System.Drawing.Point(91, 8)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(25, 13)
        Me.lblLeft.TabIndex = 66
        Me.lblLeft.Text = "Left"
        'lblTop
        Me.lblTop.AutoSize = True
        Me.lblTop.Location = New System.Drawing.Point(162, 8)
        Me.lblTop.Name = "lblTop"
        Me.lblTop.Size = New System.Drawing.Size(26, 13)
        Me.lblTop.TabIndex = 67
        Me.lblTop.Text = "Top"
        'txtTop
        Me.txtTop.BackColor = System.Drawing.Color.White
        Me.txtTop.Location = New System.Drawing.Point(193, 4)
        Me.txtTop.Name = "txtTop"
        Me.txtTop.Size = New System.Drawing.Size(35, 20)
        Me.txtTop.TabIndex = 65
        'txtHeight
        Me.txtHeight.BackColor = System.Drawing.Color.White
        Me.txtHeight.Location = New System.Drawing.Point(306, 4)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(35, 20)
        Me.txtHeight.TabIndex = 68
        'lblHeight
        Me.lblHeight.AutoSize = True
        Me.lblHeight.Location = New System.Drawing.Point(258, 8)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(38, 13)
        Me.lblHeight.TabIndex = 69
        Me.lblHeight.Text = "Height"
        'lblWidth
        Me.lblWidth.AutoSize = True
        Me.lblWidth.Location = New System.Drawing.Point(347, 8)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(35, 13)
        Me.lblWidth.TabIndex = 72
        Me.lblWidth.Text = "Width"
        'txtWidth
        Me.txtWidth.BackColor = System.Drawing.Color.White
        Me.txtWidth.Location = New System.Drawing.Point(395, 4)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(35, 20)
        Me.txtWidth.TabIndex = 71
        'btnDPageMargin
        Me.btnDPageMargin.Location = New System.Drawing.Point(455, 3)
        Me.btnDPageMargin.Name = "btnDPageMargin"
        Me.btnDPageMargin.Size = New System.Drawing.Size(54, 23)
        Me.btnDPageMargin.TabIndex = 70
        Me.btnDPageMargin.Text = "Default"
        Me.btnDPageMargin.UseVisualStyleBackColor = True
        'lblReportFormat
        Me.lblReportFormat.AutoSize = True
        Me.lblReportFormat.Location = New System.Drawing.Point(294, 468)
        Me.lblReportFormat.Name = "lblReportFormat"
        Me.lblReportFormat.Size = New System.Drawing.Size(74, 13)
        Me.lblReportFormat.TabIndex = 119
        Me.lblReportFormat.Text = "Report Format"
        Me.lblReportFormat.Visible = False
        'cmbFormat
        Me.cmbFormat.FormattingEnabled = True
        Me.cmbFormat.Items.AddRange(New Object() {"Crystal Report", "HTML Report"})
        Me.cmbFormat.Location = New System.Drawing.Point(374, 466)
        Me.cmbFormat.Name = "cmbFormat"
        Me.cmbFormat.Size = New System.Drawing.Size(131, 21)
        Me.cmbFormat.TabIndex = 118
        Me.cmbFormat.Visible = False
        'btnPageSetup
        Me.btnPageSetup.Location = New System.Drawing.Point(69, 424)
        Me.btnPageSetup.Name = "btnPageSetup"
        Me.btnPageSetup.Size = New System.Drawing.Size(75, 23)
        Me.btnPageSetup.TabIndex = 88
        Me.btnPageSetup.Text = "Page Setup"
        Me.btnPageSetup.UseVisualStyleBackColor = True
        'grpUpload
        Me.grpUpload.Controls.Add(Me.chkUploadMessage)
        Me.grpUpload.Controls.Add(Me.rdbAutomatic)
        Me.grpUpload.Controls.Add(Me.rdbAsk)
        Me.grpUpload.Controls.Add(Me.rdbNo)
        Me.grpUpload.Location = New System.Drawing.Point(540, 468)
        Me.grpUpload.Name = "grpUpload"
        Me.grpUpload.Size = New System.Drawing.Size(479, 52)
        Me.grpUpload.TabIndex = 57
        Me.grpUpload.TabStop = False
        Me.grpUpload.Text = "Online Upload Report"
        Me.grpUpload.Visible = False
        'chkUploadMessage
        Me.chkUploadMessage.AutoSize = True
        Me.chkUploadMessage.Location = New System.Drawing.Point(267, 20)
        Me.chkUploadMessage.Name = "chkUploadMessage"
        Me.chkUploadMessage.Size = New System.Drawing.Size(203, 17)
        Me.chkUploadMessage.TabIndex = 3
        Me.chkUploadMessage.Text = "Display Message After Upload Report"
        Me.chkUploadMessage.UseVisualStyleBackColor = True
        'rdbAutomatic
        Me.rdbAutomatic.AutoSize = True
        Me.rdbAutomatic.Location = New System.Drawing.Point(71, 20)
        Me.rdbAutomatic.Name = "rdbAutomatic"
        Me.rdbAutomatic.Size = New System.Drawing.Size(72, 17)
        Me.rdbAutomatic.TabIndex = 2
        Me.rdbAutomatic.TabStop = True
        Me.rdbAutomatic.Text = "Automatic"
        Me.rdbAutomatic.UseVisualStyleBackColor = True
        'rdbAsk
        Me.rdbAsk.AutoSize = True
        Me.rdbAsk.Location = New System.Drawing.Point(159, 20)
        Me.rdbAsk.Name = "rdbAsk"
        Me.rdbAsk.Size = New System.Drawing.Size(92, 17)
        Me.rdbAsk.TabIndex = 1
        Me.rdbAsk.TabStop = True
        Me.rdbAsk.Text = "Ask Everytime"
        Me.rdbAsk.UseVisualStyleBackColor = True
        'rdbNo
        Me.rdbNo.AutoSize = True
        Me.rdbNo.Location = New System.Drawing.Point(16, 20)
        Me.rdbNo.Name = "rdbNo"
        Me.rdbNo.Size = New System.Drawing.Size(39, 17)
        Me.rdbNo.TabIndex = 0
        Me.rdbNo.TabStop = True
        Me.rdbNo.Text = "No"
        Me.rdbNo.UseVisualStyleBackColor = True
        'chkFooter2
        Me.chkFooter2.AutoSize = True
        Me.chkFooter2.Location = New System.Drawing.Point(3, 336)
        Me.chkFooter2.Name = "chkFooter2"
        Me.chkFooter2.Size = New System.Drawing.Size(15, 14)
        Me.chkFooter2.TabIndex = 87
        Me.chkFooter2.UseVisualStyleBackColor = True
        'chkFooter1
        Me.chkFooter1.AutoSize = True
        Me.chkFooter1.Location = New System.Drawing.Point(3, 316)
        Me.chkFooter1.Name = "chkFooter1"
        Me.chkFooter1.Size = New System.Drawing.Size(15, 14)
        Me.chkFooter1.TabIndex = 86
        Me.chkFooter1.UseVisualStyleBackColor = True
        'btnDProfileName
        Me.btnDProfileName.Location = New System.Drawing.Point(527, 125)
        Me.btnDProfileName.Name = "btnDProfileName"
        Me.btnDProfileName.Size = New System.Drawing.Size(54, 23)
        Me.btnDProfileName.TabIndex = 85
        Me.btnDProfileName.Text = "Default"
        Me.btnDProfileName.UseVisualStyleBackColor = True
        'cmbAProfileName
        Me.cmbAProfileName.FormattingEnabled = True
        Me.cmbAProfileName.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbAProfileName.Location = New System.Drawing.Point(456, 126)
        Me.cmbAProfileName.Name = "cmbAProfileName"
        Me.cmbAProfileName.Size = New System.Drawing.Size(65, 21)
        Me.cmbAProfileName.TabIndex = 84
        'lblProfileName
        Me.lblProfileName.Location = New System.Drawing.Point(27, 130)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(89, 13)
        Me.lblProfileName.TabIndex = 83
        Me.lblProfileName.Text = "Profile Name"
        Me.lblProfileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtSProfileName
        Me.txtSProfileName.BackColor = System.Drawing.Color.White
        Me.txtSProfileName.Location = New System.Drawing.Point(275, 126)
        Me.txtSProfileName.Name = "txtSProfileName"
        Me.txtSProfileName.ReadOnly = True
        Me.txtSProfileName.Size = New System.Drawing.Size(35, 20)
        Me.txtSProfileName.TabIndex = 82
        'txtNProfileName
        Me.txtNProfileName.BackColor = System.Drawing.Color.White
        Me.txtNProfileName.Location = New System.Drawing.Point(124, 126)
        Me.txtNProfileName.Name = "txtNProfileName"
        Me.txtNProfileName.ReadOnly = True
        Me.txtNProfileName.Size = New System.Drawing.Size(146, 20)
        Me.txtNProfileName.TabIndex = 81
        'txtCProfileName
        Me.txtCProfileName.BackColor = System.Drawing.Color.White
        Me.txtCProfileName.Location = New System.Drawing.Point(421, 126)
        Me.txtCProfileName.Name = "txtCProfileName"
        Me.txtCProfileName.ReadOnly = True
        Me.txtCProfileName.Size = New System.Drawing.Size(28, 20)
        Me.txtCProfileName.TabIndex = 80
        'chkIProfileName
        Me.chkIProfileName.AutoSize = True
        Me.chkIProfileName.BackColor = System.Drawing.Color.White
        Me.chkIProfileName.Enabled = False
        Me.chkIProfileName.Location = New System.Drawing.Point(393, 129)
        Me.chkIProfileName.Name = "chkIProfileName"
        Me.chkIProfileName.Size = New System.Drawing.Size(15, 14)
        Me.chkIProfileName.TabIndex = 79
        Me.chkIProfileName.UseVisualStyleBackColor = False
        'chkUProfileName
        Me.chkUProfileName.AutoSize = True
        Me.chkUProfileName.BackColor = System.Drawing.Color.White
        Me.chkUProfileName.Enabled = False
        Me.chkUProfileName.Location = New System.Drawing.Point(359, 129)
        Me.chkUProfileName.Name = "chkUProfileName"
        Me.chkUProfileName.Size = New System.Drawing.Size(15, 14)
        Me.chkUProfileName.TabIndex = 78
        Me.chkUProfileName.UseVisualStyleBackColor = False
        'chkBProfileName
        Me.chkBProfileName.AutoSize = True
        Me.chkBProfileName.BackColor = System.Drawing.Color.White
        Me.chkBProfileName.Enabled = False
        Me.chkBProfileName.Location = New System.Drawing.Point(325, 129)
        Me.chkBProfileName.Name = "chkBProfileName"
        Me.chkBProfileName.Size = New System.Drawing.Size(15, 14)
        Me.chkBProfileName.TabIndex = 77
        Me.chkBProfileName.UseVisualStyleBackColor = False
        'lblFooter2
        Me.lblFooter2.AutoSize = True
        Me.lblFooter2.Location = New System.Drawing.Point(18, 337)
        Me.lblFooter2.Name = "lblFooter2"
        Me.lblFooter2.Size = New System.Drawing.Size(46, 13)
        Me.lblFooter2.TabIndex = 74
        Me.lblFooter2.Text = "Footer 2"
        'lblFooter1
        Me.lblFooter1.AutoSize = True
        Me.lblFooter1.Location = New System.Drawing.Point(17, 317)
        Me.lblFooter1.Name = "lblFooter1"
        Me.lblFooter1.Size = New System.Drawing.Size(46, 13)
        Me.lblFooter1.TabIndex = 73
        Me.lblFooter1.Text = "Footer 1"
        'btnDTestResultDiference
        Me.btnDTestResultDiference.Location = New System.Drawing.Point(527, 242)
        Me.btnDTestResultDiference.Name = "btnDTestResultDiference"
        Me.btnDTestResultDiference.Size = New System.Drawing.Size(54, 23)
        Me.btnDTestResultDiference.TabIndex = 62
        Me.btnDTestResultDiference.Text = "Default"
        Me.btnDTestResultDiference.UseVisualStyleBackColor = True
        'btnDTestName
        Me.btnDTestName.Location = New System.Drawing.Point(527, 219)
        Me.btnDTestName.Name = "btnDTestName"
        Me.btnDTestName.Size = New System.Drawing.Size(54, 23)
        Me.btnDTestName.TabIndex = 61
        Me.btnDTestName.Text = "Default"
        Me.btnDTestName.UseVisualStyleBackColor = True
        'btnDTestHeading
        Me.btnDTestHeading.Location = New System.Drawing.Point(527, 195)
        Me.btnDTestHeading.Name = "btnDTestHeading"
        Me.btnDTestHeading.Size = New System.Drawing.Size(54, 23)
        Me.btnDTestHeading.TabIndex = 60
        Me.btnDTestHeading.Text = "Default"
        Me.btnDTestHeading.UseVisualStyleBackColor = True
        'btnDSubGroupName
        Me.btnDSubGroupName.Location = New System.Drawing.Point(527, 171)
        Me.btnDSubGroupName.Name = "btnDSubGroupName"
        Me.btnDSubGroupName.Size = New System.Drawing.Size(54, 23)
        Me.btnDSubGroupName.TabIndex = 59
        Me.btnDSubGroupName.Text = "Default"
        Me.btnDSubGroupName.UseVisualStyleBackColor = True
        'btnDGroupName
        Me.btnDGroupName.Location = New System.Drawing.Point(527, 148)
        Me.btnDGroupName.Name = "btnDGroupName"
        Me.btnDGroupName.Size = New System.Drawing.Size(54, 23)
        Me.btnDGroupName.TabIndex = 58
        Me.btnDGroupName.Text = "Default"
        Me.btnDGroupName.UseVisualStyleBackColor = True
        'cmbAAbnormalValue
        Me.cmbAAbnormalValue.FormattingEnabled = True
        Me.cmbAAbnormalValue.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbAAbnormalValue.Location = New System.Drawing.Point(455, 243)
        Me.cmbAAbnormalValue.Name = "cmbAAbnormalValue"
        Me.cmbAAbnormalValue.Size = New System.Drawing.Size(65, 21)
        Me.cmbAAbnormalValue.TabIndex = 54
        'lblAbnormalValue
        Me.lblAbnormalValue.Location = New System.Drawing.Point(27, 247)
        Me.lblAbnormalValue.Name = "lblAbnormalValue"
        Me.lblAbnormalValue.Size = New System.Drawing.Size(89, 13)
        Me.lblAbnormalValue.TabIndex = 53
        Me.lblAbnormalValue.Text = "Abnormal Value"
        Me.lblAbnormalValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtSAbnormalValue
        Me.txtSAbnormalValue.BackColor = System.Drawing.Color.White
        Me.txtSAbnormalValue.Location = New System.Drawing.Point(275, 243)
        Me.txtSAbnormalValue.Name = "txtSAbnormalValue"
        Me.txtSAbnormalValue.ReadOnly = True
        Me.txtSAbnormalValue.Size = New System.Drawing.Size(35, 20)
        Me.txtSAbnormalValue.TabIndex = 52
        'txtNAbnormalValue
        Me.txtNAbnormalValue.BackColor = System.Drawing.Color.White
        Me.txtNAbnormalValue.Location = New System.Drawing.Point(124, 243)
        Me.txtNAbnormalValue.Name = "txtNAbnormalValue"
        Me.txtNAbnormalValue.ReadOnly = True
        Me.txtNAbnormalValue.Size = New System.Drawing.Size(146, 20)
        Me.txtNAbnormalValue.TabIndex = 51
        'txtCAbnormalValue
        Me.txtCAbnormalValue.BackColor = System.Drawing.Color.White
        Me.txtCAbnormalValue.Location = New System.Drawing.Point(421, 243)
        Me.txtCAbnormalValue.Name = "txtCAbnormalValue"
        Me.txtCAbnormalValue.ReadOnly = True
        Me.txtCAbnormalValue.Size = New System.Drawing.Size(28, 20)
        Me.txtCAbnormalValue.TabIndex = 50
        'chkIAbnormalValue
        Me.chkIAbnormalValue.AutoSize = True
        Me.chkIAbnormalValue.BackColor = System.Drawing.Color.White
        Me.chkIAbnormalValue.Enabled = False
        Me.chkIAbnormalValue.Location = New System.Drawing.Point(393, 246)
        Me.chkIAbnormalValue.Name = "chkIAbnormalValue"
        Me.chkIAbnormalValue.Size = New System.Drawing.Size(15, 14)
        Me.chkIAbnormalValue.TabIndex = 49
        Me.chkIAbnormalValue.UseVisualStyleBackColor = False
        'chkUAbnormalValue
        Me.chkUAbnormalValue.AutoSize = True
        Me.chkUAbnormalValue.BackColor = System.Drawing.Color.White
        Me.chkUAbnormalValue.Enabled = False
        Me.chkUAbnormalValue.Location = New System.Drawing.Point(359, 246)
        Me.chkUAbnormalValue.Name = "chkUAbnormalValue"
        Me.chkUAbnormalValue.Size = New System.Drawing.Size(15, 14)
        Me.chkUAbnormalValue.TabIndex = 48
        Me.chkUAbnormalValue.UseVisualStyleBackColor = False
        'chkBAbnormalValue
        Me.chkBAbnormalValue.AutoSize = True
        Me.chkBAbnormalValue.BackColor = System.Drawing.Color.White
        Me.chkBAbnormalValue.Enabled = False
        Me.chkBAbnormalValue.Location = New System.Drawing.Point(325, 246)
        Me.chkBAbnormalValue.Name = "chkBAbnormalValue"
        Me.chkBAbnormalValue.Size = New System.Drawing.Size(15, 14)
        Me.chkBAbnormalValue.TabIndex = 47
        Me.chkBAbnormalValue.UseVisualStyleBackColor = False
        'cmbATestName
        Me.cmbATestName.FormattingEnabled = True
        Me.cmbATestName.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbATestName.Location = New System.Drawing.Point(455, 220)
        Me.cmbATestName.Name = "cmbATestName"
        Me.cmbATestName.Size = New System.Drawing.Size(65, 21)
        Me.cmbATestName.TabIndex = 46
        'cmbATestHeading
        Me.cmbATestHeading.FormattingEnabled = True
        Me.cmbATestHeading.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbATestHeading.Location = New System.Drawing.Point(455, 196)
        Me.cmbATestHeading.Name = "cmbATestHeading"
        Me.cmbATestHeading.Size = New System.Drawing.Size(65, 21)
        Me.cmbATestHeading.TabIndex = 45
        'cmbASubGroupName
        Me.cmbASubGroupName.FormattingEnabled = True
        Me.cmbASubGroupName.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbASubGroupName.Location = New System.Drawing.Point(455, 172)
        Me.cmbASubGroupName.Name = "cmbASubGroupName"
        Me.cmbASubGroupName.Size = New System.Drawing.Size(65, 21)
        Me.cmbASubGroupName.TabIndex = 44
        'cmbAGroupName
        Me.cmbAGroupName.FormattingEnabled = True
        Me.cmbAGroupName.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbAGroupName.Location = New System.Drawing.Point(456, 149)
        Me.cmbAGroupName.Name = "cmbAGroupName"
        Me.cmbAGroupName.Size = New System.Drawing.Size(65, 21)
        Me.cmbAGroupName.TabIndex = 43
        'lblAlign
        Me.lblAlign.Location = New System.Drawing.Point(456, 43)
        Me.lblAlign.Name = "lblAlign"
        Me.lblAlign.Size = New System.Drawing.Size(65, 31)
        Me.lblAlign.TabIndex = 42
        Me.lblAlign.Text = "Text Align"
        Me.lblAlign.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        'lblTestName
        Me.lblTestName.Location = New System.Drawing.Point(27, 224)
        Me.lblTestName.Name = "lblTestName"
        Me.lblTestName.Size = New System.Drawing.Size(89, 13)
        Me.lblTestName.TabIndex = 41
        Me.lblTestName.Text = "Test Name"
        Me.lblTestName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblTestHeading
        Me.lblTestHeading.Location = New System.Drawing.Point(27, 200)
        Me.lblTestHeading.Name = "lblTestHeading"
        Me.lblTestHeading.Size = New System.Drawing.Size(89, 13)
        Me.lblTestHeading.TabIndex = 40
        Me.lblTestHeading.Text = "Test Heading"
        Me.lblTestHeading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblSubGroupName
        Me.lblSubGroupName.Location = New System.Drawing.Point(26, 176)
        Me.lblSubGroupName.Name = "lblSubGroupName"
        Me.lblSubGroupName.Size = New System.Drawing.Size(89, 13)
        Me.lblSubGroupName.TabIndex = 39
        Me.lblSubGroupName.Text = "Sub Group Name"
        Me.lblSubGroupName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblGroupName
        Me.lblGroupName.Location = New System.Drawing.Point(27, 153)
        Me.lblGroupName.Name = "lblGroupName"
        Me.lblGroupName.Size = New System.Drawing.Size(89, 13)
        Me.lblGroupName.TabIndex = 38
        Me.lblGroupName.Text = "Group Name"
        Me.lblGroupName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtSTestName
        Me.txtSTestName.BackColor = System.Drawing.Color.White
        Me.txtSTestName.Location = New System.Drawing.Point(275, 220)
        Me.txtSTestName.Name = "txtSTestName"
        Me.txtSTestName.ReadOnly = True
        Me.txtSTestName.Size = New System.Drawing.Size(35, 20)
        Me.txtSTestName.TabIndex = 37
        'txtNTestName
        Me.txtNTestName.BackColor = System.Drawing.Color.White
        Me.txtNTestName.Location = New System.Drawing.Point(124, 220)
        Me.txtNTestName.Name = "txtNTestName"
        Me.txtNTestName.ReadOnly = True
        Me.txtNTestName.Size = New System.Drawing.Size(146, 20)
        Me.txtNTestName.TabIndex = 36
        'txtCTestName
        Me.txtCTestName.BackColor = System.Drawing.Color.White
        Me.txtCTestName.Location = New System.Drawing.Point(421, 220)
        Me.txtCTestName.Name = "txtCTestName"
        Me.txtCTestName.ReadOnly = True
        Me.txtCTestName.Size = New System.Drawing.Size(28, 20)
        Me.txtCTestName.TabIndex = 35
        'chkITestName
        Me.chkITestName.AutoSize = True
        Me.chkITestName.BackColor = System.Drawing.Color.White
        Me.chkITestName.Enabled = False
        Me.chkITestName.Location = New System.Drawing.Point(393, 223)
        Me.chkITestName.Name = "chkITestName"
        Me.chkITestName.Size = New System.Drawing.Size(15, 14)
        Me.chkITestName.TabIndex = 34
        Me.chkITestName.UseVisualStyleBackColor = False
        'chkUTestName
        Me.chkUTestName.AutoSize = True
        Me.chkUTestName.BackColor = System.Drawing.Color.White
        Me.chkUTestName.Enabled = False
        Me.chkUTestName.Location = New System.Drawing.Point(359, 223)
        Me.chkUTestName.Name = "chkUTestName"
        Me.chkUTestName.Size = New System.Drawing.Size(15, 14)
        Me.chkUTestName.TabIndex = 33
        Me.chkUTestName.UseVisualStyleBackColor = False
        'chkBTestName
        Me.chkBTestName.AutoSize = True
        Me.chkBTestName.BackColor = System.Drawing.Color.White
        Me.chkBTestName.Enabled = False
        Me.chkBTestName.Location = New System.Drawing.Point(325, 223)
        Me.chkBTestName.Name = "chkBTestName"
        Me.chkBTestName.Size = New System.Drawing.Size(15, 14)
        Me.chkBTestName.TabIndex = 32
        Me.chkBTestName.UseVisualStyleBackColor = False
        'txtSTestHeading
        Me.txtSTestHeading.BackColor = System.Drawing.Color.White
        Me.txtSTestHeading.Location = New System.Drawing.Point(275, 196)
        Me.txtSTestHeading.Name = "txtSTestHeading"
        Me.txtSTestHeading.ReadOnly = True
        Me.txtSTestHeading.Size = New System.Drawing.Size(35, 20)
        Me.txtSTestHeading.TabIndex = 31
        'txtNTestHeading
        Me.txtNTestHeading.BackColor = System.Drawing.Color.White
        Me.txtNTestHeading.Location = New System.Drawing.Point(124, 196)
        Me.txtNTestHeading.Name = "txtNTestHeading"
        Me.txtNTestHeading.ReadOnly = True
        Me.txtNTestHeading.Size = New System.Drawing.Size(146, 20)
        Me.txtNTestHeading.TabIndex = 30
        'txtCTestHeading
        Me.txtCTestHeading.BackColor = System.Drawing.Color.White
        Me.txtCTestHeading.Location = New System.Drawing.Point(421, 196)
        Me.txtCTestHeading.Name = "txtCTestHeading"
        Me.txtCTestHeading.ReadOnly = True
        Me.txtCTestHeading.Size = New System.Drawing.Size(28, 20)
        Me.txtCTestHeading.TabIndex = 29
        'chkITestHeading
        Me.chkITestHeading.AutoSize = True
        Me.chkITestHeading.BackColor = System.Drawing.Color.White
        Me.chkITestHeading.Enabled = False
        Me.chkITestHeading.Location = New System.Drawing.Point(393, 199)
        Me.chkITestHeading.Name = "chkITestHeading"
        Me.chkITestHeading.Size = New System.Drawing.Size(15, 14)
        Me.chkITestHeading.TabIndex = 28
        Me.chkITestHeading.UseVisualStyleBackColor = False
        'chkUTestHeading
        Me.chkUTestHeading.AutoSize = True
        Me.chkUTestHeading.BackColor = System.Drawing.Color.White
        Me.chkUTestHeading.Enabled = False
        Me.chkUTestHeading.Location = New System.Drawing.Point(359, 199)
        Me.chkUTestHeading.Name = "chkUTestHeading"
        Me.chkUTestHeading.Size = New System.Drawing.Size(15, 14)
        Me.chkUTestHeading.TabIndex = 27
        Me.chkUTestHeading.UseVisualStyleBackColor = False
        'chkBTestHeading
        Me.chkBTestHeading.AutoSize = True
        Me.chkBTestHeading.BackColor = System.Drawing.Color.White
        Me.chkBTestHeading.Enabled = False
        Me.chkBTestHeading.Location = New System.Drawing.Point(325, 199)
        Me.chkBTestHeading.Name = "chkBTestHeading"
        Me.chkBTestHeading.Size = New System.Drawing.Size(15, 14)
        Me.chkBTestHeading.TabIndex = 26
        Me.chkBTestHeading.UseVisualStyleBackColor = False
        'txtSSubGroupName
        Me.txtSSubGroupName.BackColor = System.Drawing.Color.White
        Me.txtSSubGroupName.Location = New System.Drawing.Point(275, 172)
        Me.txtSSubGroupName.Name = "txtSSubGroupName"
        Me.txtSSubGroupName.ReadOnly = True
        Me.txtSSubGroupName.Size = New System.Drawing.Size(35, 20)
        Me.txtSSubGroupName.TabIndex = 25
        'txtNSubGroupName
        Me.txtNSubGroupName.BackColor = System.Drawing.Color.White
        Me.txtNSubGroupName.Location = New System.Drawing.Point(124, 172)
        Me.txtNSubGroupName.Name = "txtNSubGroupName"
        Me.txtNSubGroupName.ReadOnly = True
        Me.txtNSubGroupName.Size = New System.Drawing.Size(146, 20)
        Me.txtNSubGroupName.TabIndex = 24
        'txtCSubGroupName
        Me.txtCSubGroupName.BackColor = System.Drawing.Color.White
        Me.txtCSubGroupName.Location = New System.Drawing.Point(421, 172)
        Me.txtCSubGroupName.Name = "txtCSubGroupName"
        Me.txtCSubGroupName.ReadOnly = True
        Me.txtCSubGroupName.Size = New System.Drawing.Size(28, 20)
        Me.txtCSubGroupName.TabIndex = 23
        'chkISubGroupName
        Me.chkISubGroupName.AutoSize = True
        Me.chkISubGroupName.BackColor = System.Drawing.Color.White
        Me.chkISubGroupName.Enabled = False
        Me.chkISubGroupName.Location = New System.Drawing.Point(393, 175)
        Me.chkISubGroupName.Name = "chkISubGroupName"
        Me.chkISubGroupName.Size = New System.Drawing.Size(15, 14)
        Me.chkISubGroupName.TabIndex = 22
        Me.chkISubGroupName.UseVisualStyleBackColor = False
        'chkUSubGroupName
        Me.chkUSubGroupName.AutoSize = True
        Me.chkUSubGroupName.BackColor = System.Drawing.Color.White
        Me.chkUSubGroupName.Enabled = False
        Me.chkUSubGroupName.Location = New System.Drawing.Point(359, 175)
        Me.chkUSubGroupName.Name = "chkUSubGroupName"
        Me.chkUSubGroupName.Size = New System.Drawing.Size(15, 14)
        Me.chkUSubGroupName.TabIndex = 21
        Me.chkUSubGroupName.UseVisualStyleBackColor = False
        'chkBSubGroupName
        Me.chkBSubGroupName.AutoSize = True
        Me.chkBSubGroupName.BackColor = System.Drawing.Color.White
        Me.chkBSubGroupName.Enabled = False
        Me.chkBSubGroupName.Location = New System.Drawing.Point(325, 175)
        Me.chkBSubGroupName.Name = "chkBSubGroupName"
        Me.chkBSubGroupName.Size = New System.Drawing.Size(15, 14)
        Me.chkBSubGroupName.TabIndex = 20
        Me.chkBSubGroupName.UseVisualStyleBackColor = False
        'txtSGroupName
        Me.txtSGroupName.BackColor = System.Drawing.Color.White
        Me.txtSGroupName.Location = New System.Drawing.Point(275, 149)
        Me.txtSGroupName.Name = "txtSGroupName"
        Me.txtSGroupName.ReadOnly = True
        Me.txtSGroupName.Size = New System.Drawing.Size(35, 20)
        Me.txtSGroupName.TabIndex = 19
        'txtNGroupname
        Me.txtNGroupname.BackColor = System.Drawing.Color.White
        Me.txtNGroupname.Location = New System.Drawing.Point(124, 149)
        Me.txtNGroupname.Name = "txtNGroupname"
        Me.txtNGroupname.ReadOnly = True
        Me.txtNGroupname.Size = New System.Drawing.Size(146, 20)
        Me.txtNGroupname.TabIndex = 18
        'txtCGroupName
        Me.txtCGroupName.BackColor = System.Drawing.Color.White
        Me.txtCGroupName.Location = New System.Drawing.Point(421, 149)
        Me.txtCGroupName.Name = "txtCGroupName"
        Me.txtCGroupName.ReadOnly = True
        Me.txtCGroupName.Size = New System.Drawing.Size(28, 20)
        Me.txtCGroupName.TabIndex = 17
        'chkIGroupName
        Me.chkIGroupName.AutoSize = True
        Me.chkIGroupName.BackColor = System.Drawing.Color.White
        Me.chkIGroupName.Enabled = False
        Me.chkIGroupName.Location = New System.Drawing.Point(393, 152)
        Me.chkIGroupName.Name = "chkIGroupName"
        Me.chkIGroupName.Size = New System.Drawing.Size(15, 14)
        Me.chkIGroupName.TabIndex = 16
        Me.chkIGroupName.UseVisualStyleBackColor = False
        'chkUGroupName
        Me.chkUGroupName.AutoSize = True
        Me.chkUGroupName.BackColor = System.Drawing.Color.White
        Me.chkUGroupName.Enabled = False
        Me.chkUGroupName.Location = New System.Drawing.Point(359, 152)
        Me.chkUGroupName.Name = "chkUGroupName"
        Me.chkUGroupName.Size = New System.Drawing.Size(15, 14)
        Me.chkUGroupName.TabIndex = 15
        Me.chkUGroupName.UseVisualStyleBackColor = False
        'chkBGroupName
        Me.chkBGroupName.AutoSize = True
        Me.chkBGroupName.BackColor = System.Drawing.Color.White
        Me.chkBGroupName.Enabled = False
        Me.chkBGroupName.Location = New System.Drawing.Point(325, 152)
        Me.chkBGroupName.Name = "chkBGroupName"
        Me.chkBGroupName.Size = New System.Drawing.Size(15, 14)
        Me.chkBGroupName.TabIndex = 14
        Me.chkBGroupName.UseVisualStyleBackColor = False
        'lblColor
        Me.lblColor.Location = New System.Drawing.Point(421, 43)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(31, 31)
        Me.lblColor.TabIndex = 9
        Me.lblColor.Text = "Color"
        Me.lblColor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        'lblItalic
        Me.lblItalic.Location = New System.Drawing.Point(386, 43)
        Me.lblItalic.Name = "lblItalic"
        Me.lblItalic.Size = New System.Drawing.Size(29, 31)
        Me.lblItalic.TabIndex = 8
        Me.lblItalic.Text = "Italic"
        Me.lblItalic.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        'lblUnderLine
        Me.lblUnderLine.Location = New System.Drawing.Point(348, 43)
        Me.lblUnderLine.Name = "lblUnderLine"
        Me.lblUnderLine.Size = New System.Drawing.Size(36, 31)
        Me.lblUnderLine.TabIndex = 7
        Me.lblUnderLine.Text = "Under line"
        Me.lblUnderLine.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        'lblBold
        Me.lblBold.Location = New System.Drawing.Point(317, 43)
        Me.lblBold.Name = "lblBold"
        Me.lblBold.Size = New System.Drawing.Size(28, 31)
        Me.lblBold.TabIndex = 6
        Me.lblBold.Text = "Bold"
        Me.lblBold.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        'lblFontSize
        Me.lblFontSize.Location = New System.Drawing.Point(272, 43)
        Me.lblFontSize.Name = "lblFontSize"
        Me.lblFontSize.Size = New System.Drawing.Size(38, 31)
        Me.lblFontSize.TabIndex = 5
        Me.lblFontSize.Text = "Font Size"
        Me.lblFontSize.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        'lblFontName
        Me.lblFontName.Location = New System.Drawing.Point(124, 61)
        Me.lblFontName.Name = "lblFontName"
        Me.lblFontName.Size = New System.Drawing.Size(59, 13)
        Me.lblFontName.TabIndex = 4
        Me.lblFontName.Text = "Font Name"
        'btnHeader
        Me.btnHeader.Location = New System.Drawing.Point(124, 88)
        Me.btnHeader.Name = "btnHeader"
        Me.btnHeader.Size = New System.Drawing.Size(114, 23)
        Me.btnHeader.TabIndex = 145
        Me.btnHeader.Text = "Set Page Header"
        Me.btnHeader.UseVisualStyleBackColor = True
        'chkPrintHighLow
        Me.chkPrintHighLow.AutoSize = True
        Me.chkPrintHighLow.Checked = True
        Me.chkPrintHighLow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrintHighLow.Location = New System.Drawing.Point(29, 267)
        Me.chkPrintHighLow.Name = "chkPrintHighLow"
        Me.chkPrintHighLow.Size = New System.Drawing.Size(132, 17)
        Me.chkPrintHighLow.TabIndex = 149
        Me.chkPrintHighLow.Text = "Print High Low Symbol"
        Me.chkPrintHighLow.UseVisualStyleBackColor = True
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'tbrFont
        Me.tbrFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrFont.Image = CType(resources.GetObject("tbrFont.Image"), System.Drawing.Image)
        Me.tbrFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrFont.Name = "tbrFont"
        Me.tbrFont.Size = New System.Drawing.Size(23, 22)
        Me.tbrFont.Text = "Font"
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        'tbrBold
        Me.tbrBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrBold.Image = CType(resources.GetObject("tbrBold.Image"), System.Drawing.Image)
        Me.tbrBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrBold.Name = "tbrBold"
        Me.tbrBold.Size = New System.Drawing.Size(23, 22)
        Me.tbrBold.Text = "Bold"
        'tbrItalic
        Me.tbrItalic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrItalic.Image = CType(resources.GetObject("tbrItalic.Image"), System.Drawing.Image)
        Me.tbrItalic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrItalic.Name = "tbrItalic"
        Me.tbrItalic.Size = New System.Drawing.Size(23, 22)
        Me.tbrItalic.Text = "Italic"
        'tbrUnderline
        Me.tbrUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrUnderline.Image = CType(resources.GetObject("tbrUnderline.Image"), System.Drawing.Image)
        Me.tbrUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrUnderline.Name = "tbrUnderline"
        Me.tbrUnderline.Size = New System.Drawing.Size(23, 22)
        Me.tbrUnderline.Text = "Underline"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        'ToolStrip1
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.tbrFont, Me.ToolStripSeparator2, Me.tbrColor, Me.ToolStripSeparator4, Me.tbrBold, Me.tbrItalic, Me.tbrUnderline, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(847, 25)
        Me.ToolStrip1.TabIndex = 28
        Me.ToolStrip1.Text = "ToolStrip1"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        'tbrColor
        Me.tbrColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrColor.Image = CType(resources.GetObject("tbrColor.Image"), System.Drawing.Image)
        Me.tbrColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrColor.Name = "tbrColor"
        Me.tbrColor.Size = New System.Drawing.Size(40, 22)
        Me.tbrColor.Text = "Color"
        'btnDelete
        Me.btnDelete.Location = New System.Drawing.Point(336, 557)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(54, 23)
        Me.btnDelete.TabIndex = 29
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        Me.btnDelete.Visible = False
        'PrintDialog1
        Me.PrintDialog1.UseEXDialog = True
        'pnlPatientBill
        Me.pnlPatientBill.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPatientBill.Controls.Add(Me.rtbBHeader4)
        Me.pnlPatientBill.Controls.Add(Me.rtbBHeader3)
        Me.pnlPatientBill.Controls.Add(Me.rtbBHeader2)
        Me.pnlPatientBill.Controls.Add(Me.rtbBHeader1)
        Me.pnlPatientBill.Controls.Add(Me.rtbBHeader5)
        Me.pnlPatientBill.Controls.Add(Me.chkBHeader5)
        Me.pnlPatientBill.Controls.Add(Me.Label42)
        Me.pnlPatientBill.Controls.Add(Me.chkBHeader4)
        Me.pnlPatientBill.Controls.Add(Me.Label43)
        Me.pnlPatientBill.Controls.Add(Me.chkBHeader3)
        Me.pnlPatientBill.Controls.Add(Me.Label44)
        Me.pnlPatientBill.Controls.Add(Me.chkBHeader2)
        Me.pnlPatientBill.Controls.Add(Me.chkBHeader1)
        Me.pnlPatientBill.Controls.Add(Me.Label45)
        Me.pnlPatientBill.Controls.Add(Me.Label46)
        Me.pnlPatientBill.Controls.Add(Me.chkHeader)
        Me.pnlPatientBill.Controls.Add(Me.rtbBFooter4)
        Me.pnlPatientBill.Controls.Add(Me.rtbBFooter3)
        Me.pnlPatientBill.Controls.Add(Me.rtbBFooter2)
        Me.pnlPatientBill.Controls.Add(Me.rtbBFooter1)
        Me.pnlPatientBill.Controls.Add(Me.rtbBFooter5)
        Me.pnlPatientBill.Controls.Add(Me.chkBFooter5)
        Me.pnlPatientBill.Controls.Add(Me.Label37)
        Me.pnlPatientBill.Controls.Add(Me.chkBFooter4)
        Me.pnlPatientBill.Controls.Add(Me.Label38)
        Me.pnlPatientBill.Controls.Add(Me.chkBFooter3)
        Me.pnlPatientBill.Controls.Add(Me.Label39)
        Me.pnlPatientBill.Controls.Add(Me.chkBFooter2)
        Me.pnlPatientBill.Controls.Add(Me.chkBFooter1)
        Me.pnlPatientBill.Controls.Add(Me.Label40)
        Me.pnlPatientBill.Controls.Add(Me.Label41)
        Me.pnlPatientBill.Controls.Add(Me.Label34)
        Me.pnlPatientBill.Controls.Add(Me.Label35)
        Me.pnlPatientBill.Controls.Add(Me.txtBillLabNo)
        Me.pnlPatientBill.Controls.Add(Me.Label36)
        Me.pnlPatientBill.Controls.Add(Me.cmbBillFormat)
        Me.pnlPatientBill.Controls.Add(Me.Label16)
        Me.pnlPatientBill.Controls.Add(Me.pnlPaperSize)
        Me.pnlPatientBill.Controls.Add(Me.Label25)
        Me.pnlPatientBill.Controls.Add(Me.lblPaperSize)
        Me.pnlPatientBill.Controls.Add(Me.ComboPaperSize)
        Me.pnlPatientBill.Controls.Add(Me.Panel1)
        Me.pnlPatientBill.Controls.Add(Me.Label24)
        Me.pnlPatientBill.Controls.Add(Me.lblBillFmt)
        Me.pnlPatientBill.Controls.Add(Me.cmbBillFmt)
        Me.pnlPatientBill.Location = New System.Drawing.Point(134, 95)
        Me.pnlPatientBill.Name = "pnlPatientBill"
        Me.pnlPatientBill.Size = New System.Drawing.Size(838, 461)
        Me.pnlPatientBill.TabIndex = 30
        'rtbBHeader4
        Me.rtbBHeader4.Location = New System.Drawing.Point(72, 208)
        Me.rtbBHeader4.Multiline = False
        Me.rtbBHeader4.Name = "rtbBHeader4"
        Me.rtbBHeader4.Size = New System.Drawing.Size(765, 20)
        Me.rtbBHeader4.TabIndex = 190
        Me.rtbBHeader4.Text = ""
        'rtbBHeader3
        Me.rtbBHeader3.Location = New System.Drawing.Point(72, 188)
        Me.rtbBHeader3.Multiline = False
        Me.rtbBHeader3.Name = "rtbBHeader3"
        Me.rtbBHeader3.Size = New System.Drawing.Size(765, 20)
        Me.rtbBHeader3.TabIndex = 189
        Me.rtbBHeader3.Text = ""
        'rtbBHeader2
        Me.rtbBHeader2.Location = New System.Drawing.Point(72, 168)
        Me.rtbBHeader2.Multiline = False
        Me.rtbBHeader2.Name = "rtbBHeader2"
        Me.rtbBHeader2.Size = New System.Drawing.Size(765, 20)
        Me.rtbBHeader2.TabIndex = 188
        Me.rtbBHeader2.Text = ""
        'rtbBHeader1
        Me.rtbBHeader1.Location = New System.Drawing.Point(72, 148)
        Me.rtbBHeader1.Multiline = False
        Me.rtbBHeader1.Name = "rtbBHeader1"
        Me.rtbBHeader1.Size = New System.Drawing.Size(765, 20)
        Me.rtbBHeader1.TabIndex = 187
        Me.rtbBHeader1.Text = ""
        'rtbBHeader5
        Me.rtbBHeader5.Location = New System.Drawing.Point(72, 228)
        Me.rtbBHeader5.Multiline = False
        Me.rtbBHeader5.Name = "rtbBHeader5"
        Me.rtbBHeader5.Size = New System.Drawing.Size(765, 20)
        Me.rtbBHeader5.TabIndex = 186
        Me.rtbBHeader5.Text = ""
        'chkBHeader5
        Me.chkBHeader5.AutoSize = True
        Me.chkBHeader5.Location = New System.Drawing.Point(6, 231)
        Me.chkBHeader5.Name = "chkBHeader5"
        Me.chkBHeader5.Size = New System.Drawing.Size(15, 14)
        Me.chkBHeader5.TabIndex = 185
        Me.chkBHeader5.UseVisualStyleBackColor = True
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(21, 232)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(51, 13)
        Me.Label42.TabIndex = 184
        Me.Label42.Text = "Header 5"
        'chkBHeader4
        Me.chkBHeader4.AutoSize = True
        Me.chkBHeader4.Location = New System.Drawing.Point(6, 211)
        Me.chkBHeader4.Name = "chkBHeader4"
        Me.chkBHeader4.Size = New System.Drawing.Size(15, 14)
        Me.chkBHeader4.TabIndex = 183
        Me.chkBHeader4.UseVisualStyleBackColor = True
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(21, 212)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(51, 13)
        Me.Label43.TabIndex = 182
        Me.Label43.Text = "Header 4"
        'chkBHeader3
        Me.chkBHeader3.AutoSize = True
        Me.chkBHeader3.Location = New System.Drawing.Point(6, 191)
        Me.chkBHeader3.Name = "chkBHeader3"
        Me.chkBHeader3.Size = New System.Drawing.Size(15, 14)
        Me.chkBHeader3.TabIndex = 181
        Me.chkBHeader3.UseVisualStyleBackColor = True
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(21, 192)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(51, 13)
        Me.Label44.TabIndex = 180
        Me.Label44.Text = "Header 3"
        'chkBHeader2
        Me.chkBHeader2.AutoSize = True
        Me.chkBHeader2.Location = New System.Drawing.Point(6, 171)
        Me.chkBHeader2.Name = "chkBHeader2"
        Me.chkBHeader2.Size = New System.Drawing.Size(15, 14)
        Me.chkBHeader2.TabIndex = 179
        Me.chkBHeader2.UseVisualStyleBackColor = True
        'chkBHeader1
        Me.chkBHeader1.AutoSize = True
        Me.chkBHeader1.Location = New System.Drawing.Point(6, 151)
        Me.chkBHeader1.Name = "chkBHeader1"
        Me.chkBHeader1.Size = New System.Drawing.Size(15, 14)
        Me.chkBHeader1.TabIndex = 178
        Me.chkBHeader1.UseVisualStyleBackColor = True
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(21, 172)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(51, 13)
        Me.Label45.TabIndex = 177
        Me.Label45.Text = "Header 2"
        'Label46
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(20, 152)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(51, 13)
        Me.Label46.TabIndex = 176
        Me.Label46.Text = "Header 1"
        'chkHeader
        Me.chkHeader.AutoSize = True
        Me.chkHeader.Location = New System.Drawing.Point(6, 118)
        Me.chkHeader.Name = "chkHeader"
        Me.chkHeader.Size = New System.Drawing.Size(61, 17)
        Me.chkHeader.TabIndex = 175
        Me.chkHeader.Text = "Header"
        Me.chkHeader.UseVisualStyleBackColor = True
        'rtbBFooter4
        Me.rtbBFooter4.Location = New System.Drawing.Point(72, 313)
        Me.rtbBFooter4.Multiline = False
        Me.rtbBFooter4.Name = "rtbBFooter4"
        Me.rtbBFooter4.Size = New System.Drawing.Size(765, 20)
        Me.rtbBFooter4.TabIndex = 174
        Me.rtbBFooter4.Text = ""
        'rtbBFooter3
        Me.rtbBFooter3.Location = New System.Drawing.Point(72, 293)
        Me.rtbBFooter3.Multiline = False
        Me.rtbBFooter3.Name = "rtbBFooter3"
        Me.rtbBFooter3.Size = New System.Drawing.Size(765, 20)
        Me.rtbBFooter3.TabIndex = 173
        Me.rtbBFooter3.Text = ""
        'rtbBFooter2
        Me.rtbBFooter2.Location = New System.Drawing.Point(72, 273)
        Me.rtbBFooter2.Multiline = False
        Me.rtbBFooter2.Name = "rtbBFooter2"
        Me.rtbBFooter2.Size = New System.Drawing.Size(765, 20)
        Me.rtbBFooter2.TabIndex = 172
        Me.rtbBFooter2.Text = ""
        'rtbBFooter1
        Me.rtbBFooter1.Location = New System.Drawing.Point(72, 253)
        Me.rtbBFooter1.Multiline = False
        Me.rtbBFooter1.Name = "rtbBFooter1"
        Me.rtbBFooter1.Size = New System.Drawing.Size(765, 20)
        Me.rtbBFooter1.TabIndex = 171
        Me.rtbBFooter1.Text = ""
        'rtbBFooter5
        Me.rtbBFooter5.Location = New System.Drawing.Point(72, 333)
        Me.rtbBFooter5.Multiline = False
        Me.rtbBFooter5.Name = "rtbBFooter5"
        Me.rtbBFooter5.Size = New System.Drawing.Size(765, 20)
        Me.rtbBFooter5.TabIndex = 170
        Me.rtbBFooter5.Text = ""
        'chkBFooter5
        Me.chkBFooter5.AutoSize = True
        Me.chkBFooter5.Location = New System.Drawing.Point(6, 336)
        Me.chkBFooter5.Name = "chkBFooter5"
        Me.chkBFooter5.Size = New System.Drawing.Size(15, 14)
        Me.chkBFooter5.TabIndex = 169
        Me.chkBFooter5.UseVisualStyleBackColor = True
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(21, 337)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(46, 13)
        Me.Label37.TabIndex = 168
        Me.Label37.Text = "Footer 5"
        'chkBFooter4
        Me.chkBFooter4.AutoSize = True
        Me.chkBFooter4.Location = New System.Drawing.Point(6, 316)
        Me.chkBFooter4.Name = "chkBFooter4"
        Me.chkBFooter4.Size = New System.Drawing.Size(15, 14)
        Me.chkBFooter4.TabIndex = 167
        Me.chkBFooter4.UseVisualStyleBackColor = True
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(21, 317)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(46, 13)
        Me.Label38.TabIndex = 166
        Me.Label38.Text = "Footer 4"
        'chkBFooter3
        Me.chkBFooter3.AutoSize = True
        Me.chkBFooter3.Location = New System.Drawing.Point(6, 296)
        Me.chkBFooter3.Name = "chkBFooter3"
        Me.chkBFooter3.Size = New System.Drawing.Size(15, 14)
        Me.chkBFooter3.TabIndex = 165
        Me.chkBFooter3.UseVisualStyleBackColor = True
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(21, 297)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(46, 13)
        Me.Label39.TabIndex = 164
        Me.Label39.Text = "Footer 3"
        'chkBFooter2
        Me.chkBFooter2.AutoSize = True
        Me.chkBFooter2.Location = New System.Drawing.Point(6, 276)
        Me.chkBFooter2.Name = "chkBFooter2"
        Me.chkBFooter2.Size = New System.Drawing.Size(15, 14)
        Me.chkBFooter2.TabIndex = 163
        Me.chkBFooter2.UseVisualStyleBackColor = True
        'chkBFooter1
        Me.chkBFooter1.AutoSize = True
        Me.chkBFooter1.Location = New System.Drawing.Point(6, 256)
        Me.chkBFooter1.Name = "chkBFooter1"
        Me.chkBFooter1.Size = New System.Drawing.Size(15, 14)
        Me.chkBFooter1.TabIndex = 162
        Me.chkBFooter1.UseVisualStyleBackColor = True
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(21, 277)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(46, 13)
        Me.Label40.TabIndex = 161
        Me.Label40.Text = "Footer 2"
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(20, 257)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(46, 13)
        Me.Label41.TabIndex = 160
        Me.Label41.Text = "Footer 1"
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 55)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(77, 13)
        Me.Label34.TabIndex = 159
        Me.Label34.Text = "Lab No. Series"
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(225, 55)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(81, 13)
        Me.Label35.TabIndex = 158
        Me.Label35.Text = "yyyyMMdd0000"
        'txtBillLabNo
        Me.txtBillLabNo.Location = New System.Drawing.Point(119, 51)
        Me.txtBillLabNo.Name = "txtBillLabNo"
        Me.txtBillLabNo.Size = New System.Drawing.Size(98, 20)
        Me.txtBillLabNo.TabIndex = 157
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(102, 55)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(10, 13)
        Me.Label36.TabIndex = 156
        Me.Label36.Text = ":"
        'cmbBillFormat
        Me.cmbBillFormat.FormattingEnabled = True
        Me.cmbBillFormat.Location = New System.Drawing.Point(281, 26)
        Me.cmbBillFormat.Name = "cmbBillFormat"
        Me.cmbBillFormat.Size = New System.Drawing.Size(44, 21)
        Me.cmbBillFormat.TabIndex = 155
        'Label16
        Me.Label16.Location = New System.Drawing.Point(168, 29)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(102, 16)
        Me.Label16.TabIndex = 154
        Me.Label16.Text = "Default Bill Format :"
        'pnlPaperSize
        Me.pnlPaperSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPaperSize.Controls.Add(Me.btnPageSizeOk)
        Me.pnlPaperSize.Controls.Add(Me.Label33)
        Me.pnlPaperSize.Controls.Add(Me.Label32)
        Me.pnlPaperSize.Controls.Add(Me.txtPageHeight)
        Me.pnlPaperSize.Controls.Add(Me.txtPageWidth)
        Me.pnlPaperSize.Controls.Add(Me.Label27)
        Me.pnlPaperSize.Controls.Add(Me.Label26)
        Me.pnlPaperSize.Controls.Add(Me.lblSize)
        Me.pnlPaperSize.Enabled = False
        Me.pnlPaperSize.Location = New System.Drawing.Point(699, 420)
        Me.pnlPaperSize.Name = "pnlPaperSize"
        Me.pnlPaperSize.Size = New System.Drawing.Size(262, 82)
        Me.pnlPaperSize.TabIndex = 153
        Me.pnlPaperSize.Visible = False
        'btnPageSizeOk
        Me.btnPageSizeOk.Location = New System.Drawing.Point(92, 52)
        Me.btnPageSizeOk.Name = "btnPageSizeOk"
        Me.btnPageSizeOk.Size = New System.Drawing.Size(75, 23)
        Me.btnPageSizeOk.TabIndex = 162
        Me.btnPageSizeOk.Text = "Ok"
        Me.btnPageSizeOk.UseVisualStyleBackColor = True
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(141, 27)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(10, 13)
        Me.Label33.TabIndex = 161
        Me.Label33.Text = ":"
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(45, 25)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(10, 13)
        Me.Label32.TabIndex = 160
        Me.Label32.Text = ":"
        'txtPageHeight
        Me.txtPageHeight.BackColor = System.Drawing.Color.White
        Me.txtPageHeight.Location = New System.Drawing.Point(156, 23)
        Me.txtPageHeight.Name = "txtPageHeight"
        Me.txtPageHeight.Size = New System.Drawing.Size(32, 20)
        Me.txtPageHeight.TabIndex = 159
        'txtPageWidth
        Me.txtPageWidth.BackColor = System.Drawing.Color.White
        Me.txtPageWidth.Location = New System.Drawing.Point(59, 23)
        Me.txtPageWidth.Name = "txtPageWidth"
        Me.txtPageWidth.Size = New System.Drawing.Size(32, 20)
        Me.txtPageWidth.TabIndex = 158
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(100, 27)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(38, 13)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Height"
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(4, 27)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(35, 13)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Width"
        'lblSize
        Me.lblSize.AutoSize = True
        Me.lblSize.Location = New System.Drawing.Point(4, 4)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(94, 13)
        Me.lblSize.TabIndex = 0
        Me.lblSize.Text = "Paper Size In Inch"
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(684, 389)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(10, 13)
        Me.Label25.TabIndex = 152
        Me.Label25.Text = ":"
        Me.Label25.Visible = False
        'lblPaperSize
        Me.lblPaperSize.AutoSize = True
        Me.lblPaperSize.Location = New System.Drawing.Point(624, 389)
        Me.lblPaperSize.Name = "lblPaperSize"
        Me.lblPaperSize.Size = New System.Drawing.Size(58, 13)
        Me.lblPaperSize.TabIndex = 151
        Me.lblPaperSize.Text = "Paper Size"
        Me.lblPaperSize.Visible = False
        'ComboPaperSize
        Me.ComboPaperSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaperSize.FormattingEnabled = True
        Me.ComboPaperSize.Location = New System.Drawing.Point(699, 386)
        Me.ComboPaperSize.Name = "ComboPaperSize"
        Me.ComboPaperSize.Size = New System.Drawing.Size(121, 21)
        Me.ComboPaperSize.TabIndex = 150
        Me.ComboPaperSize.Visible = False
        'Panel1
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.btnBillMargin)
        Me.Panel1.Controls.Add(Me.txtPBBottom)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.txtPBTop)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.txtPBRight)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.txtPBLeft)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Location = New System.Drawing.Point(356, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(262, 109)
        Me.Panel1.TabIndex = 148
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(195, 60)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(10, 13)
        Me.Label31.TabIndex = 161
        Me.Label31.Text = ":"
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(195, 30)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(10, 13)
        Me.Label30.TabIndex = 160
        Me.Label30.Text = ":"
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(48, 60)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(10, 13)
        Me.Label29.TabIndex = 159
        Me.Label29.Text = ":"
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(48, 30)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(10, 13)
        Me.Label28.TabIndex = 158
        Me.Label28.Text = ":"
        'btnBillMargin
        Me.btnBillMargin.Location = New System.Drawing.Point(92, 79)
        Me.btnBillMargin.Name = "btnBillMargin"
        Me.btnBillMargin.Size = New System.Drawing.Size(75, 23)
        Me.btnBillMargin.TabIndex = 157
        Me.btnBillMargin.Text = "Ok"
        Me.btnBillMargin.UseVisualStyleBackColor = True
        Me.btnBillMargin.Visible = False
        'txtPBBottom
        Me.txtPBBottom.BackColor = System.Drawing.Color.White
        Me.txtPBBottom.Location = New System.Drawing.Point(209, 56)
        Me.txtPBBottom.Name = "txtPBBottom"
        Me.txtPBBottom.Size = New System.Drawing.Size(32, 20)
        Me.txtPBBottom.TabIndex = 156
        'Label18
        Me.Label18.Location = New System.Drawing.Point(149, 60)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 13)
        Me.Label18.TabIndex = 155
        Me.Label18.Text = "Bottom"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtPBTop
        Me.txtPBTop.BackColor = System.Drawing.Color.White
        Me.txtPBTop.Location = New System.Drawing.Point(64, 56)
        Me.txtPBTop.Name = "txtPBTop"
        Me.txtPBTop.Size = New System.Drawing.Size(32, 20)
        Me.txtPBTop.TabIndex = 154
        'Label20
        Me.Label20.Location = New System.Drawing.Point(13, 60)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(27, 13)
        Me.Label20.TabIndex = 153
        Me.Label20.Text = "Top"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtPBRight
        Me.txtPBRight.BackColor = System.Drawing.Color.White
        Me.txtPBRight.Location = New System.Drawing.Point(209, 26)
        Me.txtPBRight.Name = "txtPBRight"
        Me.txtPBRight.Size = New System.Drawing.Size(32, 20)
        Me.txtPBRight.TabIndex = 152
        'Label21
        Me.Label21.Location = New System.Drawing.Point(149, 30)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 13)
        Me.Label21.TabIndex = 151
        Me.Label21.Text = "Right"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label22
        Me.Label22.Location = New System.Drawing.Point(13, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(89, 13)
        Me.Label22.TabIndex = 150
        Me.Label22.Text = "Margin"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtPBLeft
        Me.txtPBLeft.BackColor = System.Drawing.Color.White
        Me.txtPBLeft.Location = New System.Drawing.Point(64, 26)
        Me.txtPBLeft.Name = "txtPBLeft"
        Me.txtPBLeft.Size = New System.Drawing.Size(32, 20)
        Me.txtPBLeft.TabIndex = 149
        'Label23
        Me.Label23.Location = New System.Drawing.Point(13, 30)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 13)
        Me.Label23.TabIndex = 148
        Me.Label23.Text = "Left"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(66, 30)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(10, 13)
        Me.Label24.TabIndex = 149
        Me.Label24.Text = ":"
        'lblBillFmt
        Me.lblBillFmt.AutoSize = True
        Me.lblBillFmt.Location = New System.Drawing.Point(6, 30)
        Me.lblBillFmt.Name = "lblBillFmt"
        Me.lblBillFmt.Size = New System.Drawing.Size(55, 13)
        Me.lblBillFmt.TabIndex = 1
        Me.lblBillFmt.Text = "Bill Format"
        'cmbBillFmt
        Me.cmbBillFmt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBillFmt.FormattingEnabled = True
        Me.cmbBillFmt.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.cmbBillFmt.Location = New System.Drawing.Point(80, 26)
        Me.cmbBillFmt.Name = "cmbBillFmt"
        Me.cmbBillFmt.Size = New System.Drawing.Size(44, 21)
        Me.cmbBillFmt.TabIndex = 0
        'frmSettings
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(847, 592)
        Me.Controls.Add(Me.pnlTestReport)
        Me.Controls.Add(Me.pnLSettings)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.cmbOption)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.pnlPatientBill)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.Text = "Settings"
        Me.pnLSettings.ResumeLayout(False)
        Me.pnLSettings.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.grpSaveButton.ResumeLayout(False)
        Me.grpSaveButton.PerformLayout()
        Me.pnlTestReport.ResumeLayout(False)
        Me.pnlTestReport.PerformLayout()
        Me.pnlImage.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLocation.ResumeLayout(False)
        Me.grpLocation.PerformLayout()
        Me.grpSize.ResumeLayout(False)
        Me.grpSize.PerformLayout()
        Me.pnlPageMargin.ResumeLayout(False)
        Me.pnlPageMargin.PerformLayout()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        Me.pnlMargin.ResumeLayout(False)
        Me.pnlMargin.PerformLayout()
        Me.grpUpload.ResumeLayout(False)
        Me.grpUpload.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlPatientBill.ResumeLayout(False)
        Me.pnlPatientBill.PerformLayout()
        Me.pnlPaperSize.ResumeLayout(False)
        Me.pnlPaperSize.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
