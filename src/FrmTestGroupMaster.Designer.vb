<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTestGroupMaster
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
        Me.lblTestGroupId = New System.Windows.Forms.Label
        Me.txtId = New System.Windows.Forms.TextBox
        Me.lblTestGroupName = New System.Windows.Forms.Label
        Me.txtTestGroupName = New System.Windows.Forms.TextBox
        Me.lblPrintingName = New System.Windows.Forms.Label
        Me.txtPrintingName = New System.Windows.Forms.TextBox
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.lblIsActive = New System.Windows.Forms.Label
        Me.CmbIsActive = New System.Windows.Forms.ComboBox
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
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnsave = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.lblSearchGroupName = New System.Windows.Forms.Label
        Me.txtSearchGroupName = New System.Windows.Forms.TextBox
        Me.dgv1 = New System.Windows.Forms.DataGridView
        Me.lblSearchTestName = New System.Windows.Forms.Label
        Me.txtSearchTestName = New System.Windows.Forms.TextBox
        Me.dgvTest = New System.Windows.Forms.DataGridView
        Me.lblTests = New System.Windows.Forms.Label
        Me.dgvTest1 = New System.Windows.Forms.DataGridView
        Me.btnUp = New System.Windows.Forms.Button
        Me.btnDown = New System.Windows.Forms.Button
        Me.grpCost.SuspendLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTest1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'lblTestGroupId
        '
        Me.lblTestGroupId.AutoSize = True
        Me.lblTestGroupId.Location = New System.Drawing.Point(10, 12)
        Me.lblTestGroupId.Name = "lblTestGroupId"
        Me.lblTestGroupId.Text = "Test Group Id"
        '
        'txtId
        '
        Me.txtId.Location = New System.Drawing.Point(130, 9)
        Me.txtId.Name = "txtId"
        Me.txtId.ReadOnly = True
        Me.txtId.Size = New System.Drawing.Size(80, 20)
        Me.txtId.TabStop = False
        Me.txtId.TabIndex = 0
        '
        'lblTestGroupName
        '
        Me.lblTestGroupName.AutoSize = True
        Me.lblTestGroupName.Location = New System.Drawing.Point(10, 38)
        Me.lblTestGroupName.Name = "lblTestGroupName"
        Me.lblTestGroupName.Text = "Test Group Name"
        '
        'txtTestGroupName
        '
        Me.txtTestGroupName.Location = New System.Drawing.Point(130, 35)
        Me.txtTestGroupName.Name = "txtTestGroupName"
        Me.txtTestGroupName.Size = New System.Drawing.Size(300, 20)
        Me.txtTestGroupName.TabIndex = 1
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
        Me.txtPrintingName.TabIndex = 2
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.Location = New System.Drawing.Point(10, 90)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Text = "Remarks"
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(130, 87)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(300, 20)
        Me.txtRemarks.TabIndex = 3
        '
        'lblIsActive
        '
        Me.lblIsActive.AutoSize = True
        Me.lblIsActive.Location = New System.Drawing.Point(10, 116)
        Me.lblIsActive.Name = "lblIsActive"
        Me.lblIsActive.Text = "Is Active"
        '
        'CmbIsActive
        '
        Me.CmbIsActive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbIsActive.Items.AddRange(New Object() {"YES", "NO"})
        Me.CmbIsActive.Location = New System.Drawing.Point(130, 113)
        Me.CmbIsActive.Name = "CmbIsActive"
        Me.CmbIsActive.Size = New System.Drawing.Size(70, 21)
        Me.CmbIsActive.TabIndex = 4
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
        Me.grpCost.Location = New System.Drawing.Point(10, 146)
        Me.grpCost.Name = "grpCost"
        Me.grpCost.Size = New System.Drawing.Size(420, 100)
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
        Me.txtCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCost.TabIndex = 5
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
        Me.txtLabCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLabCharge.TabIndex = 6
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
        Me.txtUrgentCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtUrgentCharge.TabIndex = 7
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
        Me.txtExpenses.Location = New System.Drawing.Point(320, 19)
        Me.txtExpenses.Name = "txtExpenses"
        Me.txtExpenses.Size = New System.Drawing.Size(90, 20)
        Me.txtExpenses.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtExpenses.TabIndex = 8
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
        Me.txtCommission.Location = New System.Drawing.Point(320, 45)
        Me.txtCommission.Name = "txtCommission"
        Me.txtCommission.Size = New System.Drawing.Size(90, 20)
        Me.txtCommission.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCommission.TabIndex = 9
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(10, 256)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 29)
        Me.btnNew.Text = "&NEW"
        Me.btnNew.TabIndex = 10
        '
        'btnsave
        '
        Me.btnsave.Location = New System.Drawing.Point(90, 256)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(75, 29)
        Me.btnsave.Text = "&SAVE"
        Me.btnsave.TabIndex = 11
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(170, 256)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 29)
        Me.btnSearch.Text = "S&EARCH"
        Me.btnSearch.TabIndex = 12
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(250, 256)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 29)
        Me.btnDelete.Text = "&DELETE"
        Me.btnDelete.TabIndex = 13
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(330, 256)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 29)
        Me.btnExit.Text = "E&XIT"
        Me.btnExit.TabIndex = 14
        '
        'lblSearchGroupName
        '
        Me.lblSearchGroupName.AutoSize = True
        Me.lblSearchGroupName.Location = New System.Drawing.Point(10, 296)
        Me.lblSearchGroupName.Name = "lblSearchGroupName"
        Me.lblSearchGroupName.Text = "Search Group"
        '
        'txtSearchGroupName
        '
        Me.txtSearchGroupName.Location = New System.Drawing.Point(130, 293)
        Me.txtSearchGroupName.Name = "txtSearchGroupName"
        Me.txtSearchGroupName.Size = New System.Drawing.Size(300, 20)
        Me.txtSearchGroupName.TabIndex = 15
        '
        'dgv1
        '
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Location = New System.Drawing.Point(10, 320)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(420, 270)
        Me.dgv1.TabIndex = 16
        '
        'lblSearchTestName
        '
        Me.lblSearchTestName.AutoSize = True
        Me.lblSearchTestName.Location = New System.Drawing.Point(445, 12)
        Me.lblSearchTestName.Name = "lblSearchTestName"
        Me.lblSearchTestName.Text = "Search Test"
        '
        'txtSearchTestName
        '
        Me.txtSearchTestName.Location = New System.Drawing.Point(565, 9)
        Me.txtSearchTestName.Name = "txtSearchTestName"
        Me.txtSearchTestName.Size = New System.Drawing.Size(200, 20)
        Me.txtSearchTestName.TabIndex = 17
        '
        'dgvTest
        '
        Me.dgvTest.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTest.Location = New System.Drawing.Point(445, 35)
        Me.dgvTest.Name = "dgvTest"
        Me.dgvTest.Size = New System.Drawing.Size(500, 280)
        Me.dgvTest.TabIndex = 18
        '
        'lblTests
        '
        Me.lblTests.AutoSize = True
        Me.lblTests.Location = New System.Drawing.Point(445, 322)
        Me.lblTests.Name = "lblTests"
        Me.lblTests.Text = "Tests of the group (in order)"
        '
        'dgvTest1
        '
        Me.dgvTest1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTest1.Location = New System.Drawing.Point(445, 340)
        Me.dgvTest1.Name = "dgvTest1"
        Me.dgvTest1.Size = New System.Drawing.Size(500, 250)
        Me.dgvTest1.TabIndex = 19
        '
        'btnUp
        '
        Me.btnUp.Location = New System.Drawing.Point(950, 340)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(45, 29)
        Me.btnUp.Text = "Up"
        Me.btnUp.TabIndex = 20
        '
        'btnDown
        '
        Me.btnDown.Location = New System.Drawing.Point(950, 374)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(45, 29)
        Me.btnDown.Text = "Down"
        Me.btnDown.TabIndex = 21
        '
        'FrmTestGroupMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(1002, 596)
        Me.Controls.Add(Me.lblmode)
        Me.Controls.Add(Me.lblTestGroupId)
        Me.Controls.Add(Me.txtId)
        Me.Controls.Add(Me.lblTestGroupName)
        Me.Controls.Add(Me.txtTestGroupName)
        Me.Controls.Add(Me.lblPrintingName)
        Me.Controls.Add(Me.txtPrintingName)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.lblIsActive)
        Me.Controls.Add(Me.CmbIsActive)
        Me.Controls.Add(Me.grpCost)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblSearchGroupName)
        Me.Controls.Add(Me.txtSearchGroupName)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.lblSearchTestName)
        Me.Controls.Add(Me.txtSearchTestName)
        Me.Controls.Add(Me.dgvTest)
        Me.Controls.Add(Me.lblTests)
        Me.Controls.Add(Me.dgvTest1)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.btnDown)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmTestGroupMaster"
        Me.Text = "Test Group Master"
        Me.grpCost.ResumeLayout(False)
        Me.grpCost.PerformLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTest1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblmode As System.Windows.Forms.Label
    Friend WithEvents lblTestGroupId As System.Windows.Forms.Label
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents lblTestGroupName As System.Windows.Forms.Label
    Friend WithEvents txtTestGroupName As System.Windows.Forms.TextBox
    Friend WithEvents lblPrintingName As System.Windows.Forms.Label
    Friend WithEvents txtPrintingName As System.Windows.Forms.TextBox
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents lblIsActive As System.Windows.Forms.Label
    Friend WithEvents CmbIsActive As System.Windows.Forms.ComboBox
    Friend WithEvents grpCost As System.Windows.Forms.GroupBox
    Friend WithEvents lblCost As System.Windows.Forms.Label
    Friend WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents lblLabCharge As System.Windows.Forms.Label
    Friend WithEvents txtLabCharge As System.Windows.Forms.TextBox
    Friend WithEvents lblUrgentCharge As System.Windows.Forms.Label
    Friend WithEvents txtUrgentCharge As System.Windows.Forms.TextBox
    Friend WithEvents lblExpenses As System.Windows.Forms.Label
    Friend WithEvents txtExpenses As System.Windows.Forms.TextBox
    Friend WithEvents lblCommission As System.Windows.Forms.Label
    Friend WithEvents txtCommission As System.Windows.Forms.TextBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblSearchGroupName As System.Windows.Forms.Label
    Friend WithEvents txtSearchGroupName As System.Windows.Forms.TextBox
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents lblSearchTestName As System.Windows.Forms.Label
    Friend WithEvents txtSearchTestName As System.Windows.Forms.TextBox
    Friend WithEvents dgvTest As System.Windows.Forms.DataGridView
    Friend WithEvents lblTests As System.Windows.Forms.Label
    Friend WithEvents dgvTest1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
End Class
