<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPatientBillSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatientBillSetting))
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.dlgColor = New System.Windows.Forms.ColorDialog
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
        Me.ToolStrip1.SuspendLayout()
        Me.pnlPatientBill.SuspendLayout()
        Me.pnlPaperSize.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(396, 559)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(54, 23)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(456, 559)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(54, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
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
        Me.btnDelete.Location = New System.Drawing.Point(336, 559)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(54, 23)
        Me.btnDelete.TabIndex = 29
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        Me.btnDelete.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'pnlPatientBill
        '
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
        Me.pnlPatientBill.Location = New System.Drawing.Point(4, 30)
        Me.pnlPatientBill.Name = "pnlPatientBill"
        Me.pnlPatientBill.Size = New System.Drawing.Size(838, 521)
        Me.pnlPatientBill.TabIndex = 30
        '
        'rtbBHeader4
        '
        Me.rtbBHeader4.Location = New System.Drawing.Point(72, 208)
        Me.rtbBHeader4.Multiline = False
        Me.rtbBHeader4.Name = "rtbBHeader4"
        Me.rtbBHeader4.Size = New System.Drawing.Size(765, 20)
        Me.rtbBHeader4.TabIndex = 190
        Me.rtbBHeader4.Text = ""
        '
        'rtbBHeader3
        '
        Me.rtbBHeader3.Location = New System.Drawing.Point(72, 188)
        Me.rtbBHeader3.Multiline = False
        Me.rtbBHeader3.Name = "rtbBHeader3"
        Me.rtbBHeader3.Size = New System.Drawing.Size(765, 20)
        Me.rtbBHeader3.TabIndex = 189
        Me.rtbBHeader3.Text = ""
        '
        'rtbBHeader2
        '
        Me.rtbBHeader2.Location = New System.Drawing.Point(72, 168)
        Me.rtbBHeader2.Multiline = False
        Me.rtbBHeader2.Name = "rtbBHeader2"
        Me.rtbBHeader2.Size = New System.Drawing.Size(765, 20)
        Me.rtbBHeader2.TabIndex = 188
        Me.rtbBHeader2.Text = ""
        '
        'rtbBHeader1
        '
        Me.rtbBHeader1.Location = New System.Drawing.Point(72, 148)
        Me.rtbBHeader1.Multiline = False
        Me.rtbBHeader1.Name = "rtbBHeader1"
        Me.rtbBHeader1.Size = New System.Drawing.Size(765, 20)
        Me.rtbBHeader1.TabIndex = 187
        Me.rtbBHeader1.Text = ""
        '
        'rtbBHeader5
        '
        Me.rtbBHeader5.Location = New System.Drawing.Point(72, 228)
        Me.rtbBHeader5.Multiline = False
        Me.rtbBHeader5.Name = "rtbBHeader5"
        Me.rtbBHeader5.Size = New System.Drawing.Size(765, 20)
        Me.rtbBHeader5.TabIndex = 186
        Me.rtbBHeader5.Text = ""
        '
        'chkBHeader5
        '
        Me.chkBHeader5.AutoSize = True
        Me.chkBHeader5.Location = New System.Drawing.Point(6, 231)
        Me.chkBHeader5.Name = "chkBHeader5"
        Me.chkBHeader5.Size = New System.Drawing.Size(15, 14)
        Me.chkBHeader5.TabIndex = 185
        Me.chkBHeader5.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(21, 232)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(51, 13)
        Me.Label42.TabIndex = 184
        Me.Label42.Text = "Header 5"
        '
        'chkBHeader4
        '
        Me.chkBHeader4.AutoSize = True
        Me.chkBHeader4.Location = New System.Drawing.Point(6, 211)
        Me.chkBHeader4.Name = "chkBHeader4"
        Me.chkBHeader4.Size = New System.Drawing.Size(15, 14)
        Me.chkBHeader4.TabIndex = 183
        Me.chkBHeader4.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(21, 212)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(51, 13)
        Me.Label43.TabIndex = 182
        Me.Label43.Text = "Header 4"
        '
        'chkBHeader3
        '
        Me.chkBHeader3.AutoSize = True
        Me.chkBHeader3.Location = New System.Drawing.Point(6, 191)
        Me.chkBHeader3.Name = "chkBHeader3"
        Me.chkBHeader3.Size = New System.Drawing.Size(15, 14)
        Me.chkBHeader3.TabIndex = 181
        Me.chkBHeader3.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(21, 192)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(51, 13)
        Me.Label44.TabIndex = 180
        Me.Label44.Text = "Header 3"
        '
        'chkBHeader2
        '
        Me.chkBHeader2.AutoSize = True
        Me.chkBHeader2.Location = New System.Drawing.Point(6, 171)
        Me.chkBHeader2.Name = "chkBHeader2"
        Me.chkBHeader2.Size = New System.Drawing.Size(15, 14)
        Me.chkBHeader2.TabIndex = 179
        Me.chkBHeader2.UseVisualStyleBackColor = True
        '
        'chkBHeader1
        '
        Me.chkBHeader1.AutoSize = True
        Me.chkBHeader1.Location = New System.Drawing.Point(6, 151)
        Me.chkBHeader1.Name = "chkBHeader1"
        Me.chkBHeader1.Size = New System.Drawing.Size(15, 14)
        Me.chkBHeader1.TabIndex = 178
        Me.chkBHeader1.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(21, 172)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(51, 13)
        Me.Label45.TabIndex = 177
        Me.Label45.Text = "Header 2"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(20, 152)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(51, 13)
        Me.Label46.TabIndex = 176
        Me.Label46.Text = "Header 1"
        '
        'chkHeader
        '
        Me.chkHeader.AutoSize = True
        Me.chkHeader.Location = New System.Drawing.Point(6, 118)
        Me.chkHeader.Name = "chkHeader"
        Me.chkHeader.Size = New System.Drawing.Size(61, 17)
        Me.chkHeader.TabIndex = 175
        Me.chkHeader.Text = "Header"
        Me.chkHeader.UseVisualStyleBackColor = True
        '
        'rtbBFooter4
        '
        Me.rtbBFooter4.Location = New System.Drawing.Point(72, 313)
        Me.rtbBFooter4.Multiline = False
        Me.rtbBFooter4.Name = "rtbBFooter4"
        Me.rtbBFooter4.Size = New System.Drawing.Size(765, 20)
        Me.rtbBFooter4.TabIndex = 174
        Me.rtbBFooter4.Text = ""
        '
        'rtbBFooter3
        '
        Me.rtbBFooter3.Location = New System.Drawing.Point(72, 293)
        Me.rtbBFooter3.Multiline = False
        Me.rtbBFooter3.Name = "rtbBFooter3"
        Me.rtbBFooter3.Size = New System.Drawing.Size(765, 20)
        Me.rtbBFooter3.TabIndex = 173
        Me.rtbBFooter3.Text = ""
        '
        'rtbBFooter2
        '
        Me.rtbBFooter2.Location = New System.Drawing.Point(72, 273)
        Me.rtbBFooter2.Multiline = False
        Me.rtbBFooter2.Name = "rtbBFooter2"
        Me.rtbBFooter2.Size = New System.Drawing.Size(765, 20)
        Me.rtbBFooter2.TabIndex = 172
        Me.rtbBFooter2.Text = ""
        '
        'rtbBFooter1
        '
        Me.rtbBFooter1.Location = New System.Drawing.Point(72, 253)
        Me.rtbBFooter1.Multiline = False
        Me.rtbBFooter1.Name = "rtbBFooter1"
        Me.rtbBFooter1.Size = New System.Drawing.Size(765, 20)
        Me.rtbBFooter1.TabIndex = 171
        Me.rtbBFooter1.Text = ""
        '
        'rtbBFooter5
        '
        Me.rtbBFooter5.Location = New System.Drawing.Point(72, 333)
        Me.rtbBFooter5.Multiline = False
        Me.rtbBFooter5.Name = "rtbBFooter5"
        Me.rtbBFooter5.Size = New System.Drawing.Size(765, 20)
        Me.rtbBFooter5.TabIndex = 170
        Me.rtbBFooter5.Text = ""
        '
        'chkBFooter5
        '
        Me.chkBFooter5.AutoSize = True
        Me.chkBFooter5.Location = New System.Drawing.Point(6, 336)
        Me.chkBFooter5.Name = "chkBFooter5"
        Me.chkBFooter5.Size = New System.Drawing.Size(15, 14)
        Me.chkBFooter5.TabIndex = 169
        Me.chkBFooter5.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(21, 337)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(46, 13)
        Me.Label37.TabIndex = 168
        Me.Label37.Text = "Footer 5"
        '
        'chkBFooter4
        '
        Me.chkBFooter4.AutoSize = True
        Me.chkBFooter4.Location = New System.Drawing.Point(6, 316)
        Me.chkBFooter4.Name = "chkBFooter4"
        Me.chkBFooter4.Size = New System.Drawing.Size(15, 14)
        Me.chkBFooter4.TabIndex = 167
        Me.chkBFooter4.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(21, 317)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(46, 13)
        Me.Label38.TabIndex = 166
        Me.Label38.Text = "Footer 4"
        '
        'chkBFooter3
        '
        Me.chkBFooter3.AutoSize = True
        Me.chkBFooter3.Location = New System.Drawing.Point(6, 296)
        Me.chkBFooter3.Name = "chkBFooter3"
        Me.chkBFooter3.Size = New System.Drawing.Size(15, 14)
        Me.chkBFooter3.TabIndex = 165
        Me.chkBFooter3.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(21, 297)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(46, 13)
        Me.Label39.TabIndex = 164
        Me.Label39.Text = "Footer 3"
        '
        'chkBFooter2
        '
        Me.chkBFooter2.AutoSize = True
        Me.chkBFooter2.Location = New System.Drawing.Point(6, 276)
        Me.chkBFooter2.Name = "chkBFooter2"
        Me.chkBFooter2.Size = New System.Drawing.Size(15, 14)
        Me.chkBFooter2.TabIndex = 163
        Me.chkBFooter2.UseVisualStyleBackColor = True
        '
        'chkBFooter1
        '
        Me.chkBFooter1.AutoSize = True
        Me.chkBFooter1.Location = New System.Drawing.Point(6, 256)
        Me.chkBFooter1.Name = "chkBFooter1"
        Me.chkBFooter1.Size = New System.Drawing.Size(15, 14)
        Me.chkBFooter1.TabIndex = 162
        Me.chkBFooter1.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(21, 277)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(46, 13)
        Me.Label40.TabIndex = 161
        Me.Label40.Text = "Footer 2"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(20, 257)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(46, 13)
        Me.Label41.TabIndex = 160
        Me.Label41.Text = "Footer 1"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 55)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(77, 13)
        Me.Label34.TabIndex = 159
        Me.Label34.Text = "Lab No. Series"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(225, 55)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(81, 13)
        Me.Label35.TabIndex = 158
        Me.Label35.Text = "yyyyMMdd0000"
        '
        'txtBillLabNo
        '
        Me.txtBillLabNo.Location = New System.Drawing.Point(119, 51)
        Me.txtBillLabNo.Name = "txtBillLabNo"
        Me.txtBillLabNo.Size = New System.Drawing.Size(98, 20)
        Me.txtBillLabNo.TabIndex = 157
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(102, 55)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(10, 13)
        Me.Label36.TabIndex = 156
        Me.Label36.Text = ":"
        '
        'cmbBillFormat
        '
        Me.cmbBillFormat.FormattingEnabled = True
        Me.cmbBillFormat.Location = New System.Drawing.Point(281, 26)
        Me.cmbBillFormat.Name = "cmbBillFormat"
        Me.cmbBillFormat.Size = New System.Drawing.Size(44, 21)
        Me.cmbBillFormat.TabIndex = 155
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(168, 29)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(102, 16)
        Me.Label16.TabIndex = 154
        Me.Label16.Text = "Default Bill Format :"
        '
        'pnlPaperSize
        '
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
        '
        'btnPageSizeOk
        '
        Me.btnPageSizeOk.Location = New System.Drawing.Point(92, 52)
        Me.btnPageSizeOk.Name = "btnPageSizeOk"
        Me.btnPageSizeOk.Size = New System.Drawing.Size(75, 23)
        Me.btnPageSizeOk.TabIndex = 162
        Me.btnPageSizeOk.Text = "Ok"
        Me.btnPageSizeOk.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(141, 27)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(10, 13)
        Me.Label33.TabIndex = 161
        Me.Label33.Text = ":"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(45, 25)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(10, 13)
        Me.Label32.TabIndex = 160
        Me.Label32.Text = ":"
        '
        'txtPageHeight
        '
        Me.txtPageHeight.BackColor = System.Drawing.Color.White
        Me.txtPageHeight.Location = New System.Drawing.Point(156, 23)
        Me.txtPageHeight.Name = "txtPageHeight"
        Me.txtPageHeight.Size = New System.Drawing.Size(32, 20)
        Me.txtPageHeight.TabIndex = 159
        '
        'txtPageWidth
        '
        Me.txtPageWidth.BackColor = System.Drawing.Color.White
        Me.txtPageWidth.Location = New System.Drawing.Point(59, 23)
        Me.txtPageWidth.Name = "txtPageWidth"
        Me.txtPageWidth.Size = New System.Drawing.Size(32, 20)
        Me.txtPageWidth.TabIndex = 158
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(100, 27)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(38, 13)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Height"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(4, 27)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(35, 13)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Width"
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.Location = New System.Drawing.Point(4, 4)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(94, 13)
        Me.lblSize.TabIndex = 0
        Me.lblSize.Text = "Paper Size In Inch"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(684, 389)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(10, 13)
        Me.Label25.TabIndex = 152
        Me.Label25.Text = ":"
        Me.Label25.Visible = False
        '
        'lblPaperSize
        '
        Me.lblPaperSize.AutoSize = True
        Me.lblPaperSize.Location = New System.Drawing.Point(624, 389)
        Me.lblPaperSize.Name = "lblPaperSize"
        Me.lblPaperSize.Size = New System.Drawing.Size(58, 13)
        Me.lblPaperSize.TabIndex = 151
        Me.lblPaperSize.Text = "Paper Size"
        Me.lblPaperSize.Visible = False
        '
        'ComboPaperSize
        '
        Me.ComboPaperSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaperSize.FormattingEnabled = True
        Me.ComboPaperSize.Location = New System.Drawing.Point(699, 386)
        Me.ComboPaperSize.Name = "ComboPaperSize"
        Me.ComboPaperSize.Size = New System.Drawing.Size(121, 21)
        Me.ComboPaperSize.TabIndex = 150
        Me.ComboPaperSize.Visible = False
        '
        'Panel1
        '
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
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(195, 60)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(10, 13)
        Me.Label31.TabIndex = 161
        Me.Label31.Text = ":"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(195, 30)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(10, 13)
        Me.Label30.TabIndex = 160
        Me.Label30.Text = ":"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(48, 60)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(10, 13)
        Me.Label29.TabIndex = 159
        Me.Label29.Text = ":"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(48, 30)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(10, 13)
        Me.Label28.TabIndex = 158
        Me.Label28.Text = ":"
        '
        'btnBillMargin
        '
        Me.btnBillMargin.Location = New System.Drawing.Point(92, 79)
        Me.btnBillMargin.Name = "btnBillMargin"
        Me.btnBillMargin.Size = New System.Drawing.Size(75, 23)
        Me.btnBillMargin.TabIndex = 157
        Me.btnBillMargin.Text = "Ok"
        Me.btnBillMargin.UseVisualStyleBackColor = True
        Me.btnBillMargin.Visible = False
        '
        'txtPBBottom
        '
        Me.txtPBBottom.BackColor = System.Drawing.Color.White
        Me.txtPBBottom.Location = New System.Drawing.Point(209, 56)
        Me.txtPBBottom.Name = "txtPBBottom"
        Me.txtPBBottom.Size = New System.Drawing.Size(32, 20)
        Me.txtPBBottom.TabIndex = 156
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(149, 60)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 13)
        Me.Label18.TabIndex = 155
        Me.Label18.Text = "Bottom"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPBTop
        '
        Me.txtPBTop.BackColor = System.Drawing.Color.White
        Me.txtPBTop.Location = New System.Drawing.Point(64, 56)
        Me.txtPBTop.Name = "txtPBTop"
        Me.txtPBTop.Size = New System.Drawing.Size(32, 20)
        Me.txtPBTop.TabIndex = 154
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(13, 60)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(27, 13)
        Me.Label20.TabIndex = 153
        Me.Label20.Text = "Top"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPBRight
        '
        Me.txtPBRight.BackColor = System.Drawing.Color.White
        Me.txtPBRight.Location = New System.Drawing.Point(209, 26)
        Me.txtPBRight.Name = "txtPBRight"
        Me.txtPBRight.Size = New System.Drawing.Size(32, 20)
        Me.txtPBRight.TabIndex = 152
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(149, 30)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 13)
        Me.Label21.TabIndex = 151
        Me.Label21.Text = "Right"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(13, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(89, 13)
        Me.Label22.TabIndex = 150
        Me.Label22.Text = "Margin"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPBLeft
        '
        Me.txtPBLeft.BackColor = System.Drawing.Color.White
        Me.txtPBLeft.Location = New System.Drawing.Point(64, 26)
        Me.txtPBLeft.Name = "txtPBLeft"
        Me.txtPBLeft.Size = New System.Drawing.Size(32, 20)
        Me.txtPBLeft.TabIndex = 149
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(13, 30)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 13)
        Me.Label23.TabIndex = 148
        Me.Label23.Text = "Left"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(66, 30)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(10, 13)
        Me.Label24.TabIndex = 149
        Me.Label24.Text = ":"
        '
        'lblBillFmt
        '
        Me.lblBillFmt.AutoSize = True
        Me.lblBillFmt.Location = New System.Drawing.Point(6, 30)
        Me.lblBillFmt.Name = "lblBillFmt"
        Me.lblBillFmt.Size = New System.Drawing.Size(55, 13)
        Me.lblBillFmt.TabIndex = 1
        Me.lblBillFmt.Text = "Bill Format"
        '
        'cmbBillFmt
        '
        Me.cmbBillFmt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBillFmt.FormattingEnabled = True
        Me.cmbBillFmt.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.cmbBillFmt.Location = New System.Drawing.Point(80, 26)
        Me.cmbBillFmt.Name = "cmbBillFmt"
        Me.cmbBillFmt.Size = New System.Drawing.Size(44, 21)
        Me.cmbBillFmt.TabIndex = 0
        '
        'frmPatientBillSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(847, 592)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.pnlPatientBill)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPatientBillSetting"
        Me.Text = "Settings"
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
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dlgColor As System.Windows.Forms.ColorDialog
    Friend WithEvents dlgFont As System.Windows.Forms.FontDialog
    Friend WithEvents dlgPageSetup As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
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
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents pnlPatientBill As System.Windows.Forms.Panel
    Friend WithEvents lblBillFmt As System.Windows.Forms.Label
    Friend WithEvents cmbBillFmt As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtPBBottom As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtPBTop As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtPBRight As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtPBLeft As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnBillMargin As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblPaperSize As System.Windows.Forms.Label
    Friend WithEvents ComboPaperSize As System.Windows.Forms.ComboBox
    Friend WithEvents pnlPaperSize As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents txtPageHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtPageWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btnPageSizeOk As System.Windows.Forms.Button
    Friend WithEvents cmbBillFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtBillLabNo As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents rtbBFooter4 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbBFooter3 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbBFooter2 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbBFooter1 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbBFooter5 As System.Windows.Forms.RichTextBox
    Friend WithEvents chkBFooter5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents chkBFooter4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents chkBFooter3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents chkBFooter2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBFooter1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents chkHeader As System.Windows.Forms.CheckBox
    Friend WithEvents rtbBHeader4 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbBHeader3 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbBHeader2 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbBHeader1 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbBHeader5 As System.Windows.Forms.RichTextBox
    Friend WithEvents chkBHeader5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents chkBHeader4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents chkBHeader3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents chkBHeader2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBHeader1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
End Class
