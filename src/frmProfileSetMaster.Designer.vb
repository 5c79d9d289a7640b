<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfileSetMaster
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblmode = New System.Windows.Forms.Label
        Me.lblId = New System.Windows.Forms.Label
        Me.txtId = New System.Windows.Forms.TextBox
        Me.lblCatagorySetName = New System.Windows.Forms.Label
        Me.txtCatagorySetName = New System.Windows.Forms.TextBox
        Me.lblPrintingName = New System.Windows.Forms.Label
        Me.txtPrintingName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.CmbIsActive = New System.Windows.Forms.ComboBox
        Me.chkPrintProfileSetNameInBill = New System.Windows.Forms.CheckBox
        Me.grpCost = New System.Windows.Forms.GroupBox
        Me.lblCost = New System.Windows.Forms.Label
        Me.txtCost = New System.Windows.Forms.TextBox
        Me.lblLabCharge = New System.Windows.Forms.Label
        Me.txtLabCharge = New System.Windows.Forms.TextBox
        Me.lblUrgentCharge = New System.Windows.Forms.Label
        Me.txtUrgentCharge = New System.Windows.Forms.TextBox
        Me.lblExpenses = New System.Windows.Forms.Label
        Me.txtExpenses = New System.Windows.Forms.TextBox
        Me.lblCommission = New System.Windows.Forms.Label
        Me.txtCommission = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtDiscount = New System.Windows.Forms.TextBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnsave = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.dgv1 = New System.Windows.Forms.DataGridView
        Me.Label9 = New System.Windows.Forms.Label
        Me.dgvCatagory = New System.Windows.Forms.DataGridView
        Me.Label18 = New System.Windows.Forms.Label
        Me.dgvCatagory1 = New System.Windows.Forms.DataGridView
        Me.grpCost.SuspendLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCatagory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCatagory1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblmode
        '
        Me.lblmode.AutoSize = True
        Me.lblmode.Location = New System.Drawing.Point(400, 12)
        Me.lblmode.Name = "lblmode"
        Me.lblmode.Text = "INS"
        Me.lblmode.Visible = False
        '
        'lblId
        '
        Me.lblId.AutoSize = True
        Me.lblId.Location = New System.Drawing.Point(10, 12)
        Me.lblId.Name = "lblId"
        Me.lblId.Text = "Profile Set Id"
        '
        'txtId
        '
        Me.txtId.Location = New System.Drawing.Point(130, 9)
        Me.txtId.Name = "txtId"
        Me.txtId.ReadOnly = True
        Me.txtId.Size = New System.Drawing.Size(80, 20)
        Me.txtId.TabStop = False
        '
        'lblCatagorySetName
        '
        Me.lblCatagorySetName.AutoSize = True
        Me.lblCatagorySetName.Location = New System.Drawing.Point(10, 38)
        Me.lblCatagorySetName.Name = "lblCatagorySetName"
        Me.lblCatagorySetName.Text = "Profile Set Name"
        '
        'txtCatagorySetName
        '
        Me.txtCatagorySetName.Location = New System.Drawing.Point(130, 35)
        Me.txtCatagorySetName.Name = "txtCatagorySetName"
        Me.txtCatagorySetName.Size = New System.Drawing.Size(300, 20)
        Me.txtCatagorySetName.TabIndex = 0
        '
        'lblPrintingName
        '
        Me.lblPrintingName.AutoSize = True
        Me.lblPrintingName.Location = New System.Drawing.Point(10, 64)
        Me.lblPrintingName.Name = "lblPrintingName"
        Me.lblPrintingName.Text = "Printing Name"
        '
        'txtPrintingName
        '
        Me.txtPrintingName.Location = New System.Drawing.Point(130, 61)
        Me.txtPrintingName.Name = "txtPrintingName"
        Me.txtPrintingName.Size = New System.Drawing.Size(300, 20)
        Me.txtPrintingName.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Is Active"
        '
        'CmbIsActive
        '
        Me.CmbIsActive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbIsActive.Items.AddRange(New Object() {"YES", "NO"})
        Me.CmbIsActive.Location = New System.Drawing.Point(130, 87)
        Me.CmbIsActive.Name = "CmbIsActive"
        Me.CmbIsActive.Size = New System.Drawing.Size(70, 21)
        Me.CmbIsActive.TabIndex = 2
        '
        'chkPrintProfileSetNameInBill
        '
        Me.chkPrintProfileSetNameInBill.AutoSize = True
        Me.chkPrintProfileSetNameInBill.Location = New System.Drawing.Point(230, 89)
        Me.chkPrintProfileSetNameInBill.Name = "chkPrintProfileSetNameInBill"
        Me.chkPrintProfileSetNameInBill.TabIndex = 3
        Me.chkPrintProfileSetNameInBill.Text = "Print Profile Set Name In Bill"
        '
        'grpCost
        '
        Me.grpCost.Controls.Add(Me.lblCost)
        Me.grpCost.Controls.Add(Me.txtCost)
        Me.grpCost.Controls.Add(Me.lblLabCharge)
        Me.grpCost.Controls.Add(Me.txtLabCharge)
        Me.grpCost.Controls.Add(Me.lblUrgentCharge)
        Me.grpCost.Controls.Add(Me.txtUrgentCharge)
        Me.grpCost.Controls.Add(Me.lblExpenses)
        Me.grpCost.Controls.Add(Me.txtExpenses)
        Me.grpCost.Controls.Add(Me.lblCommission)
        Me.grpCost.Controls.Add(Me.txtCommission)
        Me.grpCost.Controls.Add(Me.Label17)
        Me.grpCost.Controls.Add(Me.txtDiscount)
        Me.grpCost.Location = New System.Drawing.Point(10, 115)
        Me.grpCost.Name = "grpCost"
        Me.grpCost.Size = New System.Drawing.Size(420, 100)
        Me.grpCost.TabIndex = 4
        Me.grpCost.TabStop = False
        Me.grpCost.Text = "Charges"
        '
        'lblCost
        '
        Me.lblCost.AutoSize = True
        Me.lblCost.Location = New System.Drawing.Point(10, 22)
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Text = "Patient Charge"
        '
        'txtCost
        '
        Me.txtCost.Location = New System.Drawing.Point(110, 19)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(90, 20)
        Me.txtCost.TabIndex = 0
        Me.txtCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLabCharge
        '
        Me.lblLabCharge.AutoSize = True
        Me.lblLabCharge.Location = New System.Drawing.Point(10, 48)
        Me.lblLabCharge.Name = "lblLabCharge"
        Me.lblLabCharge.Text = "Lab Charge"
        '
        'txtLabCharge
        '
        Me.txtLabCharge.Location = New System.Drawing.Point(110, 45)
        Me.txtLabCharge.Name = "txtLabCharge"
        Me.txtLabCharge.Size = New System.Drawing.Size(90, 20)
        Me.txtLabCharge.TabIndex = 1
        Me.txtLabCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUrgentCharge
        '
        Me.lblUrgentCharge.AutoSize = True
        Me.lblUrgentCharge.Location = New System.Drawing.Point(10, 74)
        Me.lblUrgentCharge.Name = "lblUrgentCharge"
        Me.lblUrgentCharge.Text = "Urgent Charge"
        '
        'txtUrgentCharge
        '
        Me.txtUrgentCharge.Location = New System.Drawing.Point(110, 71)
        Me.txtUrgentCharge.Name = "txtUrgentCharge"
        Me.txtUrgentCharge.Size = New System.Drawing.Size(90, 20)
        Me.txtUrgentCharge.TabIndex = 2
        Me.txtUrgentCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblExpenses
        '
        Me.lblExpenses.AutoSize = True
        Me.lblExpenses.Location = New System.Drawing.Point(220, 22)
        Me.lblExpenses.Name = "lblExpenses"
        Me.lblExpenses.Text = "Expenses"
        '
        'txtExpenses
        '
        Me.txtExpenses.Location = New System.Drawing.Point(310, 19)
        Me.txtExpenses.Name = "txtExpenses"
        Me.txtExpenses.Size = New System.Drawing.Size(90, 20)
        Me.txtExpenses.TabIndex = 3
        Me.txtExpenses.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCommission
        '
        Me.lblCommission.AutoSize = True
        Me.lblCommission.Location = New System.Drawing.Point(220, 48)
        Me.lblCommission.Name = "lblCommission"
        Me.lblCommission.Text = "Commission"
        '
        'txtCommission
        '
        Me.txtCommission.Location = New System.Drawing.Point(310, 45)
        Me.txtCommission.Name = "txtCommission"
        Me.txtCommission.Size = New System.Drawing.Size(90, 20)
        Me.txtCommission.TabIndex = 4
        Me.txtCommission.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(220, 74)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Discount"
        '
        'txtDiscount
        '
        Me.txtDiscount.Location = New System.Drawing.Point(310, 71)
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.Size = New System.Drawing.Size(90, 20)
        Me.txtDiscount.TabIndex = 5
        Me.txtDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(10, 225)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 29)
        Me.btnNew.TabIndex = 8
        Me.btnNew.Text = "&NEW"
        '
        'btnsave
        '
        Me.btnsave.Location = New System.Drawing.Point(90, 225)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(75, 29)
        Me.btnsave.TabIndex = 7
        Me.btnsave.Text = "&SAVE"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(170, 225)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 29)
        Me.btnDelete.TabIndex = 9
        Me.btnDelete.Text = "&DELETE"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(250, 225)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 29)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "E&XIT"
        '
        'dgv1
        '
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Location = New System.Drawing.Point(10, 262)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(420, 200)
        Me.dgv1.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(445, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Profiles (Enter adds to the set)"
        '
        'dgvCatagory
        '
        Me.dgvCatagory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCatagory.Location = New System.Drawing.Point(445, 35)
        Me.dgvCatagory.Name = "dgvCatagory"
        Me.dgvCatagory.Size = New System.Drawing.Size(400, 200)
        Me.dgvCatagory.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(445, 242)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Profiles in the Set, in order (Enter takes out)"
        '
        'dgvCatagory1
        '
        Me.dgvCatagory1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCatagory1.Location = New System.Drawing.Point(445, 262)
        Me.dgvCatagory1.Name = "dgvCatagory1"
        Me.dgvCatagory1.Size = New System.Drawing.Size(400, 200)
        Me.dgvCatagory1.TabIndex = 6
        '
        'frmProfileSetMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(857, 472)
        Me.Controls.Add(Me.lblmode)
        Me.Controls.Add(Me.lblId)
        Me.Controls.Add(Me.txtId)
        Me.Controls.Add(Me.lblCatagorySetName)
        Me.Controls.Add(Me.txtCatagorySetName)
        Me.Controls.Add(Me.lblPrintingName)
        Me.Controls.Add(Me.txtPrintingName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CmbIsActive)
        Me.Controls.Add(Me.chkPrintProfileSetNameInBill)
        Me.Controls.Add(Me.grpCost)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.dgvCatagory)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.dgvCatagory1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmProfileSetMaster"
        Me.Text = "Profile Set Master"
        Me.grpCost.ResumeLayout(False)
        Me.grpCost.PerformLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCatagory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCatagory1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents lblmode As System.Windows.Forms.Label
    Friend WithEvents lblId As System.Windows.Forms.Label
    Private WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents lblCatagorySetName As System.Windows.Forms.Label
    Private WithEvents txtCatagorySetName As System.Windows.Forms.TextBox
    Friend WithEvents lblPrintingName As System.Windows.Forms.Label
    Private WithEvents txtPrintingName As System.Windows.Forms.TextBox
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CmbIsActive As System.Windows.Forms.ComboBox
    Friend WithEvents chkPrintProfileSetNameInBill As System.Windows.Forms.CheckBox
    Friend WithEvents grpCost As System.Windows.Forms.GroupBox
    Friend WithEvents lblCost As System.Windows.Forms.Label
    Private WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents lblLabCharge As System.Windows.Forms.Label
    Private WithEvents txtLabCharge As System.Windows.Forms.TextBox
    Friend WithEvents lblUrgentCharge As System.Windows.Forms.Label
    Private WithEvents txtUrgentCharge As System.Windows.Forms.TextBox
    Friend WithEvents lblExpenses As System.Windows.Forms.Label
    Private WithEvents txtExpenses As System.Windows.Forms.TextBox
    Friend WithEvents lblCommission As System.Windows.Forms.Label
    Private WithEvents txtCommission As System.Windows.Forms.TextBox
    Private WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents txtDiscount As System.Windows.Forms.TextBox
    Private WithEvents btnNew As System.Windows.Forms.Button
    Private WithEvents btnsave As System.Windows.Forms.Button
    Private WithEvents btnDelete As System.Windows.Forms.Button
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dgvCatagory As System.Windows.Forms.DataGridView
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dgvCatagory1 As System.Windows.Forms.DataGridView
End Class
