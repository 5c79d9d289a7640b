<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCollectionmanMaster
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
        Me.lbltitle = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblId = New System.Windows.Forms.Label
        Me.txtId = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.lblCatagory = New System.Windows.Forms.Label
        Me.txtCatagory = New System.Windows.Forms.TextBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnsave = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.dgv1 = New System.Windows.Forms.DataGridView
        Me.grpTaxSetting = New System.Windows.Forms.GroupBox
        Me.lblBook = New System.Windows.Forms.Label
        Me.cmbBook = New System.Windows.Forms.ComboBox
        Me.lblTaxCode = New System.Windows.Forms.Label
        Me.txtTaxCode = New System.Windows.Forms.TextBox
        Me.lblOperator = New System.Windows.Forms.Label
        Me.cmbOperator = New System.Windows.Forms.ComboBox
        Me.lblPercentage = New System.Windows.Forms.Label
        Me.txtPercentage = New System.Windows.Forms.TextBox
        Me.chkRoundOff = New System.Windows.Forms.CheckBox
        Me.lblFormula = New System.Windows.Forms.Label
        Me.txtFormula = New System.Windows.Forms.TextBox
        Me.btnAddLine = New System.Windows.Forms.Button
        Me.btnRemoveLine = New System.Windows.Forms.Button
        Me.dgvTaxSetting = New System.Windows.Forms.DataGridView
        Me.Panel2.SuspendLayout()
        Me.grpTaxSetting.SuspendLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTaxSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblmode
        '
        Me.lblmode.AutoSize = True
        Me.lblmode.Location = New System.Drawing.Point(384, 9)
        Me.lblmode.Name = "lblmode"
        Me.lblmode.Text = "INS"
        Me.lblmode.Visible = False
        '
        'lbltitle
        '
        Me.lbltitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lbltitle.ForeColor = System.Drawing.Color.Navy
        Me.lbltitle.Location = New System.Drawing.Point(0, 0)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(421, 30)
        Me.lbltitle.Text = "Collectionman Master"
        Me.lbltitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblId)
        Me.Panel2.Controls.Add(Me.txtId)
        Me.Panel2.Controls.Add(Me.lblName)
        Me.Panel2.Controls.Add(Me.txtName)
        Me.Panel2.Controls.Add(Me.lblRemarks)
        Me.Panel2.Controls.Add(Me.txtRemarks)
        Me.Panel2.Controls.Add(Me.lblCatagory)
        Me.Panel2.Controls.Add(Me.txtCatagory)
        Me.Panel2.Controls.Add(Me.btnNew)
        Me.Panel2.Controls.Add(Me.btnsave)
        Me.Panel2.Controls.Add(Me.btnSearch)
        Me.Panel2.Controls.Add(Me.btnDelete)
        Me.Panel2.Controls.Add(Me.btnExit)
        Me.Panel2.Location = New System.Drawing.Point(5, 35)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(410, 180)
        Me.Panel2.TabIndex = 0
        '
        'lblId
        '
        Me.lblId.AutoSize = True
        Me.lblId.Location = New System.Drawing.Point(20, 21)
        Me.lblId.Name = "lblId"
        Me.lblId.Text = "Collectionman Id"
        '
        'txtId
        '
        Me.txtId.Location = New System.Drawing.Point(146, 17)
        Me.txtId.Name = "txtId"
        Me.txtId.ReadOnly = True
        Me.txtId.Size = New System.Drawing.Size(76, 20)
        Me.txtId.TabStop = False
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(20, 51)
        Me.lblName.Name = "lblName"
        Me.lblName.Text = "Collectionman Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(146, 47)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(214, 20)
        Me.txtName.TabIndex = 0
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.Location = New System.Drawing.Point(20, 80)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Text = "Remarks"
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(146, 76)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(214, 20)
        Me.txtRemarks.TabIndex = 1
        '
        'lblCatagory
        '
        Me.lblCatagory.AutoSize = True
        Me.lblCatagory.Location = New System.Drawing.Point(20, 109)
        Me.lblCatagory.Name = "lblCatagory"
        Me.lblCatagory.Text = "Catagory"
        Me.lblCatagory.Visible = False
        '
        'txtCatagory
        '
        Me.txtCatagory.Location = New System.Drawing.Point(146, 105)
        Me.txtCatagory.MaxLength = 25
        Me.txtCatagory.Name = "txtCatagory"
        Me.txtCatagory.Size = New System.Drawing.Size(214, 20)
        Me.txtCatagory.TabIndex = 2
        Me.txtCatagory.Visible = False
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(37, 140)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(66, 29)
        Me.btnNew.TabIndex = 4
        Me.btnNew.Text = "&NEW"
        '
        'btnsave
        '
        Me.btnsave.Location = New System.Drawing.Point(102, 140)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(66, 29)
        Me.btnsave.TabIndex = 3
        Me.btnsave.Text = "&SAVE"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(167, 140)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(66, 29)
        Me.btnSearch.TabIndex = 5
        Me.btnSearch.Text = "S&EARCH"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(232, 140)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(66, 29)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "&DELETE"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(297, 140)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(66, 29)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "E&XIT"
        '
        'dgv1
        '
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Location = New System.Drawing.Point(5, 221)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(410, 250)
        Me.dgv1.TabIndex = 1
        '
        'grpTaxSetting
        '
        Me.grpTaxSetting.Controls.Add(Me.lblBook)
        Me.grpTaxSetting.Controls.Add(Me.cmbBook)
        Me.grpTaxSetting.Controls.Add(Me.lblTaxCode)
        Me.grpTaxSetting.Controls.Add(Me.txtTaxCode)
        Me.grpTaxSetting.Controls.Add(Me.lblOperator)
        Me.grpTaxSetting.Controls.Add(Me.cmbOperator)
        Me.grpTaxSetting.Controls.Add(Me.lblPercentage)
        Me.grpTaxSetting.Controls.Add(Me.txtPercentage)
        Me.grpTaxSetting.Controls.Add(Me.chkRoundOff)
        Me.grpTaxSetting.Controls.Add(Me.lblFormula)
        Me.grpTaxSetting.Controls.Add(Me.txtFormula)
        Me.grpTaxSetting.Controls.Add(Me.btnAddLine)
        Me.grpTaxSetting.Controls.Add(Me.btnRemoveLine)
        Me.grpTaxSetting.Controls.Add(Me.dgvTaxSetting)
        Me.grpTaxSetting.Location = New System.Drawing.Point(425, 35)
        Me.grpTaxSetting.Name = "grpTaxSetting"
        Me.grpTaxSetting.Size = New System.Drawing.Size(430, 436)
        Me.grpTaxSetting.TabIndex = 2
        Me.grpTaxSetting.Text = "Tax Lines of a Book (for the tax selected)"
        Me.grpTaxSetting.Visible = False
        '
        'lblBook
        '
        Me.lblBook.AutoSize = True
        Me.lblBook.Location = New System.Drawing.Point(10, 25)
        Me.lblBook.Name = "lblBook"
        Me.lblBook.Text = "Book"
        '
        'cmbBook
        '
        Me.cmbBook.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBook.Location = New System.Drawing.Point(90, 21)
        Me.cmbBook.Name = "cmbBook"
        Me.cmbBook.Size = New System.Drawing.Size(220, 21)
        Me.cmbBook.TabIndex = 0
        '
        'lblTaxCode
        '
        Me.lblTaxCode.AutoSize = True
        Me.lblTaxCode.Location = New System.Drawing.Point(10, 53)
        Me.lblTaxCode.Name = "lblTaxCode"
        Me.lblTaxCode.Text = "Tax Code"
        '
        'txtTaxCode
        '
        Me.txtTaxCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTaxCode.Location = New System.Drawing.Point(90, 49)
        Me.txtTaxCode.MaxLength = 5
        Me.txtTaxCode.Name = "txtTaxCode"
        Me.txtTaxCode.Size = New System.Drawing.Size(60, 20)
        Me.txtTaxCode.TabIndex = 1
        '
        'lblOperator
        '
        Me.lblOperator.AutoSize = True
        Me.lblOperator.Location = New System.Drawing.Point(170, 53)
        Me.lblOperator.Name = "lblOperator"
        Me.lblOperator.Text = "Operator"
        '
        'cmbOperator
        '
        Me.cmbOperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOperator.Items.AddRange(New Object() {"+", "-"})
        Me.cmbOperator.Location = New System.Drawing.Point(240, 49)
        Me.cmbOperator.Name = "cmbOperator"
        Me.cmbOperator.Size = New System.Drawing.Size(45, 21)
        Me.cmbOperator.TabIndex = 2
        '
        'lblPercentage
        '
        Me.lblPercentage.AutoSize = True
        Me.lblPercentage.Location = New System.Drawing.Point(10, 81)
        Me.lblPercentage.Name = "lblPercentage"
        Me.lblPercentage.Text = "Percentage"
        '
        'txtPercentage
        '
        Me.txtPercentage.Location = New System.Drawing.Point(90, 77)
        Me.txtPercentage.Name = "txtPercentage"
        Me.txtPercentage.Size = New System.Drawing.Size(60, 20)
        Me.txtPercentage.TabIndex = 3
        '
        'chkRoundOff
        '
        Me.chkRoundOff.AutoSize = True
        Me.chkRoundOff.Location = New System.Drawing.Point(170, 79)
        Me.chkRoundOff.Name = "chkRoundOff"
        Me.chkRoundOff.TabIndex = 4
        Me.chkRoundOff.Text = "Round Off"
        '
        'lblFormula
        '
        Me.lblFormula.AutoSize = True
        Me.lblFormula.Location = New System.Drawing.Point(10, 109)
        Me.lblFormula.Name = "lblFormula"
        Me.lblFormula.Text = "Formula"
        '
        'txtFormula
        '
        Me.txtFormula.Location = New System.Drawing.Point(90, 105)
        Me.txtFormula.MaxLength = 100
        Me.txtFormula.Name = "txtFormula"
        Me.txtFormula.Size = New System.Drawing.Size(220, 20)
        Me.txtFormula.TabIndex = 5
        '
        'btnAddLine
        '
        Me.btnAddLine.Location = New System.Drawing.Point(90, 133)
        Me.btnAddLine.Name = "btnAddLine"
        Me.btnAddLine.Size = New System.Drawing.Size(66, 29)
        Me.btnAddLine.TabIndex = 6
        Me.btnAddLine.Text = "&ADD"
        '
        'btnRemoveLine
        '
        Me.btnRemoveLine.Location = New System.Drawing.Point(160, 133)
        Me.btnRemoveLine.Name = "btnRemoveLine"
        Me.btnRemoveLine.Size = New System.Drawing.Size(70, 29)
        Me.btnRemoveLine.TabIndex = 7
        Me.btnRemoveLine.Text = "&REMOVE"
        '
        'dgvTaxSetting
        '
        Me.dgvTaxSetting.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvTaxSetting.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTaxSetting.Location = New System.Drawing.Point(10, 170)
        Me.dgvTaxSetting.Name = "dgvTaxSetting"
        Me.dgvTaxSetting.Size = New System.Drawing.Size(410, 256)
        Me.dgvTaxSetting.TabIndex = 8
        '
        'frmCollectionmanMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(420, 477)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.grpTaxSetting)
        Me.Controls.Add(Me.lblmode)
        Me.Controls.Add(Me.lbltitle)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCollectionmanMaster"
        Me.Text = "Collectionman Master"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.grpTaxSetting.ResumeLayout(False)
        Me.grpTaxSetting.PerformLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTaxSetting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents lblmode As System.Windows.Forms.Label
    Private WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents lblId As System.Windows.Forms.Label
    Private WithEvents txtId As System.Windows.Forms.TextBox
    Private WithEvents lblName As System.Windows.Forms.Label
    Private WithEvents txtName As System.Windows.Forms.TextBox
    Private WithEvents lblRemarks As System.Windows.Forms.Label
    Private WithEvents txtRemarks As System.Windows.Forms.TextBox
    Private WithEvents lblCatagory As System.Windows.Forms.Label
    Private WithEvents txtCatagory As System.Windows.Forms.TextBox
    Private WithEvents btnNew As System.Windows.Forms.Button
    Private WithEvents btnsave As System.Windows.Forms.Button
    Private WithEvents btnSearch As System.Windows.Forms.Button
    Private WithEvents btnDelete As System.Windows.Forms.Button
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents dgv1 As System.Windows.Forms.DataGridView
    Private WithEvents grpTaxSetting As System.Windows.Forms.GroupBox
    Private WithEvents lblBook As System.Windows.Forms.Label
    Private WithEvents cmbBook As System.Windows.Forms.ComboBox
    Private WithEvents lblTaxCode As System.Windows.Forms.Label
    Private WithEvents txtTaxCode As System.Windows.Forms.TextBox
    Private WithEvents lblOperator As System.Windows.Forms.Label
    Private WithEvents cmbOperator As System.Windows.Forms.ComboBox
    Private WithEvents lblPercentage As System.Windows.Forms.Label
    Private WithEvents txtPercentage As System.Windows.Forms.TextBox
    Private WithEvents chkRoundOff As System.Windows.Forms.CheckBox
    Private WithEvents lblFormula As System.Windows.Forms.Label
    Private WithEvents txtFormula As System.Windows.Forms.TextBox
    Private WithEvents btnAddLine As System.Windows.Forms.Button
    Private WithEvents btnRemoveLine As System.Windows.Forms.Button
    Private WithEvents dgvTaxSetting As System.Windows.Forms.DataGridView
End Class
