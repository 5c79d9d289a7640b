<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfileMaster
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
        Me.components = New System.ComponentModel.Container
        Me.lblmode = New System.Windows.Forms.Label
        Me.lblId = New System.Windows.Forms.Label
        Me.txtId = New System.Windows.Forms.TextBox
        Me.lblCatagoryName = New System.Windows.Forms.Label
        Me.txtCatagoryName = New System.Windows.Forms.TextBox
        Me.lblPrintingName = New System.Windows.Forms.Label
        Me.txtPrintingName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.CmbIsActive = New System.Windows.Forms.ComboBox
        Me.lblPrintTestHeading = New System.Windows.Forms.Label
        Me.cmbPrintTestHeading = New System.Windows.Forms.ComboBox
        Me.chkNoPrintUnit = New System.Windows.Forms.CheckBox
        Me.chkNoPrintNormalRange = New System.Windows.Forms.CheckBox
        Me.chkBioChemistry = New System.Windows.Forms.CheckBox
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
        Me.Label19 = New System.Windows.Forms.Label
        Me.grdProfileNote = New Laboratory.gridtxt1
        Me.lblNote = New System.Windows.Forms.Label
        Me.rtbCatagoryNote = New System.Windows.Forms.RichTextBox
        Me.mnuNote = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuUndo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRedo = New System.Windows.Forms.ToolStripMenuItem
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectFontToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InsertImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnsave = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSearchTestName = New System.Windows.Forms.TextBox
        Me.dgvTest = New System.Windows.Forms.DataGridView
        Me.dgvTest1 = New System.Windows.Forms.DataGridView
        Me.btnUp = New System.Windows.Forms.Button
        Me.btnDown = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtSearchProfileName = New System.Windows.Forms.TextBox
        Me.dgv1 = New System.Windows.Forms.DataGridView
        Me.pnlBioChemistry = New System.Windows.Forms.Panel
        Me.dgvBioChemistry = New System.Windows.Forms.DataGridView
        Me.TestName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TestGroupName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnClose = New System.Windows.Forms.Button
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.grpCost.SuspendLayout()
        Me.mnuNote.SuspendLayout()
        CType(Me.dgvTest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTest1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBioChemistry.SuspendLayout()
        CType(Me.dgvBioChemistry, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblId.Text = "Profile Id"
        '
        'txtId
        '
        Me.txtId.Location = New System.Drawing.Point(130, 9)
        Me.txtId.Name = "txtId"
        Me.txtId.ReadOnly = True
        Me.txtId.Size = New System.Drawing.Size(80, 20)
        Me.txtId.TabStop = False
        '
        'lblCatagoryName
        '
        Me.lblCatagoryName.AutoSize = True
        Me.lblCatagoryName.Location = New System.Drawing.Point(10, 38)
        Me.lblCatagoryName.Name = "lblCatagoryName"
        Me.lblCatagoryName.Text = "Profile Name"
        '
        'txtCatagoryName
        '
        Me.txtCatagoryName.Location = New System.Drawing.Point(130, 35)
        Me.txtCatagoryName.Name = "txtCatagoryName"
        Me.txtCatagoryName.Size = New System.Drawing.Size(300, 20)
        Me.txtCatagoryName.TabIndex = 0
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
        'lblPrintTestHeading
        '
        Me.lblPrintTestHeading.AutoSize = True
        Me.lblPrintTestHeading.Location = New System.Drawing.Point(230, 90)
        Me.lblPrintTestHeading.Name = "lblPrintTestHeading"
        Me.lblPrintTestHeading.Text = "Print Test Heading"
        '
        'cmbPrintTestHeading
        '
        Me.cmbPrintTestHeading.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrintTestHeading.Items.AddRange(New Object() {"YES", "NO"})
        Me.cmbPrintTestHeading.Location = New System.Drawing.Point(360, 87)
        Me.cmbPrintTestHeading.Name = "cmbPrintTestHeading"
        Me.cmbPrintTestHeading.Size = New System.Drawing.Size(70, 21)
        Me.cmbPrintTestHeading.TabIndex = 3
        '
        'chkNoPrintUnit
        '
        Me.chkNoPrintUnit.AutoSize = True
        Me.chkNoPrintUnit.Location = New System.Drawing.Point(10, 115)
        Me.chkNoPrintUnit.Name = "chkNoPrintUnit"
        Me.chkNoPrintUnit.TabIndex = 4
        Me.chkNoPrintUnit.Text = "No Print Unit"
        '
        'chkNoPrintNormalRange
        '
        Me.chkNoPrintNormalRange.AutoSize = True
        Me.chkNoPrintNormalRange.Location = New System.Drawing.Point(130, 115)
        Me.chkNoPrintNormalRange.Name = "chkNoPrintNormalRange"
        Me.chkNoPrintNormalRange.TabIndex = 5
        Me.chkNoPrintNormalRange.Text = "No Print Normal Range"
        '
        'chkBioChemistry
        '
        Me.chkBioChemistry.AutoSize = True
        Me.chkBioChemistry.Location = New System.Drawing.Point(310, 115)
        Me.chkBioChemistry.Name = "chkBioChemistry"
        Me.chkBioChemistry.TabIndex = 6
        Me.chkBioChemistry.Text = "Bio Chemistry"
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
        Me.grpCost.Location = New System.Drawing.Point(10, 140)
        Me.grpCost.Name = "grpCost"
        Me.grpCost.Size = New System.Drawing.Size(420, 100)
        Me.grpCost.TabIndex = 7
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
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 252)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Profile Note"
        '
        'grdProfileNote
        '
        Me.grdProfileNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grdProfileNote.CheckValue = False
        Me.grdProfileNote.DbQuery = Nothing
        Me.grdProfileNote.HelpFrm = Nothing
        Me.grdProfileNote.Location = New System.Drawing.Point(130, 249)
        Me.grdProfileNote.Name = "grdProfileNote"
        Me.grdProfileNote.Size = New System.Drawing.Size(300, 20)
        Me.grdProfileNote.TabIndex = 8
        Me.grdProfileNote.TabNm = Nothing
        Me.grdProfileNote.TxtBkCo = System.Drawing.Color.Empty
        Me.grdProfileNote.TxtSeBkCo = System.Drawing.Color.Empty
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.ForeColor = System.Drawing.Color.Maroon
        Me.lblNote.Location = New System.Drawing.Point(130, 272)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Text = "Note comes from the Profile Note Master"
        Me.lblNote.Visible = False
        '
        'rtbCatagoryNote
        '
        Me.rtbCatagoryNote.ContextMenuStrip = Me.mnuNote
        Me.rtbCatagoryNote.Location = New System.Drawing.Point(10, 290)
        Me.rtbCatagoryNote.Name = "rtbCatagoryNote"
        Me.rtbCatagoryNote.Size = New System.Drawing.Size(420, 255)
        Me.rtbCatagoryNote.TabIndex = 9
        Me.rtbCatagoryNote.Text = ""
        '
        'mnuNote
        '
        Me.mnuNote.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUndo, Me.mnuRedo, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.SelectAllToolStripMenuItem, Me.SelectFontToolStripMenuItem, Me.InsertImageToolStripMenuItem, Me.SaveToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.mnuNote.Name = "mnuNote"
        Me.mnuUndo.Name = "mnuUndo"
        Me.mnuUndo.Text = "Undo"
        Me.mnuRedo.Name = "mnuRedo"
        Me.mnuRedo.Text = "Redo"
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Text = "Cut"
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Text = "Copy"
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Text = "Paste"
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        Me.SelectFontToolStripMenuItem.Name = "SelectFontToolStripMenuItem"
        Me.SelectFontToolStripMenuItem.Text = "Font..."
        Me.InsertImageToolStripMenuItem.Name = "InsertImageToolStripMenuItem"
        Me.InsertImageToolStripMenuItem.Text = "Insert Image..."
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Text = "Save"
        Me.SaveToolStripMenuItem.Visible = False
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(10, 555)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 29)
        Me.btnNew.TabIndex = 10
        Me.btnNew.Text = "&NEW"
        '
        'btnsave
        '
        Me.btnsave.Location = New System.Drawing.Point(90, 555)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(75, 29)
        Me.btnsave.TabIndex = 11
        Me.btnsave.Text = "&SAVE"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(170, 555)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 29)
        Me.btnDelete.TabIndex = 12
        Me.btnDelete.Text = "&DELETE"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(250, 555)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 29)
        Me.btnExit.TabIndex = 13
        Me.btnExit.Text = "E&XIT"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(445, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Search Test Group"
        '
        'txtSearchTestName
        '
        Me.txtSearchTestName.Location = New System.Drawing.Point(565, 9)
        Me.txtSearchTestName.Name = "txtSearchTestName"
        Me.txtSearchTestName.Size = New System.Drawing.Size(200, 20)
        Me.txtSearchTestName.TabIndex = 14
        '
        'dgvTest
        '
        Me.dgvTest.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTest.Location = New System.Drawing.Point(445, 35)
        Me.dgvTest.Name = "dgvTest"
        Me.dgvTest.Size = New System.Drawing.Size(500, 170)
        Me.dgvTest.TabIndex = 15
        '
        'dgvTest1
        '
        Me.dgvTest1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTest1.Location = New System.Drawing.Point(445, 212)
        Me.dgvTest1.Name = "dgvTest1"
        Me.dgvTest1.Size = New System.Drawing.Size(500, 150)
        Me.dgvTest1.TabIndex = 16
        '
        'btnUp
        '
        Me.btnUp.Location = New System.Drawing.Point(950, 212)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(45, 29)
        Me.btnUp.TabIndex = 17
        Me.btnUp.Text = "Up"
        '
        'btnDown
        '
        Me.btnDown.Location = New System.Drawing.Point(950, 246)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(45, 29)
        Me.btnDown.TabIndex = 18
        Me.btnDown.Text = "Down"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(445, 372)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Search Profile"
        '
        'txtSearchProfileName
        '
        Me.txtSearchProfileName.Location = New System.Drawing.Point(565, 369)
        Me.txtSearchProfileName.Name = "txtSearchProfileName"
        Me.txtSearchProfileName.Size = New System.Drawing.Size(200, 20)
        Me.txtSearchProfileName.TabIndex = 19
        '
        'dgv1
        '
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Location = New System.Drawing.Point(445, 395)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(550, 195)
        Me.dgv1.TabIndex = 20
        '
        'pnlBioChemistry
        '
        Me.pnlBioChemistry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBioChemistry.Controls.Add(Me.dgvBioChemistry)
        Me.pnlBioChemistry.Controls.Add(Me.btnClose)
        Me.pnlBioChemistry.Location = New System.Drawing.Point(176, 242)
        Me.pnlBioChemistry.Name = "pnlBioChemistry"
        Me.pnlBioChemistry.Size = New System.Drawing.Size(500, 300)
        Me.pnlBioChemistry.Visible = False
        '
        'dgvBioChemistry
        '
        Me.dgvBioChemistry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBioChemistry.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TestName, Me.TestGroupName})
        Me.dgvBioChemistry.Location = New System.Drawing.Point(5, 5)
        Me.dgvBioChemistry.Name = "dgvBioChemistry"
        Me.dgvBioChemistry.Size = New System.Drawing.Size(488, 255)
        '
        'TestName
        '
        Me.TestName.HeaderText = "Test Name"
        Me.TestName.Name = "TestName"
        Me.TestName.Width = 220
        '
        'TestGroupName
        '
        Me.TestGroupName.HeaderText = "Test Group Name"
        Me.TestGroupName.Name = "TestGroupName"
        Me.TestGroupName.Width = 220
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(212, 265)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 29)
        Me.btnClose.Text = "&CLOSE"
        '
        'frmProfileMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(1002, 596)
        Me.Controls.Add(Me.pnlBioChemistry)
        Me.Controls.Add(Me.grdProfileNote)
        Me.Controls.Add(Me.lblmode)
        Me.Controls.Add(Me.lblId)
        Me.Controls.Add(Me.txtId)
        Me.Controls.Add(Me.lblCatagoryName)
        Me.Controls.Add(Me.txtCatagoryName)
        Me.Controls.Add(Me.lblPrintingName)
        Me.Controls.Add(Me.txtPrintingName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CmbIsActive)
        Me.Controls.Add(Me.lblPrintTestHeading)
        Me.Controls.Add(Me.cmbPrintTestHeading)
        Me.Controls.Add(Me.chkNoPrintUnit)
        Me.Controls.Add(Me.chkNoPrintNormalRange)
        Me.Controls.Add(Me.chkBioChemistry)
        Me.Controls.Add(Me.grpCost)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.rtbCatagoryNote)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtSearchTestName)
        Me.Controls.Add(Me.dgvTest)
        Me.Controls.Add(Me.dgvTest1)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtSearchProfileName)
        Me.Controls.Add(Me.dgv1)
        Me.MaximizeBox = False
        ' gridtxt1 opens this form for help under the name frmCatagoryMaster.
        Me.Name = "frmCatagoryMaster"
        Me.Text = "Profile Master"
        Me.grpCost.ResumeLayout(False)
        Me.grpCost.PerformLayout()
        Me.mnuNote.ResumeLayout(False)
        CType(Me.dgvTest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTest1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBioChemistry.ResumeLayout(False)
        CType(Me.dgvBioChemistry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblId As System.Windows.Forms.Label
    Friend WithEvents lblCatagoryName As System.Windows.Forms.Label
    Friend WithEvents lblPrintingName As System.Windows.Forms.Label
    Friend WithEvents lblCost As System.Windows.Forms.Label
    Friend WithEvents lblLabCharge As System.Windows.Forms.Label
    Friend WithEvents lblUrgentCharge As System.Windows.Forms.Label
    Friend WithEvents lblExpenses As System.Windows.Forms.Label
    Friend WithEvents lblCommission As System.Windows.Forms.Label
    Friend WithEvents mnuNote As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRedo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectFontToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
End Class
