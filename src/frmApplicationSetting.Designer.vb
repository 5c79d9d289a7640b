<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApplicationSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmApplicationSetting))
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.pnlApplicationSetting = New System.Windows.Forms.Panel()
        Me.chkCollectionman = New System.Windows.Forms.CheckBox()
        Me.chkRateDisplay = New System.Windows.Forms.CheckBox()
        Me.cmbDoctorSortOrder = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.lblDoctorSortOrder = New System.Windows.Forms.Label()
        Me.chkNoNegativeCommission = New System.Windows.Forms.CheckBox()
        Me.chkAskDuePrint = New System.Windows.Forms.CheckBox()
        Me.chkShowPrintDialog = New System.Windows.Forms.CheckBox()
        Me.chkHighlight = New System.Windows.Forms.CheckBox()
        Me.chkSaveMessage = New System.Windows.Forms.CheckBox()
        Me.chkPaidAmount = New System.Windows.Forms.CheckBox()
        Me.chkPatientHistory = New System.Windows.Forms.CheckBox()
        Me.chkInvoiceNoRequire = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rdbInvoiceNoOnPrintedBill = New System.Windows.Forms.RadioButton()
        Me.rdbInvoiceNoOnEveryBill = New System.Windows.Forms.RadioButton()
        Me.lblInvoiceSeries = New System.Windows.Forms.Label()
        Me.lblInvoiceFormat = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbInvoiceNo = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtInvoiceNo = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkCollection = New System.Windows.Forms.CheckBox()
        Me.chkNoCommission = New System.Windows.Forms.CheckBox()
        Me.chkShowPreview = New System.Windows.Forms.CheckBox()
        Me.grpSaveButton = New System.Windows.Forms.GroupBox()
        Me.rdbSavePrint = New System.Windows.Forms.RadioButton()
        Me.rdbSave = New System.Windows.Forms.RadioButton()
        Me.chkNewProfile = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCommPort = New System.Windows.Forms.Label()
        Me.cmbPort = New System.Windows.Forms.ComboBox()
        Me.chkHematology = New System.Windows.Forms.CheckBox()
        Me.cmbProfileSortOrder = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblProfileSortOrder = New System.Windows.Forms.Label()
        Me.cmbLabNo = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblLabNo = New System.Windows.Forms.Label()
        Me.cmbChargeOn = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblChargesOn = New System.Windows.Forms.Label()
        Me.btnDefaultApplicationBackColor = New System.Windows.Forms.Button()
        Me.rdbBackColor = New System.Windows.Forms.RadioButton()
        Me.dlgColor = New System.Windows.Forms.ColorDialog()
        Me.dlgFont = New System.Windows.Forms.FontDialog()
        Me.dlgPageSetup = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrFont = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrBold = New System.Windows.Forms.ToolStripButton()
        Me.tbrItalic = New System.Windows.Forms.ToolStripButton()
        Me.tbrUnderline = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrColor = New System.Windows.Forms.ToolStripButton()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.pnlApplicationSetting.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpSaveButton.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(367, 557)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(54, 23)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(427, 557)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(54, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pnlApplicationSetting
        '
        Me.pnlApplicationSetting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlApplicationSetting.Controls.Add(Me.chkCollectionman)
        Me.pnlApplicationSetting.Controls.Add(Me.chkRateDisplay)
        Me.pnlApplicationSetting.Controls.Add(Me.cmbDoctorSortOrder)
        Me.pnlApplicationSetting.Controls.Add(Me.Label51)
        Me.pnlApplicationSetting.Controls.Add(Me.lblDoctorSortOrder)
        Me.pnlApplicationSetting.Controls.Add(Me.chkNoNegativeCommission)
        Me.pnlApplicationSetting.Controls.Add(Me.chkAskDuePrint)
        Me.pnlApplicationSetting.Controls.Add(Me.chkShowPrintDialog)
        Me.pnlApplicationSetting.Controls.Add(Me.chkHighlight)
        Me.pnlApplicationSetting.Controls.Add(Me.chkSaveMessage)
        Me.pnlApplicationSetting.Controls.Add(Me.chkPaidAmount)
        Me.pnlApplicationSetting.Controls.Add(Me.chkPatientHistory)
        Me.pnlApplicationSetting.Controls.Add(Me.chkInvoiceNoRequire)
        Me.pnlApplicationSetting.Controls.Add(Me.Panel2)
        Me.pnlApplicationSetting.Controls.Add(Me.chkCollection)
        Me.pnlApplicationSetting.Controls.Add(Me.chkNoCommission)
        Me.pnlApplicationSetting.Controls.Add(Me.chkShowPreview)
        Me.pnlApplicationSetting.Controls.Add(Me.grpSaveButton)
        Me.pnlApplicationSetting.Controls.Add(Me.chkNewProfile)
        Me.pnlApplicationSetting.Controls.Add(Me.Label4)
        Me.pnlApplicationSetting.Controls.Add(Me.lblCommPort)
        Me.pnlApplicationSetting.Controls.Add(Me.cmbPort)
        Me.pnlApplicationSetting.Controls.Add(Me.chkHematology)
        Me.pnlApplicationSetting.Controls.Add(Me.cmbProfileSortOrder)
        Me.pnlApplicationSetting.Controls.Add(Me.Label3)
        Me.pnlApplicationSetting.Controls.Add(Me.lblProfileSortOrder)
        Me.pnlApplicationSetting.Controls.Add(Me.cmbLabNo)
        Me.pnlApplicationSetting.Controls.Add(Me.Label2)
        Me.pnlApplicationSetting.Controls.Add(Me.lblLabNo)
        Me.pnlApplicationSetting.Controls.Add(Me.cmbChargeOn)
        Me.pnlApplicationSetting.Controls.Add(Me.Label1)
        Me.pnlApplicationSetting.Controls.Add(Me.lblChargesOn)
        Me.pnlApplicationSetting.Controls.Add(Me.btnDefaultApplicationBackColor)
        Me.pnlApplicationSetting.Controls.Add(Me.rdbBackColor)
        Me.pnlApplicationSetting.Location = New System.Drawing.Point(6, 32)
        Me.pnlApplicationSetting.Name = "pnlApplicationSetting"
        Me.pnlApplicationSetting.Size = New System.Drawing.Size(835, 523)
        Me.pnlApplicationSetting.TabIndex = 3
        '
        'chkCollectionman
        '
        Me.chkCollectionman.AutoSize = True
        Me.chkCollectionman.Location = New System.Drawing.Point(13, 236)
        Me.chkCollectionman.Name = "chkCollectionman"
        Me.chkCollectionman.Size = New System.Drawing.Size(153, 17)
        Me.chkCollectionman.TabIndex = 179
        Me.chkCollectionman.Text = "Show Collectionman Name"
        Me.chkCollectionman.UseVisualStyleBackColor = True
        '
        'chkRateDisplay
        '
        Me.chkRateDisplay.AutoSize = True
        Me.chkRateDisplay.Location = New System.Drawing.Point(13, 213)
        Me.chkRateDisplay.Name = "chkRateDisplay"
        Me.chkRateDisplay.Size = New System.Drawing.Size(187, 17)
        Me.chkRateDisplay.TabIndex = 178
        Me.chkRateDisplay.Text = "Rate Display While Test Selection"
        Me.chkRateDisplay.UseVisualStyleBackColor = True
        '
        'cmbDoctorSortOrder
        '
        Me.cmbDoctorSortOrder.FormattingEnabled = True
        Me.cmbDoctorSortOrder.Items.AddRange(New Object() {"Alphabatic", "Top Most Use on Top"})
        Me.cmbDoctorSortOrder.Location = New System.Drawing.Point(117, 140)
        Me.cmbDoctorSortOrder.Name = "cmbDoctorSortOrder"
        Me.cmbDoctorSortOrder.Size = New System.Drawing.Size(133, 21)
        Me.cmbDoctorSortOrder.TabIndex = 177
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(101, 145)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(10, 13)
        Me.Label51.TabIndex = 176
        Me.Label51.Text = ":"
        '
        'lblDoctorSortOrder
        '
        Me.lblDoctorSortOrder.AutoSize = True
        Me.lblDoctorSortOrder.Location = New System.Drawing.Point(13, 145)
        Me.lblDoctorSortOrder.Name = "lblDoctorSortOrder"
        Me.lblDoctorSortOrder.Size = New System.Drawing.Size(90, 13)
        Me.lblDoctorSortOrder.TabIndex = 175
        Me.lblDoctorSortOrder.Text = "Doctor Sort Order"
        '
        'chkNoNegativeCommission
        '
        Me.chkNoNegativeCommission.AutoSize = True
        Me.chkNoNegativeCommission.Location = New System.Drawing.Point(590, 190)
        Me.chkNoNegativeCommission.Name = "chkNoNegativeCommission"
        Me.chkNoNegativeCommission.Size = New System.Drawing.Size(225, 17)
        Me.chkNoNegativeCommission.TabIndex = 174
        Me.chkNoNegativeCommission.Text = "No Negative Commission if Lab Expenses "
        Me.chkNoNegativeCommission.UseVisualStyleBackColor = True
        '
        'chkAskDuePrint
        '
        Me.chkAskDuePrint.AutoSize = True
        Me.chkAskDuePrint.Location = New System.Drawing.Point(302, 282)
        Me.chkAskDuePrint.Name = "chkAskDuePrint"
        Me.chkAskDuePrint.Size = New System.Drawing.Size(175, 17)
        Me.chkAskDuePrint.TabIndex = 165
        Me.chkAskDuePrint.Text = "Ask to Print if Due Amount Exist"
        Me.chkAskDuePrint.UseVisualStyleBackColor = True
        '
        'chkShowPrintDialog
        '
        Me.chkShowPrintDialog.AutoSize = True
        Me.chkShowPrintDialog.Checked = True
        Me.chkShowPrintDialog.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowPrintDialog.Location = New System.Drawing.Point(302, 236)
        Me.chkShowPrintDialog.Name = "chkShowPrintDialog"
        Me.chkShowPrintDialog.Size = New System.Drawing.Size(116, 17)
        Me.chkShowPrintDialog.TabIndex = 164
        Me.chkShowPrintDialog.Text = "Show Print Dialoge"
        Me.chkShowPrintDialog.UseVisualStyleBackColor = True
        '
        'chkHighlight
        '
        Me.chkHighlight.AutoSize = True
        Me.chkHighlight.Location = New System.Drawing.Point(13, 282)
        Me.chkHighlight.Name = "chkHighlight"
        Me.chkHighlight.Size = New System.Drawing.Size(235, 17)
        Me.chkHighlight.TabIndex = 163
        Me.chkHighlight.Text = "Highlight Current Line In Patient Result Entry"
        Me.chkHighlight.UseVisualStyleBackColor = True
        '
        'chkSaveMessage
        '
        Me.chkSaveMessage.AutoSize = True
        Me.chkSaveMessage.Checked = True
        Me.chkSaveMessage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaveMessage.Location = New System.Drawing.Point(302, 259)
        Me.chkSaveMessage.Name = "chkSaveMessage"
        Me.chkSaveMessage.Size = New System.Drawing.Size(252, 17)
        Me.chkSaveMessage.TabIndex = 162
        Me.chkSaveMessage.Text = "Save/Update Message Require In Patient Entry"
        Me.chkSaveMessage.UseVisualStyleBackColor = True
        '
        'chkPaidAmount
        '
        Me.chkPaidAmount.AutoSize = True
        Me.chkPaidAmount.Location = New System.Drawing.Point(13, 259)
        Me.chkPaidAmount.Name = "chkPaidAmount"
        Me.chkPaidAmount.Size = New System.Drawing.Size(177, 17)
        Me.chkPaidAmount.TabIndex = 161
        Me.chkPaidAmount.Text = "Patient Entry With Paid Amount "
        Me.chkPaidAmount.UseVisualStyleBackColor = True
        '
        'chkPatientHistory
        '
        Me.chkPatientHistory.AutoSize = True
        Me.chkPatientHistory.Checked = True
        Me.chkPatientHistory.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPatientHistory.Location = New System.Drawing.Point(13, 190)
        Me.chkPatientHistory.Name = "chkPatientHistory"
        Me.chkPatientHistory.Size = New System.Drawing.Size(198, 17)
        Me.chkPatientHistory.TabIndex = 160
        Me.chkPatientHistory.Text = "Show Patient History in Patient Entry"
        Me.chkPatientHistory.UseVisualStyleBackColor = True
        '
        'chkInvoiceNoRequire
        '
        Me.chkInvoiceNoRequire.AutoSize = True
        Me.chkInvoiceNoRequire.Location = New System.Drawing.Point(255, 22)
        Me.chkInvoiceNoRequire.Name = "chkInvoiceNoRequire"
        Me.chkInvoiceNoRequire.Size = New System.Drawing.Size(121, 17)
        Me.chkInvoiceNoRequire.TabIndex = 157
        Me.chkInvoiceNoRequire.Text = "Invoice No. Require"
        Me.chkInvoiceNoRequire.UseVisualStyleBackColor = True
        '
        'Panel2
        '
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
        '
        'rdbInvoiceNoOnPrintedBill
        '
        Me.rdbInvoiceNoOnPrintedBill.AutoSize = True
        Me.rdbInvoiceNoOnPrintedBill.Location = New System.Drawing.Point(159, 9)
        Me.rdbInvoiceNoOnPrintedBill.Name = "rdbInvoiceNoOnPrintedBill"
        Me.rdbInvoiceNoOnPrintedBill.Size = New System.Drawing.Size(173, 17)
        Me.rdbInvoiceNoOnPrintedBill.TabIndex = 159
        Me.rdbInvoiceNoOnPrintedBill.TabStop = True
        Me.rdbInvoiceNoOnPrintedBill.Text = "Invoice No. On Printed Bill Only"
        Me.rdbInvoiceNoOnPrintedBill.UseVisualStyleBackColor = True
        '
        'rdbInvoiceNoOnEveryBill
        '
        Me.rdbInvoiceNoOnEveryBill.AutoSize = True
        Me.rdbInvoiceNoOnEveryBill.Location = New System.Drawing.Point(13, 9)
        Me.rdbInvoiceNoOnEveryBill.Name = "rdbInvoiceNoOnEveryBill"
        Me.rdbInvoiceNoOnEveryBill.Size = New System.Drawing.Size(143, 17)
        Me.rdbInvoiceNoOnEveryBill.TabIndex = 158
        Me.rdbInvoiceNoOnEveryBill.TabStop = True
        Me.rdbInvoiceNoOnEveryBill.Text = "Invoice No. On Every Bill"
        Me.rdbInvoiceNoOnEveryBill.UseVisualStyleBackColor = True
        '
        'lblInvoiceSeries
        '
        Me.lblInvoiceSeries.AutoSize = True
        Me.lblInvoiceSeries.Location = New System.Drawing.Point(13, 40)
        Me.lblInvoiceSeries.Name = "lblInvoiceSeries"
        Me.lblInvoiceSeries.Size = New System.Drawing.Size(94, 13)
        Me.lblInvoiceSeries.TabIndex = 156
        Me.lblInvoiceSeries.Text = "Invoice No. Series"
        '
        'lblInvoiceFormat
        '
        Me.lblInvoiceFormat.AutoSize = True
        Me.lblInvoiceFormat.Location = New System.Drawing.Point(13, 66)
        Me.lblInvoiceFormat.Name = "lblInvoiceFormat"
        Me.lblInvoiceFormat.Size = New System.Drawing.Size(77, 13)
        Me.lblInvoiceFormat.TabIndex = 155
        Me.lblInvoiceFormat.Text = "Invoice Format"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(109, 36)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(10, 13)
        Me.Label15.TabIndex = 154
        Me.Label15.Text = ":"
        '
        'cmbInvoiceNo
        '
        Me.cmbInvoiceNo.FormattingEnabled = True
        Me.cmbInvoiceNo.Items.AddRange(New Object() {"Single", "Datewise", "Monthwise"})
        Me.cmbInvoiceNo.Location = New System.Drawing.Point(126, 32)
        Me.cmbInvoiceNo.Name = "cmbInvoiceNo"
        Me.cmbInvoiceNo.Size = New System.Drawing.Size(98, 21)
        Me.cmbInvoiceNo.TabIndex = 153
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(232, 66)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 13)
        Me.Label13.TabIndex = 151
        Me.Label13.Text = "yyyyMMdd0000"
        '
        'txtInvoiceNo
        '
        Me.txtInvoiceNo.Location = New System.Drawing.Point(126, 62)
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.Size = New System.Drawing.Size(98, 20)
        Me.txtInvoiceNo.TabIndex = 150
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(109, 66)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(10, 13)
        Me.Label14.TabIndex = 149
        Me.Label14.Text = ":"
        '
        'chkCollection
        '
        Me.chkCollection.AutoSize = True
        Me.chkCollection.Location = New System.Drawing.Point(13, 167)
        Me.chkCollection.Name = "chkCollection"
        Me.chkCollection.Size = New System.Drawing.Size(215, 17)
        Me.chkCollection.TabIndex = 152
        Me.chkCollection.Text = "Show Collection Window On Main Page"
        Me.chkCollection.UseVisualStyleBackColor = True
        '
        'chkNoCommission
        '
        Me.chkNoCommission.AutoSize = True
        Me.chkNoCommission.Location = New System.Drawing.Point(590, 167)
        Me.chkNoCommission.Name = "chkNoCommission"
        Me.chkNoCommission.Size = New System.Drawing.Size(230, 17)
        Me.chkNoCommission.TabIndex = 20
        Me.chkNoCommission.Text = "No Commission if Discount Given to Patient"
        Me.chkNoCommission.UseVisualStyleBackColor = True
        '
        'chkShowPreview
        '
        Me.chkShowPreview.AutoSize = True
        Me.chkShowPreview.Checked = True
        Me.chkShowPreview.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowPreview.Location = New System.Drawing.Point(302, 213)
        Me.chkShowPreview.Name = "chkShowPreview"
        Me.chkShowPreview.Size = New System.Drawing.Size(94, 17)
        Me.chkShowPreview.TabIndex = 19
        Me.chkShowPreview.Text = "Show Preview"
        Me.chkShowPreview.UseVisualStyleBackColor = True
        '
        'grpSaveButton
        '
        Me.grpSaveButton.Controls.Add(Me.rdbSavePrint)
        Me.grpSaveButton.Controls.Add(Me.rdbSave)
        Me.grpSaveButton.Location = New System.Drawing.Point(302, 167)
        Me.grpSaveButton.Name = "grpSaveButton"
        Me.grpSaveButton.Size = New System.Drawing.Size(236, 42)
        Me.grpSaveButton.TabIndex = 18
        Me.grpSaveButton.TabStop = False
        Me.grpSaveButton.Text = "Test Save Button"
        '
        'rdbSavePrint
        '
        Me.rdbSavePrint.AutoSize = True
        Me.rdbSavePrint.Location = New System.Drawing.Point(122, 19)
        Me.rdbSavePrint.Name = "rdbSavePrint"
        Me.rdbSavePrint.Size = New System.Drawing.Size(83, 17)
        Me.rdbSavePrint.TabIndex = 1
        Me.rdbSavePrint.TabStop = True
        Me.rdbSavePrint.Text = "Save && Print"
        Me.rdbSavePrint.UseVisualStyleBackColor = True
        '
        'rdbSave
        '
        Me.rdbSave.AutoSize = True
        Me.rdbSave.Location = New System.Drawing.Point(44, 19)
        Me.rdbSave.Name = "rdbSave"
        Me.rdbSave.Size = New System.Drawing.Size(50, 17)
        Me.rdbSave.TabIndex = 0
        Me.rdbSave.TabStop = True
        Me.rdbSave.Text = "Save"
        Me.rdbSave.UseVisualStyleBackColor = True
        '
        'chkNewProfile
        '
        Me.chkNewProfile.AutoSize = True
        Me.chkNewProfile.Checked = True
        Me.chkNewProfile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNewProfile.Location = New System.Drawing.Point(302, 304)
        Me.chkNewProfile.Name = "chkNewProfile"
        Me.chkNewProfile.Size = New System.Drawing.Size(150, 17)
        Me.chkNewProfile.TabIndex = 17
        Me.chkNewProfile.Text = "New Profile On New Page"
        Me.chkNewProfile.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(97, 383)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = ":"
        '
        'lblCommPort
        '
        Me.lblCommPort.AutoSize = True
        Me.lblCommPort.Location = New System.Drawing.Point(13, 383)
        Me.lblCommPort.Name = "lblCommPort"
        Me.lblCommPort.Size = New System.Drawing.Size(58, 13)
        Me.lblCommPort.TabIndex = 15
        Me.lblCommPort.Text = "Comm Port"
        '
        'cmbPort
        '
        Me.cmbPort.Enabled = False
        Me.cmbPort.FormattingEnabled = True
        Me.cmbPort.Location = New System.Drawing.Point(113, 379)
        Me.cmbPort.Name = "cmbPort"
        Me.cmbPort.Size = New System.Drawing.Size(76, 21)
        Me.cmbPort.TabIndex = 14
        '
        'chkHematology
        '
        Me.chkHematology.AutoSize = True
        Me.chkHematology.Location = New System.Drawing.Point(13, 357)
        Me.chkHematology.Name = "chkHematology"
        Me.chkHematology.Size = New System.Drawing.Size(128, 17)
        Me.chkHematology.TabIndex = 11
        Me.chkHematology.Text = "Cell Counter Interface"
        Me.chkHematology.UseVisualStyleBackColor = True
        '
        'cmbProfileSortOrder
        '
        Me.cmbProfileSortOrder.FormattingEnabled = True
        Me.cmbProfileSortOrder.Items.AddRange(New Object() {"Alphabatic", "Top Most Use on Top"})
        Me.cmbProfileSortOrder.Location = New System.Drawing.Point(116, 111)
        Me.cmbProfileSortOrder.Name = "cmbProfileSortOrder"
        Me.cmbProfileSortOrder.Size = New System.Drawing.Size(133, 21)
        Me.cmbProfileSortOrder.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(100, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = ":"
        '
        'lblProfileSortOrder
        '
        Me.lblProfileSortOrder.AutoSize = True
        Me.lblProfileSortOrder.Location = New System.Drawing.Point(12, 116)
        Me.lblProfileSortOrder.Name = "lblProfileSortOrder"
        Me.lblProfileSortOrder.Size = New System.Drawing.Size(87, 13)
        Me.lblProfileSortOrder.TabIndex = 8
        Me.lblProfileSortOrder.Text = "Profile Sort Order"
        '
        'cmbLabNo
        '
        Me.cmbLabNo.FormattingEnabled = True
        Me.cmbLabNo.Items.AddRange(New Object() {"Single", "Datewise", "Monthwise"})
        Me.cmbLabNo.Location = New System.Drawing.Point(116, 81)
        Me.cmbLabNo.Name = "cmbLabNo"
        Me.cmbLabNo.Size = New System.Drawing.Size(133, 21)
        Me.cmbLabNo.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(100, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = ":"
        '
        'lblLabNo
        '
        Me.lblLabNo.AutoSize = True
        Me.lblLabNo.Location = New System.Drawing.Point(5, 86)
        Me.lblLabNo.Name = "lblLabNo"
        Me.lblLabNo.Size = New System.Drawing.Size(94, 13)
        Me.lblLabNo.TabIndex = 5
        Me.lblLabNo.Text = "Lab No. Series On"
        '
        'cmbChargeOn
        '
        Me.cmbChargeOn.Enabled = False
        Me.cmbChargeOn.FormattingEnabled = True
        Me.cmbChargeOn.Items.AddRange(New Object() {"Test Profile", "Test Group", "Test"})
        Me.cmbChargeOn.Location = New System.Drawing.Point(116, 51)
        Me.cmbChargeOn.Name = "cmbChargeOn"
        Me.cmbChargeOn.Size = New System.Drawing.Size(133, 21)
        Me.cmbChargeOn.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(100, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = ":"
        '
        'lblChargesOn
        '
        Me.lblChargesOn.AutoSize = True
        Me.lblChargesOn.Location = New System.Drawing.Point(41, 56)
        Me.lblChargesOn.Name = "lblChargesOn"
        Me.lblChargesOn.Size = New System.Drawing.Size(58, 13)
        Me.lblChargesOn.TabIndex = 2
        Me.lblChargesOn.Text = "Charge On"
        '
        'btnDefaultApplicationBackColor
        '
        Me.btnDefaultApplicationBackColor.Location = New System.Drawing.Point(116, 19)
        Me.btnDefaultApplicationBackColor.Name = "btnDefaultApplicationBackColor"
        Me.btnDefaultApplicationBackColor.Size = New System.Drawing.Size(75, 23)
        Me.btnDefaultApplicationBackColor.TabIndex = 1
        Me.btnDefaultApplicationBackColor.Text = "Default"
        Me.btnDefaultApplicationBackColor.UseVisualStyleBackColor = True
        '
        'rdbBackColor
        '
        Me.rdbBackColor.AutoSize = True
        Me.rdbBackColor.Location = New System.Drawing.Point(16, 22)
        Me.rdbBackColor.Name = "rdbBackColor"
        Me.rdbBackColor.Size = New System.Drawing.Size(77, 17)
        Me.rdbBackColor.TabIndex = 0
        Me.rdbBackColor.TabStop = True
        Me.rdbBackColor.Text = "Back Color"
        Me.rdbBackColor.UseVisualStyleBackColor = True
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
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'frmApplicationSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(847, 592)
        Me.Controls.Add(Me.pnlApplicationSetting)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmApplicationSetting"
        Me.Text = "Application Setting"
        Me.pnlApplicationSetting.ResumeLayout(False)
        Me.pnlApplicationSetting.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.grpSaveButton.ResumeLayout(False)
        Me.grpSaveButton.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents pnlApplicationSetting As System.Windows.Forms.Panel
    Friend WithEvents dlgColor As System.Windows.Forms.ColorDialog
    Friend WithEvents rdbBackColor As System.Windows.Forms.RadioButton
    Friend WithEvents btnDefaultApplicationBackColor As System.Windows.Forms.Button
    Friend WithEvents dlgFont As System.Windows.Forms.FontDialog
    Friend WithEvents cmbChargeOn As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblChargesOn As System.Windows.Forms.Label
    Friend WithEvents dlgPageSetup As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents cmbLabNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblLabNo As System.Windows.Forms.Label
    Friend WithEvents cmbProfileSortOrder As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblProfileSortOrder As System.Windows.Forms.Label
    Friend WithEvents chkHematology As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblCommPort As System.Windows.Forms.Label
    Friend WithEvents cmbPort As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrBold As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrItalic As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrUnderline As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkNewProfile As System.Windows.Forms.CheckBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents grpSaveButton As System.Windows.Forms.GroupBox
    Friend WithEvents rdbSavePrint As System.Windows.Forms.RadioButton
    Friend WithEvents rdbSave As System.Windows.Forms.RadioButton
    Friend WithEvents chkShowPreview As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoCommission As System.Windows.Forms.CheckBox
    Friend WithEvents chkCollection As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblInvoiceSeries As System.Windows.Forms.Label
    Friend WithEvents lblInvoiceFormat As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbInvoiceNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkInvoiceNoRequire As System.Windows.Forms.CheckBox
    Friend WithEvents rdbInvoiceNoOnPrintedBill As System.Windows.Forms.RadioButton
    Friend WithEvents rdbInvoiceNoOnEveryBill As System.Windows.Forms.RadioButton
    Friend WithEvents chkPatientHistory As System.Windows.Forms.CheckBox
    Friend WithEvents chkPaidAmount As System.Windows.Forms.CheckBox
    Friend WithEvents chkHighlight As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaveMessage As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowPrintDialog As System.Windows.Forms.CheckBox
    Friend WithEvents chkAskDuePrint As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoNegativeCommission As System.Windows.Forms.CheckBox
    Friend WithEvents cmbDoctorSortOrder As System.Windows.Forms.ComboBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents lblDoctorSortOrder As System.Windows.Forms.Label
    Friend WithEvents chkRateDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents chkCollectionman As System.Windows.Forms.CheckBox
End Class
