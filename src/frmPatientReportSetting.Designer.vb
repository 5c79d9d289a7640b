Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class frmPatientReportSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatientReportSetting))
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.dlgColor = New System.Windows.Forms.ColorDialog
        Me.pnlTestReport = New System.Windows.Forms.Panel
        Me.pnlImage = New System.Windows.Forms.Panel
        Me.btnInsertImage = New System.Windows.Forms.Button
        Me.picImageF01 = New System.Windows.Forms.PictureBox
        Me.btnImageClose = New System.Windows.Forms.Button
        Me.btnImageSave = New System.Windows.Forms.Button
        Me.btnRemoveImage = New System.Windows.Forms.Button
        Me.picImageH01 = New System.Windows.Forms.PictureBox
        Me.grpLocation = New System.Windows.Forms.GroupBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.txtILeft = New System.Windows.Forms.TextBox
        Me.txtITop = New System.Windows.Forms.TextBox
        Me.lblLLeft = New System.Windows.Forms.Label
        Me.lblTop1 = New System.Windows.Forms.Label
        Me.grpSize = New System.Windows.Forms.GroupBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtIWidth = New System.Windows.Forms.TextBox
        Me.txtIHeight = New System.Windows.Forms.TextBox
        Me.lblILeft = New System.Windows.Forms.Label
        Me.lblITop = New System.Windows.Forms.Label
        Me.pnlI = New System.Windows.Forms.Panel
        Me.btnFooterImage = New System.Windows.Forms.Button
        Me.btnImage = New System.Windows.Forms.Button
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
        Me.btnHeaderImage = New System.Windows.Forms.Button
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
        Me.ofdImage = New System.Windows.Forms.OpenFileDialog
        Me.DataSet1 = New System.Data.DataSet
        Me.DataTable1 = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.pnlTestReport.SuspendLayout()
        Me.pnlImage.SuspendLayout()
        CType(Me.picImageF01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImageH01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLocation.SuspendLayout()
        Me.grpSize.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.pnlPageMargin.SuspendLayout()
        Me.pnlMargin.SuspendLayout()
        Me.grpUpload.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(396, 557)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(54, 23)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(456, 557)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(54, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pnlTestReport
        '
        Me.pnlTestReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTestReport.Controls.Add(Me.pnlImage)
        Me.pnlTestReport.Controls.Add(Me.btnFooterImage)
        Me.pnlTestReport.Controls.Add(Me.btnImage)
        Me.pnlTestReport.Controls.Add(Me.pnlHeader)
        Me.pnlTestReport.Controls.Add(Me.cmbReportFormat)
        Me.pnlTestReport.Controls.Add(Me.pnlPageMargin)
        Me.pnlTestReport.Controls.Add(Me.btnMargin)
        Me.pnlTestReport.Controls.Add(Me.btnHeaderImage)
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
        Me.pnlTestReport.Location = New System.Drawing.Point(3, 31)
        Me.pnlTestReport.Name = "pnlTestReport"
        Me.pnlTestReport.Size = New System.Drawing.Size(841, 520)
        Me.pnlTestReport.TabIndex = 5
        '
        'pnlImage
        '
        Me.pnlImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlImage.Controls.Add(Me.btnInsertImage)
        Me.pnlImage.Controls.Add(Me.picImageF01)
        Me.pnlImage.Controls.Add(Me.btnImageClose)
        Me.pnlImage.Controls.Add(Me.btnImageSave)
        Me.pnlImage.Controls.Add(Me.btnRemoveImage)
        Me.pnlImage.Controls.Add(Me.picImageH01)
        Me.pnlImage.Controls.Add(Me.grpLocation)
        Me.pnlImage.Controls.Add(Me.grpSize)
        Me.pnlImage.Controls.Add(Me.pnlI)
        Me.pnlImage.Location = New System.Drawing.Point(50, 82)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(741, 315)
        Me.pnlImage.TabIndex = 150
        Me.pnlImage.Visible = False
        '
        'btnInsertImage
        '
        Me.btnInsertImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsertImage.ForeColor = System.Drawing.Color.Navy
        Me.btnInsertImage.Location = New System.Drawing.Point(261, 242)
        Me.btnInsertImage.Name = "btnInsertImage"
        Me.btnInsertImage.Size = New System.Drawing.Size(157, 28)
        Me.btnInsertImage.TabIndex = 15
        Me.btnInsertImage.Text = "Insert Image"
        Me.btnInsertImage.UseVisualStyleBackColor = True
        '
        'picImageF01
        '
        Me.picImageF01.Location = New System.Drawing.Point(609, 80)
        Me.picImageF01.Name = "picImageF01"
        Me.picImageF01.Size = New System.Drawing.Size(100, 100)
        Me.picImageF01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImageF01.TabIndex = 13
        Me.picImageF01.TabStop = False
        '
        'btnImageClose
        '
        Me.btnImageClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImageClose.ForeColor = System.Drawing.Color.Navy
        Me.btnImageClose.Location = New System.Drawing.Point(425, 280)
        Me.btnImageClose.Name = "btnImageClose"
        Me.btnImageClose.Size = New System.Drawing.Size(75, 28)
        Me.btnImageClose.TabIndex = 8
        Me.btnImageClose.Text = "Close"
        Me.btnImageClose.UseVisualStyleBackColor = True
        '
        'btnImageSave
        '
        Me.btnImageSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImageSave.ForeColor = System.Drawing.Color.Navy
        Me.btnImageSave.Location = New System.Drawing.Point(343, 280)
        Me.btnImageSave.Name = "btnImageSave"
        Me.btnImageSave.Size = New System.Drawing.Size(75, 28)
        Me.btnImageSave.TabIndex = 7
        Me.btnImageSave.Text = "Save"
        Me.btnImageSave.UseVisualStyleBackColor = True
        '
        'btnRemoveImage
        '
        Me.btnRemoveImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveImage.ForeColor = System.Drawing.Color.Navy
        Me.btnRemoveImage.Location = New System.Drawing.Point(425, 242)
        Me.btnRemoveImage.Name = "btnRemoveImage"
        Me.btnRemoveImage.Size = New System.Drawing.Size(157, 28)
        Me.btnRemoveImage.TabIndex = 11
        Me.btnRemoveImage.Text = "Remove Image"
        Me.btnRemoveImage.UseVisualStyleBackColor = True
        '
        'picImageH01
        '
        Me.picImageH01.Location = New System.Drawing.Point(365, 16)
        Me.picImageH01.Name = "picImageH01"
        Me.picImageH01.Size = New System.Drawing.Size(100, 100)
        Me.picImageH01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImageH01.TabIndex = 9
        Me.picImageH01.TabStop = False
        '
        'grpLocation
        '
        Me.grpLocation.Controls.Add(Me.Label56)
        Me.grpLocation.Controls.Add(Me.Label57)
        Me.grpLocation.Controls.Add(Me.txtILeft)
        Me.grpLocation.Controls.Add(Me.txtITop)
        Me.grpLocation.Controls.Add(Me.lblLLeft)
        Me.grpLocation.Controls.Add(Me.lblTop1)
        Me.grpLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLocation.ForeColor = System.Drawing.Color.Navy
        Me.grpLocation.Location = New System.Drawing.Point(68, 57)
        Me.grpLocation.Name = "grpLocation"
        Me.grpLocation.Size = New System.Drawing.Size(103, 78)
        Me.grpLocation.TabIndex = 6
        Me.grpLocation.TabStop = False
        Me.grpLocation.Text = "Location"
        Me.grpLocation.Visible = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(41, 49)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(11, 16)
        Me.Label56.TabIndex = 5
        Me.Label56.Text = ":"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(41, 23)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(11, 16)
        Me.Label57.TabIndex = 4
        Me.Label57.Text = ":"
        '
        'txtILeft
        '
        Me.txtILeft.Location = New System.Drawing.Point(63, 46)
        Me.txtILeft.Name = "txtILeft"
        Me.txtILeft.Size = New System.Drawing.Size(35, 22)
        Me.txtILeft.TabIndex = 3
        '
        'txtITop
        '
        Me.txtITop.Location = New System.Drawing.Point(63, 20)
        Me.txtITop.Name = "txtITop"
        Me.txtITop.Size = New System.Drawing.Size(35, 22)
        Me.txtITop.TabIndex = 2
        '
        'lblLLeft
        '
        Me.lblLLeft.AutoSize = True
        Me.lblLLeft.Location = New System.Drawing.Point(11, 49)
        Me.lblLLeft.Name = "lblLLeft"
        Me.lblLLeft.Size = New System.Drawing.Size(29, 16)
        Me.lblLLeft.TabIndex = 1
        Me.lblLLeft.Text = "Left"
        '
        'lblTop1
        '
        Me.lblTop1.AutoSize = True
        Me.lblTop1.Location = New System.Drawing.Point(7, 23)
        Me.lblTop1.Name = "lblTop1"
        Me.lblTop1.Size = New System.Drawing.Size(33, 16)
        Me.lblTop1.TabIndex = 0
        Me.lblTop1.Text = "Top"
        '
        'grpSize
        '
        Me.grpSize.Controls.Add(Me.Label55)
        Me.grpSize.Controls.Add(Me.Label54)
        Me.grpSize.Controls.Add(Me.txtIWidth)
        Me.grpSize.Controls.Add(Me.txtIHeight)
        Me.grpSize.Controls.Add(Me.lblILeft)
        Me.grpSize.Controls.Add(Me.lblITop)
        Me.grpSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSize.ForeColor = System.Drawing.Color.Navy
        Me.grpSize.Location = New System.Drawing.Point(180, 58)
        Me.grpSize.Name = "grpSize"
        Me.grpSize.Size = New System.Drawing.Size(103, 78)
        Me.grpSize.TabIndex = 0
        Me.grpSize.TabStop = False
        Me.grpSize.Text = "Size"
        Me.grpSize.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(52, 49)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(11, 16)
        Me.Label55.TabIndex = 5
        Me.Label55.Text = ":"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(52, 23)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(11, 16)
        Me.Label54.TabIndex = 4
        Me.Label54.Text = ":"
        '
        'txtIWidth
        '
        Me.txtIWidth.Location = New System.Drawing.Point(63, 46)
        Me.txtIWidth.Name = "txtIWidth"
        Me.txtIWidth.Size = New System.Drawing.Size(35, 22)
        Me.txtIWidth.TabIndex = 3
        '
        'txtIHeight
        '
        Me.txtIHeight.Location = New System.Drawing.Point(63, 20)
        Me.txtIHeight.Name = "txtIHeight"
        Me.txtIHeight.Size = New System.Drawing.Size(35, 22)
        Me.txtIHeight.TabIndex = 2
        '
        'lblILeft
        '
        Me.lblILeft.AutoSize = True
        Me.lblILeft.Location = New System.Drawing.Point(9, 49)
        Me.lblILeft.Name = "lblILeft"
        Me.lblILeft.Size = New System.Drawing.Size(42, 16)
        Me.lblILeft.TabIndex = 1
        Me.lblILeft.Text = "Width"
        '
        'lblITop
        '
        Me.lblITop.AutoSize = True
        Me.lblITop.Location = New System.Drawing.Point(5, 23)
        Me.lblITop.Name = "lblITop"
        Me.lblITop.Size = New System.Drawing.Size(47, 16)
        Me.lblITop.TabIndex = 0
        Me.lblITop.Text = "Height"
        '
        'pnlI
        '
        Me.pnlI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlI.Location = New System.Drawing.Point(560, 24)
        Me.pnlI.Name = "pnlI"
        Me.pnlI.Size = New System.Drawing.Size(37, 41)
        Me.pnlI.TabIndex = 12
        Me.pnlI.Visible = False
        '
        'btnFooterImage
        '
        Me.btnFooterImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFooterImage.ForeColor = System.Drawing.Color.Navy
        Me.btnFooterImage.Location = New System.Drawing.Point(639, 50)
        Me.btnFooterImage.Name = "btnFooterImage"
        Me.btnFooterImage.Size = New System.Drawing.Size(157, 28)
        Me.btnFooterImage.TabIndex = 14
        Me.btnFooterImage.Text = "Footer Image"
        Me.btnFooterImage.UseVisualStyleBackColor = True
        '
        'btnImage
        '
        Me.btnImage.Location = New System.Drawing.Point(389, 53)
        Me.btnImage.Name = "btnImage"
        Me.btnImage.Size = New System.Drawing.Size(63, 23)
        Me.btnImage.TabIndex = 151
        Me.btnImage.Text = "Image"
        Me.btnImage.UseVisualStyleBackColor = True
        Me.btnImage.Visible = False
        '
        'pnlHeader
        '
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
        Me.pnlHeader.Location = New System.Drawing.Point(756, 425)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(838, 408)
        Me.pnlHeader.TabIndex = 144
        Me.pnlHeader.Visible = False
        '
        'rtbHeader6
        '
        Me.rtbHeader6.Location = New System.Drawing.Point(72, 270)
        Me.rtbHeader6.Name = "rtbHeader6"
        Me.rtbHeader6.Size = New System.Drawing.Size(763, 20)
        Me.rtbHeader6.TabIndex = 165
        Me.rtbHeader6.Text = ""
        '
        'rtbHeader7
        '
        Me.rtbHeader7.Location = New System.Drawing.Point(72, 290)
        Me.rtbHeader7.Name = "rtbHeader7"
        Me.rtbHeader7.Size = New System.Drawing.Size(763, 81)
        Me.rtbHeader7.TabIndex = 164
        Me.rtbHeader7.Text = ""
        '
        'chkHeader7
        '
        Me.chkHeader7.AutoSize = True
        Me.chkHeader7.Location = New System.Drawing.Point(6, 293)
        Me.chkHeader7.Name = "chkHeader7"
        Me.chkHeader7.Size = New System.Drawing.Size(15, 14)
        Me.chkHeader7.TabIndex = 163
        Me.chkHeader7.UseVisualStyleBackColor = True
        '
        'lblHeader7
        '
        Me.lblHeader7.AutoSize = True
        Me.lblHeader7.Location = New System.Drawing.Point(21, 294)
        Me.lblHeader7.Name = "lblHeader7"
        Me.lblHeader7.Size = New System.Drawing.Size(51, 13)
        Me.lblHeader7.TabIndex = 162
        Me.lblHeader7.Text = "Header 7"
        '
        'chkHeader6
        '
        Me.chkHeader6.AutoSize = True
        Me.chkHeader6.Location = New System.Drawing.Point(6, 273)
        Me.chkHeader6.Name = "chkHeader6"
        Me.chkHeader6.Size = New System.Drawing.Size(15, 14)
        Me.chkHeader6.TabIndex = 161
        Me.chkHeader6.UseVisualStyleBackColor = True
        '
        'lblHeader6
        '
        Me.lblHeader6.AutoSize = True
        Me.lblHeader6.Location = New System.Drawing.Point(21, 274)
        Me.lblHeader6.Name = "lblHeader6"
        Me.lblHeader6.Size = New System.Drawing.Size(51, 13)
        Me.lblHeader6.TabIndex = 160
        Me.lblHeader6.Text = "Header 6"
        '
        'rtbHeader4
        '
        Me.rtbHeader4.Location = New System.Drawing.Point(72, 230)
        Me.rtbHeader4.Name = "rtbHeader4"
        Me.rtbHeader4.Size = New System.Drawing.Size(763, 20)
        Me.rtbHeader4.TabIndex = 159
        Me.rtbHeader4.Text = ""
        '
        'btnCloseHeader
        '
        Me.btnCloseHeader.Location = New System.Drawing.Point(359, 376)
        Me.btnCloseHeader.Name = "btnCloseHeader"
        Me.btnCloseHeader.Size = New System.Drawing.Size(118, 23)
        Me.btnCloseHeader.TabIndex = 0
        Me.btnCloseHeader.Text = "Close Header Panel"
        Me.btnCloseHeader.UseVisualStyleBackColor = True
        '
        'rtbHeader3
        '
        Me.rtbHeader3.Location = New System.Drawing.Point(72, 208)
        Me.rtbHeader3.Name = "rtbHeader3"
        Me.rtbHeader3.Size = New System.Drawing.Size(763, 20)
        Me.rtbHeader3.TabIndex = 158
        Me.rtbHeader3.Text = ""
        '
        'chkLabName
        '
        Me.chkLabName.AutoSize = True
        Me.chkLabName.Location = New System.Drawing.Point(6, 9)
        Me.chkLabName.Name = "chkLabName"
        Me.chkLabName.Size = New System.Drawing.Size(15, 14)
        Me.chkLabName.TabIndex = 115
        Me.chkLabName.UseVisualStyleBackColor = True
        '
        'rtbHeader2
        '
        Me.rtbHeader2.Location = New System.Drawing.Point(72, 188)
        Me.rtbHeader2.Name = "rtbHeader2"
        Me.rtbHeader2.Size = New System.Drawing.Size(763, 20)
        Me.rtbHeader2.TabIndex = 157
        Me.rtbHeader2.Text = ""
        '
        'chkBPhone
        '
        Me.chkBPhone.AutoSize = True
        Me.chkBPhone.BackColor = System.Drawing.Color.White
        Me.chkBPhone.Enabled = False
        Me.chkBPhone.Location = New System.Drawing.Point(325, 56)
        Me.chkBPhone.Name = "chkBPhone"
        Me.chkBPhone.Size = New System.Drawing.Size(15, 14)
        Me.chkBPhone.TabIndex = 88
        Me.chkBPhone.UseVisualStyleBackColor = False
        '
        'rtbHeader1
        '
        Me.rtbHeader1.Location = New System.Drawing.Point(72, 77)
        Me.rtbHeader1.Name = "rtbHeader1"
        Me.rtbHeader1.Size = New System.Drawing.Size(763, 111)
        Me.rtbHeader1.TabIndex = 156
        Me.rtbHeader1.Text = ""
        '
        'chkUPhone
        '
        Me.chkUPhone.AutoSize = True
        Me.chkUPhone.BackColor = System.Drawing.Color.White
        Me.chkUPhone.Enabled = False
        Me.chkUPhone.Location = New System.Drawing.Point(359, 56)
        Me.chkUPhone.Name = "chkUPhone"
        Me.chkUPhone.Size = New System.Drawing.Size(15, 14)
        Me.chkUPhone.TabIndex = 89
        Me.chkUPhone.UseVisualStyleBackColor = False
        '
        'rtbHeader5
        '
        Me.rtbHeader5.Location = New System.Drawing.Point(72, 250)
        Me.rtbHeader5.Name = "rtbHeader5"
        Me.rtbHeader5.Size = New System.Drawing.Size(763, 20)
        Me.rtbHeader5.TabIndex = 155
        Me.rtbHeader5.Text = ""
        '
        'chkIPhone
        '
        Me.chkIPhone.AutoSize = True
        Me.chkIPhone.BackColor = System.Drawing.Color.White
        Me.chkIPhone.Enabled = False
        Me.chkIPhone.Location = New System.Drawing.Point(393, 56)
        Me.chkIPhone.Name = "chkIPhone"
        Me.chkIPhone.Size = New System.Drawing.Size(15, 14)
        Me.chkIPhone.TabIndex = 90
        Me.chkIPhone.UseVisualStyleBackColor = False
        '
        'chkHeader5
        '
        Me.chkHeader5.AutoSize = True
        Me.chkHeader5.Location = New System.Drawing.Point(6, 253)
        Me.chkHeader5.Name = "chkHeader5"
        Me.chkHeader5.Size = New System.Drawing.Size(15, 14)
        Me.chkHeader5.TabIndex = 154
        Me.chkHeader5.UseVisualStyleBackColor = True
        '
        'txtCPhone
        '
        Me.txtCPhone.BackColor = System.Drawing.Color.White
        Me.txtCPhone.Location = New System.Drawing.Point(421, 53)
        Me.txtCPhone.Name = "txtCPhone"
        Me.txtCPhone.ReadOnly = True
        Me.txtCPhone.Size = New System.Drawing.Size(28, 20)
        Me.txtCPhone.TabIndex = 91
        '
        'lblHeader5
        '
        Me.lblHeader5.AutoSize = True
        Me.lblHeader5.Location = New System.Drawing.Point(21, 254)
        Me.lblHeader5.Name = "lblHeader5"
        Me.lblHeader5.Size = New System.Drawing.Size(51, 13)
        Me.lblHeader5.TabIndex = 153
        Me.lblHeader5.Text = "Header 5"
        '
        'txtNPhone
        '
        Me.txtNPhone.BackColor = System.Drawing.Color.White
        Me.txtNPhone.Location = New System.Drawing.Point(124, 53)
        Me.txtNPhone.Name = "txtNPhone"
        Me.txtNPhone.ReadOnly = True
        Me.txtNPhone.Size = New System.Drawing.Size(146, 20)
        Me.txtNPhone.TabIndex = 92
        '
        'chkHeader4
        '
        Me.chkHeader4.AutoSize = True
        Me.chkHeader4.Location = New System.Drawing.Point(6, 233)
        Me.chkHeader4.Name = "chkHeader4"
        Me.chkHeader4.Size = New System.Drawing.Size(15, 14)
        Me.chkHeader4.TabIndex = 152
        Me.chkHeader4.UseVisualStyleBackColor = True
        '
        'txtSPhone
        '
        Me.txtSPhone.BackColor = System.Drawing.Color.White
        Me.txtSPhone.Location = New System.Drawing.Point(275, 53)
        Me.txtSPhone.Name = "txtSPhone"
        Me.txtSPhone.ReadOnly = True
        Me.txtSPhone.Size = New System.Drawing.Size(35, 20)
        Me.txtSPhone.TabIndex = 93
        '
        'lblHeader4
        '
        Me.lblHeader4.AutoSize = True
        Me.lblHeader4.Location = New System.Drawing.Point(21, 234)
        Me.lblHeader4.Name = "lblHeader4"
        Me.lblHeader4.Size = New System.Drawing.Size(51, 13)
        Me.lblHeader4.TabIndex = 151
        Me.lblHeader4.Text = "Header 4"
        '
        'lblPhone
        '
        Me.lblPhone.Location = New System.Drawing.Point(27, 57)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(89, 13)
        Me.lblPhone.TabIndex = 94
        Me.lblPhone.Text = "Phone No."
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkHeader3
        '
        Me.chkHeader3.AutoSize = True
        Me.chkHeader3.Location = New System.Drawing.Point(6, 211)
        Me.chkHeader3.Name = "chkHeader3"
        Me.chkHeader3.Size = New System.Drawing.Size(15, 14)
        Me.chkHeader3.TabIndex = 150
        Me.chkHeader3.UseVisualStyleBackColor = True
        '
        'cmbAPhone
        '
        Me.cmbAPhone.FormattingEnabled = True
        Me.cmbAPhone.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbAPhone.Location = New System.Drawing.Point(456, 53)
        Me.cmbAPhone.Name = "cmbAPhone"
        Me.cmbAPhone.Size = New System.Drawing.Size(65, 21)
        Me.cmbAPhone.TabIndex = 95
        '
        'lblHeader3
        '
        Me.lblHeader3.AutoSize = True
        Me.lblHeader3.Location = New System.Drawing.Point(21, 212)
        Me.lblHeader3.Name = "lblHeader3"
        Me.lblHeader3.Size = New System.Drawing.Size(51, 13)
        Me.lblHeader3.TabIndex = 149
        Me.lblHeader3.Text = "Header 3"
        '
        'btnDPhone
        '
        Me.btnDPhone.Location = New System.Drawing.Point(527, 52)
        Me.btnDPhone.Name = "btnDPhone"
        Me.btnDPhone.Size = New System.Drawing.Size(54, 23)
        Me.btnDPhone.TabIndex = 96
        Me.btnDPhone.Text = "Default"
        Me.btnDPhone.UseVisualStyleBackColor = True
        '
        'chkHeader2
        '
        Me.chkHeader2.AutoSize = True
        Me.chkHeader2.Location = New System.Drawing.Point(6, 191)
        Me.chkHeader2.Name = "chkHeader2"
        Me.chkHeader2.Size = New System.Drawing.Size(15, 14)
        Me.chkHeader2.TabIndex = 148
        Me.chkHeader2.UseVisualStyleBackColor = True
        '
        'chkBAddress
        '
        Me.chkBAddress.AutoSize = True
        Me.chkBAddress.BackColor = System.Drawing.Color.White
        Me.chkBAddress.Enabled = False
        Me.chkBAddress.Location = New System.Drawing.Point(325, 33)
        Me.chkBAddress.Name = "chkBAddress"
        Me.chkBAddress.Size = New System.Drawing.Size(15, 14)
        Me.chkBAddress.TabIndex = 97
        Me.chkBAddress.UseVisualStyleBackColor = False
        '
        'chkHeader1
        '
        Me.chkHeader1.AutoSize = True
        Me.chkHeader1.Location = New System.Drawing.Point(6, 80)
        Me.chkHeader1.Name = "chkHeader1"
        Me.chkHeader1.Size = New System.Drawing.Size(15, 14)
        Me.chkHeader1.TabIndex = 147
        Me.chkHeader1.UseVisualStyleBackColor = True
        '
        'chkUAddress
        '
        Me.chkUAddress.AutoSize = True
        Me.chkUAddress.BackColor = System.Drawing.Color.White
        Me.chkUAddress.Enabled = False
        Me.chkUAddress.Location = New System.Drawing.Point(359, 33)
        Me.chkUAddress.Name = "chkUAddress"
        Me.chkUAddress.Size = New System.Drawing.Size(15, 14)
        Me.chkUAddress.TabIndex = 98
        Me.chkUAddress.UseVisualStyleBackColor = False
        '
        'lblHeader2
        '
        Me.lblHeader2.AutoSize = True
        Me.lblHeader2.Location = New System.Drawing.Point(21, 192)
        Me.lblHeader2.Name = "lblHeader2"
        Me.lblHeader2.Size = New System.Drawing.Size(51, 13)
        Me.lblHeader2.TabIndex = 146
        Me.lblHeader2.Text = "Header 2"
        '
        'chkIAddress
        '
        Me.chkIAddress.AutoSize = True
        Me.chkIAddress.BackColor = System.Drawing.Color.White
        Me.chkIAddress.Enabled = False
        Me.chkIAddress.Location = New System.Drawing.Point(393, 33)
        Me.chkIAddress.Name = "chkIAddress"
        Me.chkIAddress.Size = New System.Drawing.Size(15, 14)
        Me.chkIAddress.TabIndex = 99
        Me.chkIAddress.UseVisualStyleBackColor = False
        '
        'lblHeader1
        '
        Me.lblHeader1.AutoSize = True
        Me.lblHeader1.Location = New System.Drawing.Point(20, 81)
        Me.lblHeader1.Name = "lblHeader1"
        Me.lblHeader1.Size = New System.Drawing.Size(51, 13)
        Me.lblHeader1.TabIndex = 145
        Me.lblHeader1.Text = "Header 1"
        '
        'txtCAddress
        '
        Me.txtCAddress.BackColor = System.Drawing.Color.White
        Me.txtCAddress.Location = New System.Drawing.Point(421, 30)
        Me.txtCAddress.Name = "txtCAddress"
        Me.txtCAddress.ReadOnly = True
        Me.txtCAddress.Size = New System.Drawing.Size(28, 20)
        Me.txtCAddress.TabIndex = 100
        '
        'txtNAddress
        '
        Me.txtNAddress.BackColor = System.Drawing.Color.White
        Me.txtNAddress.Location = New System.Drawing.Point(124, 30)
        Me.txtNAddress.Name = "txtNAddress"
        Me.txtNAddress.ReadOnly = True
        Me.txtNAddress.Size = New System.Drawing.Size(146, 20)
        Me.txtNAddress.TabIndex = 101
        '
        'txtSAddress
        '
        Me.txtSAddress.BackColor = System.Drawing.Color.White
        Me.txtSAddress.Location = New System.Drawing.Point(275, 30)
        Me.txtSAddress.Name = "txtSAddress"
        Me.txtSAddress.ReadOnly = True
        Me.txtSAddress.Size = New System.Drawing.Size(35, 20)
        Me.txtSAddress.TabIndex = 102
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(27, 34)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(89, 13)
        Me.lblAddress.TabIndex = 103
        Me.lblAddress.Text = "Lab Address"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbAAddress
        '
        Me.cmbAAddress.FormattingEnabled = True
        Me.cmbAAddress.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbAAddress.Location = New System.Drawing.Point(456, 30)
        Me.cmbAAddress.Name = "cmbAAddress"
        Me.cmbAAddress.Size = New System.Drawing.Size(65, 21)
        Me.cmbAAddress.TabIndex = 104
        '
        'btnDAddress
        '
        Me.btnDAddress.Location = New System.Drawing.Point(527, 29)
        Me.btnDAddress.Name = "btnDAddress"
        Me.btnDAddress.Size = New System.Drawing.Size(54, 23)
        Me.btnDAddress.TabIndex = 105
        Me.btnDAddress.Text = "Default"
        Me.btnDAddress.UseVisualStyleBackColor = True
        '
        'chkBLabName
        '
        Me.chkBLabName.AutoSize = True
        Me.chkBLabName.BackColor = System.Drawing.Color.White
        Me.chkBLabName.Enabled = False
        Me.chkBLabName.Location = New System.Drawing.Point(325, 9)
        Me.chkBLabName.Name = "chkBLabName"
        Me.chkBLabName.Size = New System.Drawing.Size(15, 14)
        Me.chkBLabName.TabIndex = 106
        Me.chkBLabName.UseVisualStyleBackColor = False
        '
        'chkULabName
        '
        Me.chkULabName.AutoSize = True
        Me.chkULabName.BackColor = System.Drawing.Color.White
        Me.chkULabName.Enabled = False
        Me.chkULabName.Location = New System.Drawing.Point(359, 9)
        Me.chkULabName.Name = "chkULabName"
        Me.chkULabName.Size = New System.Drawing.Size(15, 14)
        Me.chkULabName.TabIndex = 107
        Me.chkULabName.UseVisualStyleBackColor = False
        '
        'chkILabName
        '
        Me.chkILabName.AutoSize = True
        Me.chkILabName.BackColor = System.Drawing.Color.White
        Me.chkILabName.Enabled = False
        Me.chkILabName.Location = New System.Drawing.Point(393, 9)
        Me.chkILabName.Name = "chkILabName"
        Me.chkILabName.Size = New System.Drawing.Size(15, 14)
        Me.chkILabName.TabIndex = 108
        Me.chkILabName.UseVisualStyleBackColor = False
        '
        'txtCLabName
        '
        Me.txtCLabName.BackColor = System.Drawing.Color.White
        Me.txtCLabName.Location = New System.Drawing.Point(421, 6)
        Me.txtCLabName.Name = "txtCLabName"
        Me.txtCLabName.ReadOnly = True
        Me.txtCLabName.Size = New System.Drawing.Size(28, 20)
        Me.txtCLabName.TabIndex = 109
        '
        'txtNLabName
        '
        Me.txtNLabName.BackColor = System.Drawing.Color.White
        Me.txtNLabName.Location = New System.Drawing.Point(124, 6)
        Me.txtNLabName.Name = "txtNLabName"
        Me.txtNLabName.ReadOnly = True
        Me.txtNLabName.Size = New System.Drawing.Size(146, 20)
        Me.txtNLabName.TabIndex = 110
        '
        'txtSLabName
        '
        Me.txtSLabName.BackColor = System.Drawing.Color.White
        Me.txtSLabName.Location = New System.Drawing.Point(275, 6)
        Me.txtSLabName.Name = "txtSLabName"
        Me.txtSLabName.ReadOnly = True
        Me.txtSLabName.Size = New System.Drawing.Size(35, 20)
        Me.txtSLabName.TabIndex = 111
        '
        'lblLabName
        '
        Me.lblLabName.Location = New System.Drawing.Point(27, 10)
        Me.lblLabName.Name = "lblLabName"
        Me.lblLabName.Size = New System.Drawing.Size(89, 13)
        Me.lblLabName.TabIndex = 112
        Me.lblLabName.Text = "Lab Name"
        Me.lblLabName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbALabName
        '
        Me.cmbALabName.FormattingEnabled = True
        Me.cmbALabName.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbALabName.Location = New System.Drawing.Point(456, 6)
        Me.cmbALabName.Name = "cmbALabName"
        Me.cmbALabName.Size = New System.Drawing.Size(65, 21)
        Me.cmbALabName.TabIndex = 113
        '
        'chkPhone
        '
        Me.chkPhone.AutoSize = True
        Me.chkPhone.Location = New System.Drawing.Point(6, 56)
        Me.chkPhone.Name = "chkPhone"
        Me.chkPhone.Size = New System.Drawing.Size(15, 14)
        Me.chkPhone.TabIndex = 117
        Me.chkPhone.UseVisualStyleBackColor = True
        '
        'btnDLabName
        '
        Me.btnDLabName.Location = New System.Drawing.Point(527, 5)
        Me.btnDLabName.Name = "btnDLabName"
        Me.btnDLabName.Size = New System.Drawing.Size(54, 23)
        Me.btnDLabName.TabIndex = 114
        Me.btnDLabName.Text = "Default"
        Me.btnDLabName.UseVisualStyleBackColor = True
        '
        'chkAddress
        '
        Me.chkAddress.AutoSize = True
        Me.chkAddress.Location = New System.Drawing.Point(6, 33)
        Me.chkAddress.Name = "chkAddress"
        Me.chkAddress.Size = New System.Drawing.Size(15, 14)
        Me.chkAddress.TabIndex = 116
        Me.chkAddress.UseVisualStyleBackColor = True
        '
        'cmbReportFormat
        '
        Me.cmbReportFormat.FormattingEnabled = True
        Me.cmbReportFormat.Location = New System.Drawing.Point(55, 23)
        Me.cmbReportFormat.Name = "cmbReportFormat"
        Me.cmbReportFormat.Size = New System.Drawing.Size(47, 21)
        Me.cmbReportFormat.TabIndex = 148
        '
        'pnlPageMargin
        '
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
        Me.pnlPageMargin.Location = New System.Drawing.Point(152, 393)
        Me.pnlPageMargin.Name = "pnlPageMargin"
        Me.pnlPageMargin.Size = New System.Drawing.Size(225, 116)
        Me.pnlPageMargin.TabIndex = 147
        Me.pnlPageMargin.Visible = False
        '
        'txtBottomMargin
        '
        Me.txtBottomMargin.BackColor = System.Drawing.Color.White
        Me.txtBottomMargin.Location = New System.Drawing.Point(166, 51)
        Me.txtBottomMargin.Name = "txtBottomMargin"
        Me.txtBottomMargin.Size = New System.Drawing.Size(32, 20)
        Me.txtBottomMargin.TabIndex = 156
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(111, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(46, 13)
        Me.Label12.TabIndex = 155
        Me.Label12.Text = "Bottom"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTopMargin
        '
        Me.txtTopMargin.BackColor = System.Drawing.Color.White
        Me.txtTopMargin.Location = New System.Drawing.Point(64, 51)
        Me.txtTopMargin.Name = "txtTopMargin"
        Me.txtTopMargin.Size = New System.Drawing.Size(32, 20)
        Me.txtTopMargin.TabIndex = 154
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(13, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 153
        Me.Label11.Text = "Top"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRightMargin
        '
        Me.txtRightMargin.BackColor = System.Drawing.Color.White
        Me.txtRightMargin.Location = New System.Drawing.Point(166, 24)
        Me.txtRightMargin.Name = "txtRightMargin"
        Me.txtRightMargin.Size = New System.Drawing.Size(32, 20)
        Me.txtRightMargin.TabIndex = 152
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(111, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 13)
        Me.Label10.TabIndex = 151
        Me.Label10.Text = "Right"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(13, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 13)
        Me.Label9.TabIndex = 150
        Me.Label9.Text = "Margin"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLeftMargin
        '
        Me.txtLeftMargin.BackColor = System.Drawing.Color.White
        Me.txtLeftMargin.Location = New System.Drawing.Point(64, 24)
        Me.txtLeftMargin.Name = "txtLeftMargin"
        Me.txtLeftMargin.Size = New System.Drawing.Size(32, 20)
        Me.txtLeftMargin.TabIndex = 149
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(13, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 148
        Me.Label8.Text = "Left"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(74, 82)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnMargin
        '
        Me.btnMargin.Location = New System.Drawing.Point(69, 455)
        Me.btnMargin.Name = "btnMargin"
        Me.btnMargin.Size = New System.Drawing.Size(75, 23)
        Me.btnMargin.TabIndex = 146
        Me.btnMargin.Text = "Margin"
        Me.btnMargin.UseVisualStyleBackColor = True
        '
        'btnHeaderImage
        '
        Me.btnHeaderImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHeaderImage.ForeColor = System.Drawing.Color.Navy
        Me.btnHeaderImage.Location = New System.Drawing.Point(476, 50)
        Me.btnHeaderImage.Name = "btnHeaderImage"
        Me.btnHeaderImage.Size = New System.Drawing.Size(157, 28)
        Me.btnHeaderImage.TabIndex = 10
        Me.btnHeaderImage.Text = "Header Image"
        Me.btnHeaderImage.UseVisualStyleBackColor = True
        '
        'chkBlankSpace
        '
        Me.chkBlankSpace.AutoSize = True
        Me.chkBlankSpace.Checked = True
        Me.chkBlankSpace.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBlankSpace.Location = New System.Drawing.Point(3, 290)
        Me.chkBlankSpace.Name = "chkBlankSpace"
        Me.chkBlankSpace.Size = New System.Drawing.Size(87, 17)
        Me.chkBlankSpace.TabIndex = 143
        Me.chkBlankSpace.Text = "Blank Space"
        Me.chkBlankSpace.UseVisualStyleBackColor = True
        '
        'lblDefaultPrinter
        '
        Me.lblDefaultPrinter.Location = New System.Drawing.Point(149, 429)
        Me.lblDefaultPrinter.Name = "lblDefaultPrinter"
        Me.lblDefaultPrinter.Size = New System.Drawing.Size(89, 13)
        Me.lblDefaultPrinter.TabIndex = 142
        Me.lblDefaultPrinter.Text = "Default Printer"
        Me.lblDefaultPrinter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPrinter
        '
        Me.cmbPrinter.FormattingEnabled = True
        Me.cmbPrinter.Location = New System.Drawing.Point(244, 425)
        Me.cmbPrinter.Name = "cmbPrinter"
        Me.cmbPrinter.Size = New System.Drawing.Size(261, 21)
        Me.cmbPrinter.TabIndex = 141
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(462, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 140
        Me.Label7.Text = "yyyyMMdd0000"
        '
        'txtPrefixLabNo
        '
        Me.txtPrefixLabNo.Location = New System.Drawing.Point(366, 24)
        Me.txtPrefixLabNo.Name = "txtPrefixLabNo"
        Me.txtPrefixLabNo.Size = New System.Drawing.Size(81, 20)
        Me.txtPrefixLabNo.TabIndex = 19
        '
        'chkSetAsDefault
        '
        Me.chkSetAsDefault.AutoSize = True
        Me.chkSetAsDefault.Location = New System.Drawing.Point(9, 49)
        Me.chkSetAsDefault.Name = "chkSetAsDefault"
        Me.chkSetAsDefault.Size = New System.Drawing.Size(94, 17)
        Me.chkSetAsDefault.TabIndex = 139
        Me.chkSetAsDefault.Text = "Set As Default"
        Me.chkSetAsDefault.UseVisualStyleBackColor = True
        '
        'lblNew
        '
        Me.lblNew.AutoSize = True
        Me.lblNew.BackColor = System.Drawing.Color.Green
        Me.lblNew.Location = New System.Drawing.Point(61, 7)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Size = New System.Drawing.Size(29, 13)
        Me.lblNew.TabIndex = 138
        Me.lblNew.Text = "New"
        Me.lblNew.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(349, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = ":"
        '
        'cmbBoxLine
        '
        Me.cmbBoxLine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxLine.FormattingEnabled = True
        Me.cmbBoxLine.Items.AddRange(New Object() {"Box", "Line"})
        Me.cmbBoxLine.Location = New System.Drawing.Point(124, 24)
        Me.cmbBoxLine.Name = "cmbBoxLine"
        Me.cmbBoxLine.Size = New System.Drawing.Size(73, 21)
        Me.cmbBoxLine.TabIndex = 137
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(274, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Prefix Lab No."
        '
        'rtbFooter4
        '
        Me.rtbFooter4.Location = New System.Drawing.Point(69, 373)
        Me.rtbFooter4.Multiline = False
        Me.rtbFooter4.Name = "rtbFooter4"
        Me.rtbFooter4.Size = New System.Drawing.Size(765, 20)
        Me.rtbFooter4.TabIndex = 134
        Me.rtbFooter4.Text = ""
        '
        'lblFormat
        '
        Me.lblFormat.Location = New System.Drawing.Point(3, 27)
        Me.lblFormat.Name = "lblFormat"
        Me.lblFormat.Size = New System.Drawing.Size(49, 13)
        Me.lblFormat.TabIndex = 135
        Me.lblFormat.Text = "Format  :"
        '
        'rtbFooter3
        '
        Me.rtbFooter3.Location = New System.Drawing.Point(69, 353)
        Me.rtbFooter3.Multiline = False
        Me.rtbFooter3.Name = "rtbFooter3"
        Me.rtbFooter3.Size = New System.Drawing.Size(765, 20)
        Me.rtbFooter3.TabIndex = 133
        Me.rtbFooter3.Text = ""
        '
        'rtbFooter2
        '
        Me.rtbFooter2.Location = New System.Drawing.Point(69, 333)
        Me.rtbFooter2.Multiline = False
        Me.rtbFooter2.Name = "rtbFooter2"
        Me.rtbFooter2.Size = New System.Drawing.Size(765, 20)
        Me.rtbFooter2.TabIndex = 132
        Me.rtbFooter2.Text = ""
        '
        'rtbFooter1
        '
        Me.rtbFooter1.Location = New System.Drawing.Point(69, 313)
        Me.rtbFooter1.Multiline = False
        Me.rtbFooter1.Name = "rtbFooter1"
        Me.rtbFooter1.Size = New System.Drawing.Size(765, 20)
        Me.rtbFooter1.TabIndex = 131
        Me.rtbFooter1.Text = ""
        '
        'rtbFooter5
        '
        Me.rtbFooter5.Location = New System.Drawing.Point(69, 393)
        Me.rtbFooter5.Multiline = False
        Me.rtbFooter5.Name = "rtbFooter5"
        Me.rtbFooter5.Size = New System.Drawing.Size(765, 20)
        Me.rtbFooter5.TabIndex = 130
        Me.rtbFooter5.Text = ""
        '
        'chkFooter5
        '
        Me.chkFooter5.AutoSize = True
        Me.chkFooter5.Location = New System.Drawing.Point(3, 396)
        Me.chkFooter5.Name = "chkFooter5"
        Me.chkFooter5.Size = New System.Drawing.Size(15, 14)
        Me.chkFooter5.TabIndex = 129
        Me.chkFooter5.UseVisualStyleBackColor = True
        '
        'lblFooter5
        '
        Me.lblFooter5.AutoSize = True
        Me.lblFooter5.Location = New System.Drawing.Point(18, 397)
        Me.lblFooter5.Name = "lblFooter5"
        Me.lblFooter5.Size = New System.Drawing.Size(46, 13)
        Me.lblFooter5.TabIndex = 127
        Me.lblFooter5.Text = "Footer 5"
        '
        'chkFooter4
        '
        Me.chkFooter4.AutoSize = True
        Me.chkFooter4.Location = New System.Drawing.Point(3, 376)
        Me.chkFooter4.Name = "chkFooter4"
        Me.chkFooter4.Size = New System.Drawing.Size(15, 14)
        Me.chkFooter4.TabIndex = 126
        Me.chkFooter4.UseVisualStyleBackColor = True
        '
        'lblFooter4
        '
        Me.lblFooter4.AutoSize = True
        Me.lblFooter4.Location = New System.Drawing.Point(18, 377)
        Me.lblFooter4.Name = "lblFooter4"
        Me.lblFooter4.Size = New System.Drawing.Size(46, 13)
        Me.lblFooter4.TabIndex = 124
        Me.lblFooter4.Text = "Footer 4"
        '
        'chkFooter3
        '
        Me.chkFooter3.AutoSize = True
        Me.chkFooter3.Location = New System.Drawing.Point(3, 356)
        Me.chkFooter3.Name = "chkFooter3"
        Me.chkFooter3.Size = New System.Drawing.Size(15, 14)
        Me.chkFooter3.TabIndex = 123
        Me.chkFooter3.UseVisualStyleBackColor = True
        '
        'lblFooter3
        '
        Me.lblFooter3.AutoSize = True
        Me.lblFooter3.Location = New System.Drawing.Point(18, 357)
        Me.lblFooter3.Name = "lblFooter3"
        Me.lblFooter3.Size = New System.Drawing.Size(46, 13)
        Me.lblFooter3.TabIndex = 121
        Me.lblFooter3.Text = "Footer 3"
        '
        'pnlMargin
        '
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
        '
        'lblPageMargin
        '
        Me.lblPageMargin.AutoSize = True
        Me.lblPageMargin.Location = New System.Drawing.Point(6, 8)
        Me.lblPageMargin.Name = "lblPageMargin"
        Me.lblPageMargin.Size = New System.Drawing.Size(67, 13)
        Me.lblPageMargin.TabIndex = 64
        Me.lblPageMargin.Text = "Page Margin"
        '
        'txtLeft
        '
        Me.txtLeft.BackColor = System.Drawing.Color.White
        Me.txtLeft.Location = New System.Drawing.Point(120, 4)
        Me.txtLeft.Name = "txtLeft"
        Me.txtLeft.Size = New System.Drawing.Size(35, 20)
        Me.txtLeft.TabIndex = 63
        '
        'lblLeft
        '
        Me.lblLeft.AutoSize = True
        Me.lblLeft.Location = New System.Drawing.Point(91, 8)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(25, 13)
        Me.lblLeft.TabIndex = 66
        Me.lblLeft.Text = "Left"
        '
        'lblTop
        '
        Me.lblTop.AutoSize = True
        Me.lblTop.Location = New System.Drawing.Point(162, 8)
        Me.lblTop.Name = "lblTop"
        Me.lblTop.Size = New System.Drawing.Size(26, 13)
        Me.lblTop.TabIndex = 67
        Me.lblTop.Text = "Top"
        '
        'txtTop
        '
        Me.txtTop.BackColor = System.Drawing.Color.White
        Me.txtTop.Location = New System.Drawing.Point(193, 4)
        Me.txtTop.Name = "txtTop"
        Me.txtTop.Size = New System.Drawing.Size(35, 20)
        Me.txtTop.TabIndex = 65
        '
        'txtHeight
        '
        Me.txtHeight.BackColor = System.Drawing.Color.White
        Me.txtHeight.Location = New System.Drawing.Point(306, 4)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(35, 20)
        Me.txtHeight.TabIndex = 68
        '
        'lblHeight
        '
        Me.lblHeight.AutoSize = True
        Me.lblHeight.Location = New System.Drawing.Point(258, 8)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(38, 13)
        Me.lblHeight.TabIndex = 69
        Me.lblHeight.Text = "Height"
        '
        'lblWidth
        '
        Me.lblWidth.AutoSize = True
        Me.lblWidth.Location = New System.Drawing.Point(347, 8)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(35, 13)
        Me.lblWidth.TabIndex = 72
        Me.lblWidth.Text = "Width"
        '
        'txtWidth
        '
        Me.txtWidth.BackColor = System.Drawing.Color.White
        Me.txtWidth.Location = New System.Drawing.Point(395, 4)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(35, 20)
        Me.txtWidth.TabIndex = 71
        '
        'btnDPageMargin
        '
        Me.btnDPageMargin.Location = New System.Drawing.Point(455, 3)
        Me.btnDPageMargin.Name = "btnDPageMargin"
        Me.btnDPageMargin.Size = New System.Drawing.Size(54, 23)
        Me.btnDPageMargin.TabIndex = 70
        Me.btnDPageMargin.Text = "Default"
        Me.btnDPageMargin.UseVisualStyleBackColor = True
        '
        'lblReportFormat
        '
        Me.lblReportFormat.AutoSize = True
        Me.lblReportFormat.Location = New System.Drawing.Point(294, 468)
        Me.lblReportFormat.Name = "lblReportFormat"
        Me.lblReportFormat.Size = New System.Drawing.Size(74, 13)
        Me.lblReportFormat.TabIndex = 119
        Me.lblReportFormat.Text = "Report Format"
        Me.lblReportFormat.Visible = False
        '
        'cmbFormat
        '
        Me.cmbFormat.FormattingEnabled = True
        Me.cmbFormat.Items.AddRange(New Object() {"Crystal Report", "HTML Report"})
        Me.cmbFormat.Location = New System.Drawing.Point(374, 466)
        Me.cmbFormat.Name = "cmbFormat"
        Me.cmbFormat.Size = New System.Drawing.Size(131, 21)
        Me.cmbFormat.TabIndex = 118
        Me.cmbFormat.Visible = False
        '
        'btnPageSetup
        '
        Me.btnPageSetup.Location = New System.Drawing.Point(69, 424)
        Me.btnPageSetup.Name = "btnPageSetup"
        Me.btnPageSetup.Size = New System.Drawing.Size(75, 23)
        Me.btnPageSetup.TabIndex = 88
        Me.btnPageSetup.Text = "Page Setup"
        Me.btnPageSetup.UseVisualStyleBackColor = True
        '
        'grpUpload
        '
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
        '
        'chkUploadMessage
        '
        Me.chkUploadMessage.AutoSize = True
        Me.chkUploadMessage.Location = New System.Drawing.Point(267, 20)
        Me.chkUploadMessage.Name = "chkUploadMessage"
        Me.chkUploadMessage.Size = New System.Drawing.Size(203, 17)
        Me.chkUploadMessage.TabIndex = 3
        Me.chkUploadMessage.Text = "Display Message After Upload Report"
        Me.chkUploadMessage.UseVisualStyleBackColor = True
        '
        'rdbAutomatic
        '
        Me.rdbAutomatic.AutoSize = True
        Me.rdbAutomatic.Location = New System.Drawing.Point(71, 20)
        Me.rdbAutomatic.Name = "rdbAutomatic"
        Me.rdbAutomatic.Size = New System.Drawing.Size(72, 17)
        Me.rdbAutomatic.TabIndex = 2
        Me.rdbAutomatic.TabStop = True
        Me.rdbAutomatic.Text = "Automatic"
        Me.rdbAutomatic.UseVisualStyleBackColor = True
        '
        'rdbAsk
        '
        Me.rdbAsk.AutoSize = True
        Me.rdbAsk.Location = New System.Drawing.Point(159, 20)
        Me.rdbAsk.Name = "rdbAsk"
        Me.rdbAsk.Size = New System.Drawing.Size(92, 17)
        Me.rdbAsk.TabIndex = 1
        Me.rdbAsk.TabStop = True
        Me.rdbAsk.Text = "Ask Everytime"
        Me.rdbAsk.UseVisualStyleBackColor = True
        '
        'rdbNo
        '
        Me.rdbNo.AutoSize = True
        Me.rdbNo.Location = New System.Drawing.Point(16, 20)
        Me.rdbNo.Name = "rdbNo"
        Me.rdbNo.Size = New System.Drawing.Size(39, 17)
        Me.rdbNo.TabIndex = 0
        Me.rdbNo.TabStop = True
        Me.rdbNo.Text = "No"
        Me.rdbNo.UseVisualStyleBackColor = True
        '
        'chkFooter2
        '
        Me.chkFooter2.AutoSize = True
        Me.chkFooter2.Location = New System.Drawing.Point(3, 336)
        Me.chkFooter2.Name = "chkFooter2"
        Me.chkFooter2.Size = New System.Drawing.Size(15, 14)
        Me.chkFooter2.TabIndex = 87
        Me.chkFooter2.UseVisualStyleBackColor = True
        '
        'chkFooter1
        '
        Me.chkFooter1.AutoSize = True
        Me.chkFooter1.Location = New System.Drawing.Point(3, 316)
        Me.chkFooter1.Name = "chkFooter1"
        Me.chkFooter1.Size = New System.Drawing.Size(15, 14)
        Me.chkFooter1.TabIndex = 86
        Me.chkFooter1.UseVisualStyleBackColor = True
        '
        'btnDProfileName
        '
        Me.btnDProfileName.Location = New System.Drawing.Point(527, 125)
        Me.btnDProfileName.Name = "btnDProfileName"
        Me.btnDProfileName.Size = New System.Drawing.Size(54, 23)
        Me.btnDProfileName.TabIndex = 85
        Me.btnDProfileName.Text = "Default"
        Me.btnDProfileName.UseVisualStyleBackColor = True
        '
        'cmbAProfileName
        '
        Me.cmbAProfileName.FormattingEnabled = True
        Me.cmbAProfileName.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbAProfileName.Location = New System.Drawing.Point(456, 126)
        Me.cmbAProfileName.Name = "cmbAProfileName"
        Me.cmbAProfileName.Size = New System.Drawing.Size(65, 21)
        Me.cmbAProfileName.TabIndex = 84
        '
        'lblProfileName
        '
        Me.lblProfileName.Location = New System.Drawing.Point(27, 130)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(89, 13)
        Me.lblProfileName.TabIndex = 83
        Me.lblProfileName.Text = "Profile Name"
        Me.lblProfileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSProfileName
        '
        Me.txtSProfileName.BackColor = System.Drawing.Color.White
        Me.txtSProfileName.Location = New System.Drawing.Point(275, 126)
        Me.txtSProfileName.Name = "txtSProfileName"
        Me.txtSProfileName.ReadOnly = True
        Me.txtSProfileName.Size = New System.Drawing.Size(35, 20)
        Me.txtSProfileName.TabIndex = 82
        '
        'txtNProfileName
        '
        Me.txtNProfileName.BackColor = System.Drawing.Color.White
        Me.txtNProfileName.Location = New System.Drawing.Point(124, 126)
        Me.txtNProfileName.Name = "txtNProfileName"
        Me.txtNProfileName.ReadOnly = True
        Me.txtNProfileName.Size = New System.Drawing.Size(146, 20)
        Me.txtNProfileName.TabIndex = 81
        '
        'txtCProfileName
        '
        Me.txtCProfileName.BackColor = System.Drawing.Color.White
        Me.txtCProfileName.Location = New System.Drawing.Point(421, 126)
        Me.txtCProfileName.Name = "txtCProfileName"
        Me.txtCProfileName.ReadOnly = True
        Me.txtCProfileName.Size = New System.Drawing.Size(28, 20)
        Me.txtCProfileName.TabIndex = 80
        '
        'chkIProfileName
        '
        Me.chkIProfileName.AutoSize = True
        Me.chkIProfileName.BackColor = System.Drawing.Color.White
        Me.chkIProfileName.Enabled = False
        Me.chkIProfileName.Location = New System.Drawing.Point(393, 129)
        Me.chkIProfileName.Name = "chkIProfileName"
        Me.chkIProfileName.Size = New System.Drawing.Size(15, 14)
        Me.chkIProfileName.TabIndex = 79
        Me.chkIProfileName.UseVisualStyleBackColor = False
        '
        'chkUProfileName
        '
        Me.chkUProfileName.AutoSize = True
        Me.chkUProfileName.BackColor = System.Drawing.Color.White
        Me.chkUProfileName.Enabled = False
        Me.chkUProfileName.Location = New System.Drawing.Point(359, 129)
        Me.chkUProfileName.Name = "chkUProfileName"
        Me.chkUProfileName.Size = New System.Drawing.Size(15, 14)
        Me.chkUProfileName.TabIndex = 78
        Me.chkUProfileName.UseVisualStyleBackColor = False
        '
        'chkBProfileName
        '
        Me.chkBProfileName.AutoSize = True
        Me.chkBProfileName.BackColor = System.Drawing.Color.White
        Me.chkBProfileName.Enabled = False
        Me.chkBProfileName.Location = New System.Drawing.Point(325, 129)
        Me.chkBProfileName.Name = "chkBProfileName"
        Me.chkBProfileName.Size = New System.Drawing.Size(15, 14)
        Me.chkBProfileName.TabIndex = 77
        Me.chkBProfileName.UseVisualStyleBackColor = False
        '
        'lblFooter2
        '
        Me.lblFooter2.AutoSize = True
        Me.lblFooter2.Location = New System.Drawing.Point(18, 337)
        Me.lblFooter2.Name = "lblFooter2"
        Me.lblFooter2.Size = New System.Drawing.Size(46, 13)
        Me.lblFooter2.TabIndex = 74
        Me.lblFooter2.Text = "Footer 2"
        '
        'lblFooter1
        '
        Me.lblFooter1.AutoSize = True
        Me.lblFooter1.Location = New System.Drawing.Point(17, 317)
        Me.lblFooter1.Name = "lblFooter1"
        Me.lblFooter1.Size = New System.Drawing.Size(46, 13)
        Me.lblFooter1.TabIndex = 73
        Me.lblFooter1.Text = "Footer 1"
        '
        'btnDTestResultDiference
        '
        Me.btnDTestResultDiference.Location = New System.Drawing.Point(527, 242)
        Me.btnDTestResultDiference.Name = "btnDTestResultDiference"
        Me.btnDTestResultDiference.Size = New System.Drawing.Size(54, 23)
        Me.btnDTestResultDiference.TabIndex = 62
        Me.btnDTestResultDiference.Text = "Default"
        Me.btnDTestResultDiference.UseVisualStyleBackColor = True
        '
        'btnDTestName
        '
        Me.btnDTestName.Location = New System.Drawing.Point(527, 219)
        Me.btnDTestName.Name = "btnDTestName"
        Me.btnDTestName.Size = New System.Drawing.Size(54, 23)
        Me.btnDTestName.TabIndex = 61
        Me.btnDTestName.Text = "Default"
        Me.btnDTestName.UseVisualStyleBackColor = True
        '
        'btnDTestHeading
        '
        Me.btnDTestHeading.Location = New System.Drawing.Point(527, 195)
        Me.btnDTestHeading.Name = "btnDTestHeading"
        Me.btnDTestHeading.Size = New System.Drawing.Size(54, 23)
        Me.btnDTestHeading.TabIndex = 60
        Me.btnDTestHeading.Text = "Default"
        Me.btnDTestHeading.UseVisualStyleBackColor = True
        '
        'btnDSubGroupName
        '
        Me.btnDSubGroupName.Location = New System.Drawing.Point(527, 171)
        Me.btnDSubGroupName.Name = "btnDSubGroupName"
        Me.btnDSubGroupName.Size = New System.Drawing.Size(54, 23)
        Me.btnDSubGroupName.TabIndex = 59
        Me.btnDSubGroupName.Text = "Default"
        Me.btnDSubGroupName.UseVisualStyleBackColor = True
        '
        'btnDGroupName
        '
        Me.btnDGroupName.Location = New System.Drawing.Point(527, 148)
        Me.btnDGroupName.Name = "btnDGroupName"
        Me.btnDGroupName.Size = New System.Drawing.Size(54, 23)
        Me.btnDGroupName.TabIndex = 58
        Me.btnDGroupName.Text = "Default"
        Me.btnDGroupName.UseVisualStyleBackColor = True
        '
        'cmbAAbnormalValue
        '
        Me.cmbAAbnormalValue.FormattingEnabled = True
        Me.cmbAAbnormalValue.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbAAbnormalValue.Location = New System.Drawing.Point(455, 243)
        Me.cmbAAbnormalValue.Name = "cmbAAbnormalValue"
        Me.cmbAAbnormalValue.Size = New System.Drawing.Size(65, 21)
        Me.cmbAAbnormalValue.TabIndex = 54
        '
        'lblAbnormalValue
        '
        Me.lblAbnormalValue.Location = New System.Drawing.Point(27, 247)
        Me.lblAbnormalValue.Name = "lblAbnormalValue"
        Me.lblAbnormalValue.Size = New System.Drawing.Size(89, 13)
        Me.lblAbnormalValue.TabIndex = 53
        Me.lblAbnormalValue.Text = "Abnormal Value"
        Me.lblAbnormalValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSAbnormalValue
        '
        Me.txtSAbnormalValue.BackColor = System.Drawing.Color.White
        Me.txtSAbnormalValue.Location = New System.Drawing.Point(275, 243)
        Me.txtSAbnormalValue.Name = "txtSAbnormalValue"
        Me.txtSAbnormalValue.ReadOnly = True
        Me.txtSAbnormalValue.Size = New System.Drawing.Size(35, 20)
        Me.txtSAbnormalValue.TabIndex = 52
        '
        'txtNAbnormalValue
        '
        Me.txtNAbnormalValue.BackColor = System.Drawing.Color.White
        Me.txtNAbnormalValue.Location = New System.Drawing.Point(124, 243)
        Me.txtNAbnormalValue.Name = "txtNAbnormalValue"
        Me.txtNAbnormalValue.ReadOnly = True
        Me.txtNAbnormalValue.Size = New System.Drawing.Size(146, 20)
        Me.txtNAbnormalValue.TabIndex = 51
        '
        'txtCAbnormalValue
        '
        Me.txtCAbnormalValue.BackColor = System.Drawing.Color.White
        Me.txtCAbnormalValue.Location = New System.Drawing.Point(421, 243)
        Me.txtCAbnormalValue.Name = "txtCAbnormalValue"
        Me.txtCAbnormalValue.ReadOnly = True
        Me.txtCAbnormalValue.Size = New System.Drawing.Size(28, 20)
        Me.txtCAbnormalValue.TabIndex = 50
        '
        'chkIAbnormalValue
        '
        Me.chkIAbnormalValue.AutoSize = True
        Me.chkIAbnormalValue.BackColor = System.Drawing.Color.White
        Me.chkIAbnormalValue.Enabled = False
        Me.chkIAbnormalValue.Location = New System.Drawing.Point(393, 246)
        Me.chkIAbnormalValue.Name = "chkIAbnormalValue"
        Me.chkIAbnormalValue.Size = New System.Drawing.Size(15, 14)
        Me.chkIAbnormalValue.TabIndex = 49
        Me.chkIAbnormalValue.UseVisualStyleBackColor = False
        '
        'chkUAbnormalValue
        '
        Me.chkUAbnormalValue.AutoSize = True
        Me.chkUAbnormalValue.BackColor = System.Drawing.Color.White
        Me.chkUAbnormalValue.Enabled = False
        Me.chkUAbnormalValue.Location = New System.Drawing.Point(359, 246)
        Me.chkUAbnormalValue.Name = "chkUAbnormalValue"
        Me.chkUAbnormalValue.Size = New System.Drawing.Size(15, 14)
        Me.chkUAbnormalValue.TabIndex = 48
        Me.chkUAbnormalValue.UseVisualStyleBackColor = False
        '
        'chkBAbnormalValue
        '
        Me.chkBAbnormalValue.AutoSize = True
        Me.chkBAbnormalValue.BackColor = System.Drawing.Color.White
        Me.chkBAbnormalValue.Enabled = False
        Me.chkBAbnormalValue.Location = New System.Drawing.Point(325, 246)
        Me.chkBAbnormalValue.Name = "chkBAbnormalValue"
        Me.chkBAbnormalValue.Size = New System.Drawing.Size(15, 14)
        Me.chkBAbnormalValue.TabIndex = 47
        Me.chkBAbnormalValue.UseVisualStyleBackColor = False
        '
        'cmbATestName
        '
        Me.cmbATestName.FormattingEnabled = True
        Me.cmbATestName.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbATestName.Location = New System.Drawing.Point(455, 220)
        Me.cmbATestName.Name = "cmbATestName"
        Me.cmbATestName.Size = New System.Drawing.Size(65, 21)
        Me.cmbATestName.TabIndex = 46
        '
        'cmbATestHeading
        '
        Me.cmbATestHeading.FormattingEnabled = True
        Me.cmbATestHeading.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbATestHeading.Location = New System.Drawing.Point(455, 196)
        Me.cmbATestHeading.Name = "cmbATestHeading"
        Me.cmbATestHeading.Size = New System.Drawing.Size(65, 21)
        Me.cmbATestHeading.TabIndex = 45
        '
        'cmbASubGroupName
        '
        Me.cmbASubGroupName.FormattingEnabled = True
        Me.cmbASubGroupName.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbASubGroupName.Location = New System.Drawing.Point(455, 172)
        Me.cmbASubGroupName.Name = "cmbASubGroupName"
        Me.cmbASubGroupName.Size = New System.Drawing.Size(65, 21)
        Me.cmbASubGroupName.TabIndex = 44
        '
        'cmbAGroupName
        '
        Me.cmbAGroupName.FormattingEnabled = True
        Me.cmbAGroupName.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cmbAGroupName.Location = New System.Drawing.Point(456, 149)
        Me.cmbAGroupName.Name = "cmbAGroupName"
        Me.cmbAGroupName.Size = New System.Drawing.Size(65, 21)
        Me.cmbAGroupName.TabIndex = 43
        '
        'lblAlign
        '
        Me.lblAlign.Location = New System.Drawing.Point(456, 79)
        Me.lblAlign.Name = "lblAlign"
        Me.lblAlign.Size = New System.Drawing.Size(65, 31)
        Me.lblAlign.TabIndex = 42
        Me.lblAlign.Text = "Text Align"
        Me.lblAlign.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblTestName
        '
        Me.lblTestName.Location = New System.Drawing.Point(27, 224)
        Me.lblTestName.Name = "lblTestName"
        Me.lblTestName.Size = New System.Drawing.Size(89, 13)
        Me.lblTestName.TabIndex = 41
        Me.lblTestName.Text = "Test Name"
        Me.lblTestName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTestHeading
        '
        Me.lblTestHeading.Location = New System.Drawing.Point(27, 200)
        Me.lblTestHeading.Name = "lblTestHeading"
        Me.lblTestHeading.Size = New System.Drawing.Size(89, 13)
        Me.lblTestHeading.TabIndex = 40
        Me.lblTestHeading.Text = "Test Heading"
        Me.lblTestHeading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubGroupName
        '
        Me.lblSubGroupName.Location = New System.Drawing.Point(26, 176)
        Me.lblSubGroupName.Name = "lblSubGroupName"
        Me.lblSubGroupName.Size = New System.Drawing.Size(89, 13)
        Me.lblSubGroupName.TabIndex = 39
        Me.lblSubGroupName.Text = "Sub Group Name"
        Me.lblSubGroupName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGroupName
        '
        Me.lblGroupName.Location = New System.Drawing.Point(27, 153)
        Me.lblGroupName.Name = "lblGroupName"
        Me.lblGroupName.Size = New System.Drawing.Size(89, 13)
        Me.lblGroupName.TabIndex = 38
        Me.lblGroupName.Text = "Group Name"
        Me.lblGroupName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSTestName
        '
        Me.txtSTestName.BackColor = System.Drawing.Color.White
        Me.txtSTestName.Location = New System.Drawing.Point(275, 220)
        Me.txtSTestName.Name = "txtSTestName"
        Me.txtSTestName.ReadOnly = True
        Me.txtSTestName.Size = New System.Drawing.Size(35, 20)
        Me.txtSTestName.TabIndex = 37
        '
        'txtNTestName
        '
        Me.txtNTestName.BackColor = System.Drawing.Color.White
        Me.txtNTestName.Location = New System.Drawing.Point(124, 220)
        Me.txtNTestName.Name = "txtNTestName"
        Me.txtNTestName.ReadOnly = True
        Me.txtNTestName.Size = New System.Drawing.Size(146, 20)
        Me.txtNTestName.TabIndex = 36
        '
        'txtCTestName
        '
        Me.txtCTestName.BackColor = System.Drawing.Color.White
        Me.txtCTestName.Location = New System.Drawing.Point(421, 220)
        Me.txtCTestName.Name = "txtCTestName"
        Me.txtCTestName.ReadOnly = True
        Me.txtCTestName.Size = New System.Drawing.Size(28, 20)
        Me.txtCTestName.TabIndex = 35
        '
        'chkITestName
        '
        Me.chkITestName.AutoSize = True
        Me.chkITestName.BackColor = System.Drawing.Color.White
        Me.chkITestName.Enabled = False
        Me.chkITestName.Location = New System.Drawing.Point(393, 223)
        Me.chkITestName.Name = "chkITestName"
        Me.chkITestName.Size = New System.Drawing.Size(15, 14)
        Me.chkITestName.TabIndex = 34
        Me.chkITestName.UseVisualStyleBackColor = False
        '
        'chkUTestName
        '
        Me.chkUTestName.AutoSize = True
        Me.chkUTestName.BackColor = System.Drawing.Color.White
        Me.chkUTestName.Enabled = False
        Me.chkUTestName.Location = New System.Drawing.Point(359, 223)
        Me.chkUTestName.Name = "chkUTestName"
        Me.chkUTestName.Size = New System.Drawing.Size(15, 14)
        Me.chkUTestName.TabIndex = 33
        Me.chkUTestName.UseVisualStyleBackColor = False
        '
        'chkBTestName
        '
        Me.chkBTestName.AutoSize = True
        Me.chkBTestName.BackColor = System.Drawing.Color.White
        Me.chkBTestName.Enabled = False
        Me.chkBTestName.Location = New System.Drawing.Point(325, 223)
        Me.chkBTestName.Name = "chkBTestName"
        Me.chkBTestName.Size = New System.Drawing.Size(15, 14)
        Me.chkBTestName.TabIndex = 32
        Me.chkBTestName.UseVisualStyleBackColor = False
        '
        'txtSTestHeading
        '
        Me.txtSTestHeading.BackColor = System.Drawing.Color.White
        Me.txtSTestHeading.Location = New System.Drawing.Point(275, 196)
        Me.txtSTestHeading.Name = "txtSTestHeading"
        Me.txtSTestHeading.ReadOnly = True
        Me.txtSTestHeading.Size = New System.Drawing.Size(35, 20)
        Me.txtSTestHeading.TabIndex = 31
        '
        'txtNTestHeading
        '
        Me.txtNTestHeading.BackColor = System.Drawing.Color.White
        Me.txtNTestHeading.Location = New System.Drawing.Point(124, 196)
        Me.txtNTestHeading.Name = "txtNTestHeading"
        Me.txtNTestHeading.ReadOnly = True
        Me.txtNTestHeading.Size = New System.Drawing.Size(146, 20)
        Me.txtNTestHeading.TabIndex = 30
        '
        'txtCTestHeading
        '
        Me.txtCTestHeading.BackColor = System.Drawing.Color.White
        Me.txtCTestHeading.Location = New System.Drawing.Point(421, 196)
        Me.txtCTestHeading.Name = "txtCTestHeading"
        Me.txtCTestHeading.ReadOnly = True
        Me.txtCTestHeading.Size = New System.Drawing.Size(28, 20)
        Me.txtCTestHeading.TabIndex = 29
        '
        'chkITestHeading
        '
        Me.chkITestHeading.AutoSize = True
        Me.chkITestHeading.BackColor = System.Drawing.Color.White
        Me.chkITestHeading.Enabled = False
        Me.chkITestHeading.Location = New System.Drawing.Point(393, 199)
        Me.chkITestHeading.Name = "chkITestHeading"
        Me.chkITestHeading.Size = New System.Drawing.Size(15, 14)
        Me.chkITestHeading.TabIndex = 28
        Me.chkITestHeading.UseVisualStyleBackColor = False
        '
        'chkUTestHeading
        '
        Me.chkUTestHeading.AutoSize = True
        Me.chkUTestHeading.BackColor = System.Drawing.Color.White
        Me.chkUTestHeading.Enabled = False
        Me.chkUTestHeading.Location = New System.Drawing.Point(359, 199)
        Me.chkUTestHeading.Name = "chkUTestHeading"
        Me.chkUTestHeading.Size = New System.Drawing.Size(15, 14)
        Me.chkUTestHeading.TabIndex = 27
        Me.chkUTestHeading.UseVisualStyleBackColor = False
        '
        'chkBTestHeading
        '
        Me.chkBTestHeading.AutoSize = True
        Me.chkBTestHeading.BackColor = System.Drawing.Color.White
        Me.chkBTestHeading.Enabled = False
        Me.chkBTestHeading.Location = New System.Drawing.Point(325, 199)
        Me.chkBTestHeading.Name = "chkBTestHeading"
        Me.chkBTestHeading.Size = New System.Drawing.Size(15, 14)
        Me.chkBTestHeading.TabIndex = 26
        Me.chkBTestHeading.UseVisualStyleBackColor = False
        '
        'txtSSubGroupName
        '
        Me.txtSSubGroupName.BackColor = System.Drawing.Color.White
        Me.txtSSubGroupName.Location = New System.Drawing.Point(275, 172)
        Me.txtSSubGroupName.Name = "txtSSubGroupName"
        Me.txtSSubGroupName.ReadOnly = True
        Me.txtSSubGroupName.Size = New System.Drawing.Size(35, 20)
        Me.txtSSubGroupName.TabIndex = 25
        '
        'txtNSubGroupName
        '
        Me.txtNSubGroupName.BackColor = System.Drawing.Color.White
        Me.txtNSubGroupName.Location = New System.Drawing.Point(124, 172)
        Me.txtNSubGroupName.Name = "txtNSubGroupName"
        Me.txtNSubGroupName.ReadOnly = True
        Me.txtNSubGroupName.Size = New System.Drawing.Size(146, 20)
        Me.txtNSubGroupName.TabIndex = 24
        '
        'txtCSubGroupName
        '
        Me.txtCSubGroupName.BackColor = System.Drawing.Color.White
        Me.txtCSubGroupName.Location = New System.Drawing.Point(421, 172)
        Me.txtCSubGroupName.Name = "txtCSubGroupName"
        Me.txtCSubGroupName.ReadOnly = True
        Me.txtCSubGroupName.Size = New System.Drawing.Size(28, 20)
        Me.txtCSubGroupName.TabIndex = 23
        '
        'chkISubGroupName
        '
        Me.chkISubGroupName.AutoSize = True
        Me.chkISubGroupName.BackColor = System.Drawing.Color.White
        Me.chkISubGroupName.Enabled = False
        Me.chkISubGroupName.Location = New System.Drawing.Point(393, 175)
        Me.chkISubGroupName.Name = "chkISubGroupName"
        Me.chkISubGroupName.Size = New System.Drawing.Size(15, 14)
        Me.chkISubGroupName.TabIndex = 22
        Me.chkISubGroupName.UseVisualStyleBackColor = False
        '
        'chkUSubGroupName
        '
        Me.chkUSubGroupName.AutoSize = True
        Me.chkUSubGroupName.BackColor = System.Drawing.Color.White
        Me.chkUSubGroupName.Enabled = False
        Me.chkUSubGroupName.Location = New System.Drawing.Point(359, 175)
        Me.chkUSubGroupName.Name = "chkUSubGroupName"
        Me.chkUSubGroupName.Size = New System.Drawing.Size(15, 14)
        Me.chkUSubGroupName.TabIndex = 21
        Me.chkUSubGroupName.UseVisualStyleBackColor = False
        '
        'chkBSubGroupName
        '
        Me.chkBSubGroupName.AutoSize = True
        Me.chkBSubGroupName.BackColor = System.Drawing.Color.White
        Me.chkBSubGroupName.Enabled = False
        Me.chkBSubGroupName.Location = New System.Drawing.Point(325, 175)
        Me.chkBSubGroupName.Name = "chkBSubGroupName"
        Me.chkBSubGroupName.Size = New System.Drawing.Size(15, 14)
        Me.chkBSubGroupName.TabIndex = 20
        Me.chkBSubGroupName.UseVisualStyleBackColor = False
        '
        'txtSGroupName
        '
        Me.txtSGroupName.BackColor = System.Drawing.Color.White
        Me.txtSGroupName.Location = New System.Drawing.Point(275, 149)
        Me.txtSGroupName.Name = "txtSGroupName"
        Me.txtSGroupName.ReadOnly = True
        Me.txtSGroupName.Size = New System.Drawing.Size(35, 20)
        Me.txtSGroupName.TabIndex = 19
        '
        'txtNGroupname
        '
        Me.txtNGroupname.BackColor = System.Drawing.Color.White
        Me.txtNGroupname.Location = New System.Drawing.Point(124, 149)
        Me.txtNGroupname.Name = "txtNGroupname"
        Me.txtNGroupname.ReadOnly = True
        Me.txtNGroupname.Size = New System.Drawing.Size(146, 20)
        Me.txtNGroupname.TabIndex = 18
        '
        'txtCGroupName
        '
        Me.txtCGroupName.BackColor = System.Drawing.Color.White
        Me.txtCGroupName.Location = New System.Drawing.Point(421, 149)
        Me.txtCGroupName.Name = "txtCGroupName"
        Me.txtCGroupName.ReadOnly = True
        Me.txtCGroupName.Size = New System.Drawing.Size(28, 20)
        Me.txtCGroupName.TabIndex = 17
        '
        'chkIGroupName
        '
        Me.chkIGroupName.AutoSize = True
        Me.chkIGroupName.BackColor = System.Drawing.Color.White
        Me.chkIGroupName.Enabled = False
        Me.chkIGroupName.Location = New System.Drawing.Point(393, 152)
        Me.chkIGroupName.Name = "chkIGroupName"
        Me.chkIGroupName.Size = New System.Drawing.Size(15, 14)
        Me.chkIGroupName.TabIndex = 16
        Me.chkIGroupName.UseVisualStyleBackColor = False
        '
        'chkUGroupName
        '
        Me.chkUGroupName.AutoSize = True
        Me.chkUGroupName.BackColor = System.Drawing.Color.White
        Me.chkUGroupName.Enabled = False
        Me.chkUGroupName.Location = New System.Drawing.Point(359, 152)
        Me.chkUGroupName.Name = "chkUGroupName"
        Me.chkUGroupName.Size = New System.Drawing.Size(15, 14)
        Me.chkUGroupName.TabIndex = 15
        Me.chkUGroupName.UseVisualStyleBackColor = False
        '
        'chkBGroupName
        '
        Me.chkBGroupName.AutoSize = True
        Me.chkBGroupName.BackColor = System.Drawing.Color.White
        Me.chkBGroupName.Enabled = False
        Me.chkBGroupName.Location = New System.Drawing.Point(325, 152)
        Me.chkBGroupName.Name = "chkBGroupName"
        Me.chkBGroupName.Size = New System.Drawing.Size(15, 14)
        Me.chkBGroupName.TabIndex = 14
        Me.chkBGroupName.UseVisualStyleBackColor = False
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(421, 79)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(31, 31)
        Me.lblColor.TabIndex = 9
        Me.lblColor.Text = "Color"
        Me.lblColor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblItalic
        '
        Me.lblItalic.Location = New System.Drawing.Point(386, 79)
        Me.lblItalic.Name = "lblItalic"
        Me.lblItalic.Size = New System.Drawing.Size(29, 31)
        Me.lblItalic.TabIndex = 8
        Me.lblItalic.Text = "Italic"
        Me.lblItalic.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblUnderLine
        '
        Me.lblUnderLine.Location = New System.Drawing.Point(348, 79)
        Me.lblUnderLine.Name = "lblUnderLine"
        Me.lblUnderLine.Size = New System.Drawing.Size(36, 31)
        Me.lblUnderLine.TabIndex = 7
        Me.lblUnderLine.Text = "Under line"
        Me.lblUnderLine.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblBold
        '
        Me.lblBold.Location = New System.Drawing.Point(317, 79)
        Me.lblBold.Name = "lblBold"
        Me.lblBold.Size = New System.Drawing.Size(28, 31)
        Me.lblBold.TabIndex = 6
        Me.lblBold.Text = "Bold"
        Me.lblBold.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblFontSize
        '
        Me.lblFontSize.Location = New System.Drawing.Point(272, 79)
        Me.lblFontSize.Name = "lblFontSize"
        Me.lblFontSize.Size = New System.Drawing.Size(38, 31)
        Me.lblFontSize.TabIndex = 5
        Me.lblFontSize.Text = "Font Size"
        Me.lblFontSize.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblFontName
        '
        Me.lblFontName.Location = New System.Drawing.Point(124, 97)
        Me.lblFontName.Name = "lblFontName"
        Me.lblFontName.Size = New System.Drawing.Size(59, 13)
        Me.lblFontName.TabIndex = 4
        Me.lblFontName.Text = "Font Name"
        '
        'btnHeader
        '
        Me.btnHeader.Location = New System.Drawing.Point(124, 50)
        Me.btnHeader.Name = "btnHeader"
        Me.btnHeader.Size = New System.Drawing.Size(114, 23)
        Me.btnHeader.TabIndex = 145
        Me.btnHeader.Text = "Report Header"
        Me.btnHeader.UseVisualStyleBackColor = True
        '
        'chkPrintHighLow
        '
        Me.chkPrintHighLow.AutoSize = True
        Me.chkPrintHighLow.Checked = True
        Me.chkPrintHighLow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrintHighLow.Location = New System.Drawing.Point(29, 267)
        Me.chkPrintHighLow.Name = "chkPrintHighLow"
        Me.chkPrintHighLow.Size = New System.Drawing.Size(132, 17)
        Me.chkPrintHighLow.TabIndex = 149
        Me.chkPrintHighLow.Text = "Print High Low Symbol"
        Me.chkPrintHighLow.UseVisualStyleBackColor = True
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tbrFont
        '
        Me.tbrFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrFont.Image = CType(resources.GetObject("tbrFont.Image"), System.Drawing.Image)
        Me.tbrFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrFont.Name = "tbrFont"
        Me.tbrFont.Size = New System.Drawing.Size(23, 22)
        Me.tbrFont.Text = "Font"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tbrBold
        '
        Me.tbrBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrBold.Image = CType(resources.GetObject("tbrBold.Image"), System.Drawing.Image)
        Me.tbrBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrBold.Name = "tbrBold"
        Me.tbrBold.Size = New System.Drawing.Size(23, 22)
        Me.tbrBold.Text = "Bold"
        '
        'tbrItalic
        '
        Me.tbrItalic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrItalic.Image = CType(resources.GetObject("tbrItalic.Image"), System.Drawing.Image)
        Me.tbrItalic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrItalic.Name = "tbrItalic"
        Me.tbrItalic.Size = New System.Drawing.Size(23, 22)
        Me.tbrItalic.Text = "Italic"
        '
        'tbrUnderline
        '
        Me.tbrUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrUnderline.Image = CType(resources.GetObject("tbrUnderline.Image"), System.Drawing.Image)
        Me.tbrUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrUnderline.Name = "tbrUnderline"
        Me.tbrUnderline.Size = New System.Drawing.Size(23, 22)
        Me.tbrUnderline.Text = "Underline"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.tbrFont, Me.ToolStripSeparator2, Me.tbrColor, Me.ToolStripSeparator4, Me.tbrBold, Me.tbrItalic, Me.tbrUnderline, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(847, 25)
        Me.ToolStrip1.TabIndex = 28
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tbrColor
        '
        Me.tbrColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrColor.Image = CType(resources.GetObject("tbrColor.Image"), System.Drawing.Image)
        Me.tbrColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrColor.Name = "tbrColor"
        Me.tbrColor.Size = New System.Drawing.Size(40, 22)
        Me.tbrColor.Text = "Color"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(336, 557)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(54, 23)
        Me.btnDelete.TabIndex = 29
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ofdImage
        '
        Me.ofdImage.FileName = "Image File (.jpg)"
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Column1"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Column2"
        Me.DataColumn2.DataType = GetType(Object)
        '
        'frmPatientReportSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(847, 592)
        Me.Controls.Add(Me.pnlTestReport)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPatientReportSetting"
        Me.Text = "Patient Report Setting"
        Me.pnlTestReport.ResumeLayout(False)
        Me.pnlTestReport.PerformLayout()
        Me.pnlImage.ResumeLayout(False)
        CType(Me.picImageF01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImageH01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLocation.ResumeLayout(False)
        Me.grpLocation.PerformLayout()
        Me.grpSize.ResumeLayout(False)
        Me.grpSize.PerformLayout()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        Me.pnlPageMargin.ResumeLayout(False)
        Me.pnlPageMargin.PerformLayout()
        Me.pnlMargin.ResumeLayout(False)
        Me.pnlMargin.PerformLayout()
        Me.grpUpload.ResumeLayout(False)
        Me.grpUpload.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
