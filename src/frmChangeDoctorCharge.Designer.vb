<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeDoctorCharge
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChangeDoctorCharge))
    Me.btnClose = New System.Windows.Forms.Button
    Me.dgv1 = New System.Windows.Forms.DataGridView
    Me.lblFrom = New System.Windows.Forms.Label
    Me.dtpFrom = New System.Windows.Forms.DateTimePicker
    Me.lblTo = New System.Windows.Forms.Label
    Me.dtpTo = New System.Windows.Forms.DateTimePicker
    Me.lblDoctorName = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.btnShow = New System.Windows.Forms.Button
    Me.txtCharges = New System.Windows.Forms.TextBox
    Me.pnlOption = New System.Windows.Forms.Panel
    Me.chkDueAmount = New System.Windows.Forms.CheckBox
    Me.lblPercentage = New System.Windows.Forms.Label
    Me.txtPercentage = New System.Windows.Forms.TextBox
    Me.rdbTotalProfit = New System.Windows.Forms.RadioButton
    Me.rdbTotalCharge = New System.Windows.Forms.RadioButton
    Me.pnlButton = New System.Windows.Forms.Panel
    Me.btnSave = New System.Windows.Forms.Button
    Me.lblTitle = New System.Windows.Forms.Label
    Me.pnlImage = New System.Windows.Forms.Panel
    Me.dgv2 = New System.Windows.Forms.DataGridView
    Me.grdDoctorName = New Laboratory.gridtxt1
    CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlOption.SuspendLayout()
    Me.pnlButton.SuspendLayout()
    CType(Me.dgv2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'btnClose
    '
    Me.btnClose.BackgroundImage = My.Resources.Resources._1
    Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
    Me.btnClose.Location = New System.Drawing.Point(16, 84)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Size = New System.Drawing.Size(75, 29)
    Me.btnClose.TabIndex = 0
    Me.btnClose.Text = "Exit"
    Me.btnClose.UseVisualStyleBackColor = True
    '
    'dgv1
    '
    Me.dgv1.BackgroundColor = System.Drawing.Color.White
    Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgv1.Location = New System.Drawing.Point(3, 125)
    Me.dgv1.Name = "dgv1"
    Me.dgv1.Size = New System.Drawing.Size(784, 440)
    Me.dgv1.TabIndex = 1
    '
    'lblFrom
    '
    Me.lblFrom.AutoSize = True
    Me.lblFrom.Location = New System.Drawing.Point(118, 97)
    Me.lblFrom.Name = "lblFrom"
    Me.lblFrom.Size = New System.Drawing.Size(59, 13)
    Me.lblFrom.TabIndex = 2
    Me.lblFrom.Text = "Date From "
    '
    'dtpFrom
    '
    Me.dtpFrom.CustomFormat = "dd/MM/yyyy"
    Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtpFrom.Location = New System.Drawing.Point(231, 93)
    Me.dtpFrom.Name = "dtpFrom"
    Me.dtpFrom.Size = New System.Drawing.Size(87, 20)
    Me.dtpFrom.TabIndex = 3
    '
    'lblTo
    '
    Me.lblTo.AutoSize = True
    Me.lblTo.Location = New System.Drawing.Point(343, 97)
    Me.lblTo.Name = "lblTo"
    Me.lblTo.Size = New System.Drawing.Size(26, 13)
    Me.lblTo.TabIndex = 4
    Me.lblTo.Text = "To :"
    '
    'dtpTo
    '
    Me.dtpTo.CustomFormat = "dd/MM/yyyy"
    Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtpTo.Location = New System.Drawing.Point(380, 93)
    Me.dtpTo.Name = "dtpTo"
    Me.dtpTo.Size = New System.Drawing.Size(87, 20)
    Me.dtpTo.TabIndex = 5
    '
    'lblDoctorName
    '
    Me.lblDoctorName.AutoSize = True
    Me.lblDoctorName.Location = New System.Drawing.Point(118, 70)
    Me.lblDoctorName.Name = "lblDoctorName"
    Me.lblDoctorName.Size = New System.Drawing.Size(91, 13)
    Me.lblDoctorName.TabIndex = 8
    Me.lblDoctorName.Text = "Reference  Name"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(213, 97)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(10, 13)
    Me.Label1.TabIndex = 9
    Me.Label1.Text = ":"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(213, 70)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(10, 13)
    Me.Label2.TabIndex = 10
    Me.Label2.Text = ":"
    '
    'btnShow
    '
    Me.btnShow.BackgroundImage = My.Resources.Resources._1
    Me.btnShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
    Me.btnShow.Location = New System.Drawing.Point(16, 15)
    Me.btnShow.Name = "btnShow"
    Me.btnShow.Size = New System.Drawing.Size(75, 29)
    Me.btnShow.TabIndex = 12
    Me.btnShow.Text = "Show"
    Me.btnShow.UseVisualStyleBackColor = True
    '
    'txtCharges
    '
    Me.txtCharges.BackColor = System.Drawing.Color.Plum
    Me.txtCharges.Location = New System.Drawing.Point(596, 264)
    Me.txtCharges.Name = "txtCharges"
    Me.txtCharges.Size = New System.Drawing.Size(100, 20)
    Me.txtCharges.TabIndex = 13
    Me.txtCharges.Visible = False
    '
    'pnlOption
    '
    Me.pnlOption.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pnlOption.Controls.Add(Me.chkDueAmount)
    Me.pnlOption.Controls.Add(Me.lblPercentage)
    Me.pnlOption.Controls.Add(Me.txtPercentage)
    Me.pnlOption.Controls.Add(Me.rdbTotalProfit)
    Me.pnlOption.Controls.Add(Me.rdbTotalCharge)
    Me.pnlOption.Location = New System.Drawing.Point(478, 59)
    Me.pnlOption.Name = "pnlOption"
    Me.pnlOption.Size = New System.Drawing.Size(197, 62)
    Me.pnlOption.TabIndex = 16
    Me.pnlOption.Visible = False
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
    Me.lblPercentage.Location = New System.Drawing.Point(178, 23)
    Me.lblPercentage.Name = "lblPercentage"
    Me.lblPercentage.Size = New System.Drawing.Size(15, 13)
    Me.lblPercentage.TabIndex = 13
    Me.lblPercentage.Text = "%"
    '
    'txtPercentage
    '
    Me.txtPercentage.Location = New System.Drawing.Point(129, 20)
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
    Me.pnlButton.Controls.Add(Me.btnSave)
    Me.pnlButton.Controls.Add(Me.btnClose)
    Me.pnlButton.Controls.Add(Me.btnShow)
    Me.pnlButton.Location = New System.Drawing.Point(678, 4)
    Me.pnlButton.Name = "pnlButton"
    Me.pnlButton.Size = New System.Drawing.Size(109, 117)
    Me.pnlButton.TabIndex = 17
    '
    'btnSave
    '
    Me.btnSave.BackgroundImage = My.Resources.Resources._1
    Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
    Me.btnSave.Location = New System.Drawing.Point(16, 50)
    Me.btnSave.Name = "btnSave"
    Me.btnSave.Size = New System.Drawing.Size(75, 29)
    Me.btnSave.TabIndex = 14
    Me.btnSave.Text = "Save"
    Me.btnSave.UseVisualStyleBackColor = True
    '
    'lblTitle
    '
    Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblTitle.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTitle.ForeColor = System.Drawing.Color.Green
    Me.lblTitle.Location = New System.Drawing.Point(115, 4)
    Me.lblTitle.Name = "lblTitle"
    Me.lblTitle.Size = New System.Drawing.Size(560, 51)
    Me.lblTitle.TabIndex = 0
    Me.lblTitle.Text = "Label3"
    Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'pnlImage
    '
    Me.pnlImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pnlImage.Location = New System.Drawing.Point(3, 4)
    Me.pnlImage.Name = "pnlImage"
    Me.pnlImage.Size = New System.Drawing.Size(109, 117)
    Me.pnlImage.TabIndex = 18
    '
    'dgv2
    '
    Me.dgv2.BackgroundColor = System.Drawing.Color.White
    Me.dgv2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgv2.ColumnHeadersVisible = False
    Me.dgv2.Location = New System.Drawing.Point(3, 568)
    Me.dgv2.Name = "dgv2"
    Me.dgv2.ScrollBars = System.Windows.Forms.ScrollBars.None
    Me.dgv2.Size = New System.Drawing.Size(784, 25)
    Me.dgv2.TabIndex = 19
    '
    'grdDoctorName
    '
    Me.grdDoctorName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.grdDoctorName.CheckValue = False
    Me.grdDoctorName.DbQuery = Nothing
    Me.grdDoctorName.HelpFrm = Nothing
    Me.grdDoctorName.Location = New System.Drawing.Point(231, 63)
    Me.grdDoctorName.Name = "grdDoctorName"
    Me.grdDoctorName.Size = New System.Drawing.Size(236, 26)
    Me.grdDoctorName.TabIndex = 11
    Me.grdDoctorName.TabNm = Nothing
    Me.grdDoctorName.TxtBkCo = System.Drawing.Color.Empty
    Me.grdDoctorName.TxtSeBkCo = System.Drawing.Color.Empty
    '
    'frmChangeDoctorCharge
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = My.MySettings.Default.Color
    Me.ClientSize = New System.Drawing.Size(789, 596)
    Me.Controls.Add(Me.grdDoctorName)
    Me.Controls.Add(Me.dgv2)
    Me.Controls.Add(Me.lblDoctorName)
    Me.Controls.Add(Me.lblFrom)
    Me.Controls.Add(Me.pnlImage)
    Me.Controls.Add(Me.dtpFrom)
    Me.Controls.Add(Me.lblTo)
    Me.Controls.Add(Me.lblTitle)
    Me.Controls.Add(Me.dtpTo)
    Me.Controls.Add(Me.pnlButton)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.pnlOption)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.txtCharges)
    Me.Controls.Add(Me.dgv1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmChangeDoctorCharge"
    Me.Text = "Doctor Report"
    CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnlOption.ResumeLayout(False)
    Me.pnlOption.PerformLayout()
    Me.pnlButton.ResumeLayout(False)
    CType(Me.dgv2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents btnClose As System.Windows.Forms.Button
  Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
  Friend WithEvents lblFrom As System.Windows.Forms.Label
  Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
  Friend WithEvents lblTo As System.Windows.Forms.Label
  Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
  Friend WithEvents lblDoctorName As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents grdDoctorName As gridtxt1
  Friend WithEvents btnShow As System.Windows.Forms.Button
  Friend WithEvents txtCharges As System.Windows.Forms.TextBox
  Friend WithEvents pnlOption As System.Windows.Forms.Panel
  Friend WithEvents pnlButton As System.Windows.Forms.Panel
  Friend WithEvents lblTitle As System.Windows.Forms.Label
  Friend WithEvents rdbTotalProfit As System.Windows.Forms.RadioButton
  Friend WithEvents rdbTotalCharge As System.Windows.Forms.RadioButton
  Friend WithEvents pnlImage As System.Windows.Forms.Panel
  Friend WithEvents txtPercentage As System.Windows.Forms.TextBox
  Friend WithEvents lblPercentage As System.Windows.Forms.Label
  Friend WithEvents dgv2 As System.Windows.Forms.DataGridView
  Friend WithEvents chkDueAmount As System.Windows.Forms.CheckBox
  Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
