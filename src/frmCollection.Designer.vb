<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCollection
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCollection))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PatientBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlCollection = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblCol = New System.Windows.Forms.Label()
        Me.btnCollection = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.lblPatientRegistered = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnPatientReport = New System.Windows.Forms.Button()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblCollection = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dgvCollection = New System.Windows.Forms.DataGridView()
        Me.PatientId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlusMinus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InvoiceNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CaseNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PatientName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReferenceName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnPatientEntry = New System.Windows.Forms.Button()
        Me.lblTotalPatient = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblPatientDetail = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.pnlCollection.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewEntryToolStripMenuItem, Me.EditEntryToolStripMenuItem, Me.PatientBillToolStripMenuItem, Me.ViewReportToolStripMenuItem, Me.PrintReportToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(138, 114)
        '
        'NewEntryToolStripMenuItem
        '
        Me.NewEntryToolStripMenuItem.Name = "NewEntryToolStripMenuItem"
        Me.NewEntryToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.NewEntryToolStripMenuItem.Text = "New Entry"
        '
        'EditEntryToolStripMenuItem
        '
        Me.EditEntryToolStripMenuItem.Name = "EditEntryToolStripMenuItem"
        Me.EditEntryToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.EditEntryToolStripMenuItem.Text = "Edit Entry"
        '
        'PatientBillToolStripMenuItem
        '
        Me.PatientBillToolStripMenuItem.Name = "PatientBillToolStripMenuItem"
        Me.PatientBillToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.PatientBillToolStripMenuItem.Text = "Patient Bill"
        '
        'ViewReportToolStripMenuItem
        '
        Me.ViewReportToolStripMenuItem.Name = "ViewReportToolStripMenuItem"
        Me.ViewReportToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.ViewReportToolStripMenuItem.Text = "View Report"
        '
        'PrintReportToolStripMenuItem
        '
        Me.PrintReportToolStripMenuItem.Name = "PrintReportToolStripMenuItem"
        Me.PrintReportToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.PrintReportToolStripMenuItem.Text = "Print Report"
        '
        'pnlCollection
        '
        Me.pnlCollection.BackColor = System.Drawing.SystemColors.Control
        Me.pnlCollection.BackgroundImage = My.Resources.Resources.wallpapers111
        Me.pnlCollection.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlCollection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCollection.Controls.Add(Me.Panel3)
        Me.pnlCollection.Controls.Add(Me.Label1)
        Me.pnlCollection.Controls.Add(Me.lblHelp)
        Me.pnlCollection.Controls.Add(Me.lblPatientRegistered)
        Me.pnlCollection.Controls.Add(Me.Panel1)
        Me.pnlCollection.Controls.Add(Me.lblTotal)
        Me.pnlCollection.Controls.Add(Me.lblCollection)
        Me.pnlCollection.Controls.Add(Me.dtpDate)
        Me.pnlCollection.Controls.Add(Me.Label3)
        Me.pnlCollection.Controls.Add(Me.dgvCollection)
        Me.pnlCollection.Controls.Add(Me.lblDate)
        Me.pnlCollection.Controls.Add(Me.Panel4)
        Me.pnlCollection.Controls.Add(Me.lblTotalPatient)
        Me.pnlCollection.Controls.Add(Me.Panel2)
        Me.pnlCollection.Location = New System.Drawing.Point(1, 1)
        Me.pnlCollection.Name = "pnlCollection"
        Me.pnlCollection.Size = New System.Drawing.Size(591, 595)
        Me.pnlCollection.TabIndex = 6
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = My.Resources.Resources._1
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblCol)
        Me.Panel3.Controls.Add(Me.btnCollection)
        Me.Panel3.Location = New System.Drawing.Point(396, 545)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(194, 49)
        Me.Panel3.TabIndex = 2
        '
        'lblCol
        '
        Me.lblCol.BackColor = System.Drawing.Color.Transparent
        Me.lblCol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCol.Font = New System.Drawing.Font("Courier New", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol.ForeColor = System.Drawing.Color.Crimson
        Me.lblCol.Location = New System.Drawing.Point(89, 12)
        Me.lblCol.Name = "lblCol"
        Me.lblCol.Size = New System.Drawing.Size(97, 25)
        Me.lblCol.TabIndex = 3
        Me.lblCol.Text = "Rs.0"
        Me.lblCol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCollection
        '
        Me.btnCollection.BackgroundImage = CType(resources.GetObject("btnCollection.BackgroundImage"), System.Drawing.Image)
        Me.btnCollection.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCollection.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCollection.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCollection.Location = New System.Drawing.Point(1, 1)
        Me.btnCollection.Name = "btnCollection"
        Me.btnCollection.Size = New System.Drawing.Size(190, 45)
        Me.btnCollection.TabIndex = 2
        Me.btnCollection.TabStop = False
        Me.btnCollection.Text = "Collection : "
        Me.btnCollection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCollection.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(-5, 526)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(596, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "{Ctrl+B} = Patient Bill, {Ctrl+V} = View Report, {Ctrl+P} = Print Report"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHelp
        '
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHelp.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.Location = New System.Drawing.Point(-5, 507)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(596, 20)
        Me.lblHelp.TabIndex = 7
        Me.lblHelp.Text = "{Ctrl+N} OR {F3} = New Entry, {Ctrl+E} OR {F4} = Edit Entry"
        Me.lblHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPatientRegistered
        '
        Me.lblPatientRegistered.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblPatientRegistered.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPatientRegistered.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPatientRegistered.Font = New System.Drawing.Font("Courier New", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatientRegistered.ForeColor = System.Drawing.Color.Firebrick
        Me.lblPatientRegistered.Image = My.Resources.Resources.BlueShadeBelow
        Me.lblPatientRegistered.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPatientRegistered.Location = New System.Drawing.Point(0, 0)
        Me.lblPatientRegistered.Name = "lblPatientRegistered"
        Me.lblPatientRegistered.Size = New System.Drawing.Size(589, 46)
        Me.lblPatientRegistered.TabIndex = 0
        Me.lblPatientRegistered.Text = "PATIENTS REGISTERED TODAY"
        Me.lblPatientRegistered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources._1
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnPatientReport)
        Me.Panel1.Location = New System.Drawing.Point(198, 545)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 49)
        Me.Panel1.TabIndex = 4
        '
        'btnPatientReport
        '
        Me.btnPatientReport.BackgroundImage = CType(resources.GetObject("btnPatientReport.BackgroundImage"), System.Drawing.Image)
        Me.btnPatientReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPatientReport.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPatientReport.ForeColor = System.Drawing.Color.Maroon
        Me.btnPatientReport.Location = New System.Drawing.Point(1, 1)
        Me.btnPatientReport.Name = "btnPatientReport"
        Me.btnPatientReport.Size = New System.Drawing.Size(195, 45)
        Me.btnPatientReport.TabIndex = 1
        Me.btnPatientReport.Text = "Patient Report"
        Me.btnPatientReport.UseVisualStyleBackColor = True
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblTotal.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTotal.ForeColor = System.Drawing.Color.Crimson
        Me.lblTotal.Location = New System.Drawing.Point(181, 56)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(17, 16)
        Me.lblTotal.TabIndex = 5
        Me.lblTotal.Text = "0"
        '
        'lblCollection
        '
        Me.lblCollection.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCollection.ForeColor = System.Drawing.Color.Maroon
        Me.lblCollection.Location = New System.Drawing.Point(200, 287)
        Me.lblCollection.Name = "lblCollection"
        Me.lblCollection.Size = New System.Drawing.Size(102, 27)
        Me.lblCollection.TabIndex = 1
        Me.lblCollection.Text = "0"
        Me.lblCollection.Visible = False
        '
        'dtpDate
        '
        ' Windows paints a transparent month background as white; Mono's calendar refuses a transparent colour.
        Me.dtpDate.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.Location = New System.Drawing.Point(478, 53)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(105, 23)
        Me.dtpDate.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(86, 287)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 27)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Collection : Rs."
        Me.Label3.Visible = False
        '
        'dgvCollection
        '
        Me.dgvCollection.AllowUserToAddRows = False
        Me.dgvCollection.AllowUserToDeleteRows = False
        Me.dgvCollection.AllowUserToResizeColumns = False
        Me.dgvCollection.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgvCollection.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCollection.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PatientId, Me.PlusMinus, Me.InvoiceNo, Me.CaseNo, Me.PatientName, Me.ReferenceName, Me.Amount})
        Me.dgvCollection.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgvCollection.Location = New System.Drawing.Point(2, 120)
        Me.dgvCollection.Name = "dgvCollection"
        Me.dgvCollection.ReadOnly = True
        Me.dgvCollection.RowHeadersVisible = False
        Me.dgvCollection.Size = New System.Drawing.Size(585, 385)
        Me.dgvCollection.TabIndex = 4
        '
        'PatientId
        '
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PatientId.DefaultCellStyle = DataGridViewCellStyle1
        Me.PatientId.HeaderText = "PatientId"
        Me.PatientId.Name = "PatientId"
        Me.PatientId.ReadOnly = True
        Me.PatientId.Visible = False
        '
        'PlusMinus
        '
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PlusMinus.DefaultCellStyle = DataGridViewCellStyle2
        Me.PlusMinus.HeaderText = ""
        Me.PlusMinus.Name = "PlusMinus"
        Me.PlusMinus.ReadOnly = True
        Me.PlusMinus.Width = 27
        '
        'InvoiceNo
        '
        Me.InvoiceNo.HeaderText = "Invoice No."
        Me.InvoiceNo.Name = "InvoiceNo"
        Me.InvoiceNo.ReadOnly = True
        Me.InvoiceNo.Width = 45
        '
        'CaseNo
        '
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CaseNo.DefaultCellStyle = DataGridViewCellStyle3
        Me.CaseNo.HeaderText = "Lab No."
        Me.CaseNo.Name = "CaseNo"
        Me.CaseNo.ReadOnly = True
        Me.CaseNo.Width = 60
        '
        'PatientName
        '
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PatientName.DefaultCellStyle = DataGridViewCellStyle4
        Me.PatientName.HeaderText = "Patient Name"
        Me.PatientName.Name = "PatientName"
        Me.PatientName.ReadOnly = True
        Me.PatientName.Width = 213
        '
        'ReferenceName
        '
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ReferenceName.DefaultCellStyle = DataGridViewCellStyle5
        Me.ReferenceName.HeaderText = "Reference By"
        Me.ReferenceName.Name = "ReferenceName"
        Me.ReferenceName.ReadOnly = True
        Me.ReferenceName.Width = 200
        '
        'Amount
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = Nothing
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Amount.DefaultCellStyle = DataGridViewCellStyle6
        Me.Amount.HeaderText = "Due Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.ReadOnly = True
        Me.Amount.Width = 67
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.Black
        Me.lblDate.Location = New System.Drawing.Point(329, 56)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(146, 16)
        Me.lblDate.TabIndex = 1
        Me.lblDate.Text = "REGISTERED DATE :"
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = My.Resources.Resources._1
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.btnPatientEntry)
        Me.Panel4.Location = New System.Drawing.Point(-1, 545)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(200, 49)
        Me.Panel4.TabIndex = 3
        '
        'btnPatientEntry
        '
        Me.btnPatientEntry.BackgroundImage = My.Resources.Resources._1
        Me.btnPatientEntry.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPatientEntry.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPatientEntry.ForeColor = System.Drawing.Color.Maroon
        Me.btnPatientEntry.Location = New System.Drawing.Point(1, 1)
        Me.btnPatientEntry.Name = "btnPatientEntry"
        Me.btnPatientEntry.Size = New System.Drawing.Size(196, 45)
        Me.btnPatientEntry.TabIndex = 0
        Me.btnPatientEntry.Text = "Patient Entry"
        Me.btnPatientEntry.UseVisualStyleBackColor = True
        '
        'lblTotalPatient
        '
        Me.lblTotalPatient.AutoSize = True
        Me.lblTotalPatient.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalPatient.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPatient.ForeColor = System.Drawing.Color.Black
        Me.lblTotalPatient.Location = New System.Drawing.Point(5, 56)
        Me.lblTotalPatient.Name = "lblTotalPatient"
        Me.lblTotalPatient.Size = New System.Drawing.Size(178, 16)
        Me.lblTotalPatient.TabIndex = 0
        Me.lblTotalPatient.Text = "PATIENTS REGISTERED :"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblPatientDetail)
        Me.Panel2.Location = New System.Drawing.Point(-2, 81)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(593, 36)
        Me.Panel2.TabIndex = 1
        '
        'lblPatientDetail
        '
        Me.lblPatientDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPatientDetail.Font = New System.Drawing.Font("Times New Roman", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatientDetail.ForeColor = System.Drawing.Color.Maroon
        Me.lblPatientDetail.Image = My.Resources.Resources.BlueShadeBelow
        Me.lblPatientDetail.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPatientDetail.Location = New System.Drawing.Point(-1, 2)
        Me.lblPatientDetail.Name = "lblPatientDetail"
        Me.lblPatientDetail.Size = New System.Drawing.Size(593, 36)
        Me.lblPatientDetail.TabIndex = 9
        Me.lblPatientDetail.Text = "Patient Details"
        Me.lblPatientDetail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmCollection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(593, 599)
        Me.Controls.Add(Me.pnlCollection)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCollection"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.pnlCollection.ResumeLayout(False)
        Me.pnlCollection.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvCollection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlCollection As System.Windows.Forms.Panel
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dgvCollection As System.Windows.Forms.DataGridView
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblTotalPatient As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblCollection As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblPatientRegistered As System.Windows.Forms.Label
    Friend WithEvents btnPatientEntry As System.Windows.Forms.Button
    Friend WithEvents btnPatientReport As System.Windows.Forms.Button
    Friend WithEvents btnCollection As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents NewEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PatientBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPatientDetail As System.Windows.Forms.Label
    Friend WithEvents lblCol As System.Windows.Forms.Label
    Friend WithEvents PatientId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlusMinus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CaseNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PatientName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReferenceName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
