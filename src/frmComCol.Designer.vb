<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComCol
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComCol))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.lblDoctorName = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.pnlOption = New System.Windows.Forms.Panel()
        Me.chkDueAmount = New System.Windows.Forms.CheckBox()
        Me.lblPercentage = New System.Windows.Forms.Label()
        Me.txtPercentage = New System.Windows.Forms.TextBox()
        Me.rdbTotalProfit = New System.Windows.Forms.RadioButton()
        Me.rdbTotalCharge = New System.Windows.Forms.RadioButton()
        Me.pnlButton = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.chkReferencewise = New System.Windows.Forms.CheckBox()
        Me.chkPageBreak = New System.Windows.Forms.CheckBox()
        Me.chkDoctorCharge = New System.Windows.Forms.CheckBox()
        Me.chkPrintDueAmount = New System.Windows.Forms.CheckBox()
        Me.chkDateWise = New System.Windows.Forms.CheckBox()
        Me.grdDoctorName = New Laboratory.gridtxt1()
        Me.pnlOption.SuspendLayout()
        Me.pnlButton.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.BackgroundImage = My.Resources.Resources._1
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnClose.Location = New System.Drawing.Point(87, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 29)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Exit"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Location = New System.Drawing.Point(23, 97)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(59, 13)
        Me.lblFrom.TabIndex = 2
        Me.lblFrom.Text = "Date From "
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(136, 93)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(106, 20)
        Me.dtpFrom.TabIndex = 3
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Location = New System.Drawing.Point(248, 97)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(26, 13)
        Me.lblTo.TabIndex = 4
        Me.lblTo.Text = "To :"
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = "dd/MM/yyyy"
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(280, 93)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(103, 20)
        Me.dtpTo.TabIndex = 5
        '
        'lblDoctorName
        '
        Me.lblDoctorName.AutoSize = True
        Me.lblDoctorName.Location = New System.Drawing.Point(23, 70)
        Me.lblDoctorName.Name = "lblDoctorName"
        Me.lblDoctorName.Size = New System.Drawing.Size(91, 13)
        Me.lblDoctorName.TabIndex = 8
        Me.lblDoctorName.Text = "Reference  Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(118, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = ":"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(118, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = ":"
        '
        'btnShow
        '
        Me.btnShow.BackgroundImage = My.Resources.Resources._1
        Me.btnShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnShow.Location = New System.Drawing.Point(6, 2)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(75, 29)
        Me.btnShow.TabIndex = 12
        Me.btnShow.Text = "Show"
        Me.btnShow.UseVisualStyleBackColor = True
        '
        'pnlOption
        '
        Me.pnlOption.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOption.Controls.Add(Me.chkDueAmount)
        Me.pnlOption.Controls.Add(Me.lblPercentage)
        Me.pnlOption.Controls.Add(Me.txtPercentage)
        Me.pnlOption.Controls.Add(Me.rdbTotalProfit)
        Me.pnlOption.Controls.Add(Me.rdbTotalCharge)
        Me.pnlOption.Location = New System.Drawing.Point(12, 167)
        Me.pnlOption.Name = "pnlOption"
        Me.pnlOption.Size = New System.Drawing.Size(183, 62)
        Me.pnlOption.TabIndex = 16
        '
        'chkDueAmount
        '
        Me.chkDueAmount.AutoSize = True
        Me.chkDueAmount.Location = New System.Drawing.Point(14, 23)
        Me.chkDueAmount.Name = "chkDueAmount"
        Me.chkDueAmount.Size = New System.Drawing.Size(85, 17)
        Me.chkDueAmount.TabIndex = 14
        Me.chkDueAmount.Text = "Due Amount"
        Me.chkDueAmount.UseVisualStyleBackColor = True
        '
        'lblPercentage
        '
        Me.lblPercentage.AutoSize = True
        Me.lblPercentage.Location = New System.Drawing.Point(161, 23)
        Me.lblPercentage.Name = "lblPercentage"
        Me.lblPercentage.Size = New System.Drawing.Size(15, 13)
        Me.lblPercentage.TabIndex = 13
        Me.lblPercentage.Text = "%"
        '
        'txtPercentage
        '
        Me.txtPercentage.Location = New System.Drawing.Point(112, 20)
        Me.txtPercentage.Name = "txtPercentage"
        Me.txtPercentage.Size = New System.Drawing.Size(45, 20)
        Me.txtPercentage.TabIndex = 12
        '
        'rdbTotalProfit
        '
        Me.rdbTotalProfit.AutoSize = True
        Me.rdbTotalProfit.Location = New System.Drawing.Point(14, 37)
        Me.rdbTotalProfit.Name = "rdbTotalProfit"
        Me.rdbTotalProfit.Size = New System.Drawing.Size(76, 17)
        Me.rdbTotalProfit.TabIndex = 1
        Me.rdbTotalProfit.TabStop = True
        Me.rdbTotalProfit.Text = "Total Profit"
        Me.rdbTotalProfit.UseVisualStyleBackColor = True
        '
        'rdbTotalCharge
        '
        Me.rdbTotalCharge.AutoSize = True
        Me.rdbTotalCharge.Location = New System.Drawing.Point(14, 10)
        Me.rdbTotalCharge.Name = "rdbTotalCharge"
        Me.rdbTotalCharge.Size = New System.Drawing.Size(86, 17)
        Me.rdbTotalCharge.TabIndex = 0
        Me.rdbTotalCharge.TabStop = True
        Me.rdbTotalCharge.Text = "Total Charge"
        Me.rdbTotalCharge.UseVisualStyleBackColor = True
        '
        'pnlButton
        '
        Me.pnlButton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlButton.Controls.Add(Me.btnClose)
        Me.pnlButton.Controls.Add(Me.btnShow)
        Me.pnlButton.Location = New System.Drawing.Point(214, 195)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(169, 34)
        Me.pnlButton.TabIndex = 17
        '
        'lblTitle
        '
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Green
        Me.lblTitle.Location = New System.Drawing.Point(12, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(371, 48)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Label3"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkReferencewise
        '
        Me.chkReferencewise.AutoSize = True
        Me.chkReferencewise.Location = New System.Drawing.Point(215, 126)
        Me.chkReferencewise.Name = "chkReferencewise"
        Me.chkReferencewise.Size = New System.Drawing.Size(132, 17)
        Me.chkReferencewise.TabIndex = 15
        Me.chkReferencewise.Text = "Referencewise Report"
        Me.chkReferencewise.UseVisualStyleBackColor = True
        '
        'chkPageBreak
        '
        Me.chkPageBreak.AutoSize = True
        Me.chkPageBreak.Enabled = False
        Me.chkPageBreak.Location = New System.Drawing.Point(215, 149)
        Me.chkPageBreak.Name = "chkPageBreak"
        Me.chkPageBreak.Size = New System.Drawing.Size(171, 17)
        Me.chkPageBreak.TabIndex = 18
        Me.chkPageBreak.Text = "New Reference On New Page"
        Me.chkPageBreak.UseVisualStyleBackColor = True
        '
        'chkDoctorCharge
        '
        Me.chkDoctorCharge.AutoSize = True
        Me.chkDoctorCharge.Location = New System.Drawing.Point(23, 119)
        Me.chkDoctorCharge.Name = "chkDoctorCharge"
        Me.chkDoctorCharge.Size = New System.Drawing.Size(95, 17)
        Me.chkDoctorCharge.TabIndex = 19
        Me.chkDoctorCharge.Text = "Doctor Charge"
        Me.chkDoctorCharge.UseVisualStyleBackColor = True
        '
        'chkPrintDueAmount
        '
        Me.chkPrintDueAmount.AutoSize = True
        Me.chkPrintDueAmount.Location = New System.Drawing.Point(23, 142)
        Me.chkPrintDueAmount.Name = "chkPrintDueAmount"
        Me.chkPrintDueAmount.Size = New System.Drawing.Size(109, 17)
        Me.chkPrintDueAmount.TabIndex = 15
        Me.chkPrintDueAmount.Text = "Print Due Amount"
        Me.chkPrintDueAmount.UseVisualStyleBackColor = True
        '
        'chkDateWise
        '
        Me.chkDateWise.AutoSize = True
        Me.chkDateWise.Location = New System.Drawing.Point(215, 172)
        Me.chkDateWise.Name = "chkDateWise"
        Me.chkDateWise.Size = New System.Drawing.Size(105, 17)
        Me.chkDateWise.TabIndex = 20
        Me.chkDateWise.Text = "Datewise Report"
        Me.chkDateWise.UseVisualStyleBackColor = True
        '
        'grdDoctorName
        '
        Me.grdDoctorName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grdDoctorName.CheckValue = False
        Me.grdDoctorName.DbQuery = Nothing
        Me.grdDoctorName.HelpFrm = Nothing
        Me.grdDoctorName.Location = New System.Drawing.Point(136, 67)
        Me.grdDoctorName.Name = "grdDoctorName"
        Me.grdDoctorName.Size = New System.Drawing.Size(247, 21)
        Me.grdDoctorName.TabIndex = 11
        Me.grdDoctorName.TabNm = Nothing
        Me.grdDoctorName.TxtBkCo = System.Drawing.Color.Empty
        Me.grdDoctorName.TxtSeBkCo = System.Drawing.Color.Empty
        '
        'frmComCol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(394, 239)
        Me.Controls.Add(Me.grdDoctorName)
        Me.Controls.Add(Me.chkDateWise)
        Me.Controls.Add(Me.chkPrintDueAmount)
        Me.Controls.Add(Me.chkDoctorCharge)
        Me.Controls.Add(Me.chkPageBreak)
        Me.Controls.Add(Me.chkReferencewise)
        Me.Controls.Add(Me.lblDoctorName)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.pnlButton)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnlOption)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmComCol"
        Me.pnlOption.ResumeLayout(False)
        Me.pnlOption.PerformLayout()
        Me.pnlButton.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDoctorName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grdDoctorName As Laboratory.gridtxt1
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents pnlOption As System.Windows.Forms.Panel
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents rdbTotalProfit As System.Windows.Forms.RadioButton
    Friend WithEvents rdbTotalCharge As System.Windows.Forms.RadioButton
    Friend WithEvents txtPercentage As System.Windows.Forms.TextBox
    Friend WithEvents lblPercentage As System.Windows.Forms.Label
    Friend WithEvents chkDueAmount As System.Windows.Forms.CheckBox
    Friend WithEvents chkReferencewise As System.Windows.Forms.CheckBox
    Friend WithEvents chkPageBreak As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoctorCharge As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintDueAmount As System.Windows.Forms.CheckBox
    Friend WithEvents chkDateWise As System.Windows.Forms.CheckBox
End Class
