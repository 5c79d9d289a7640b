<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemMaster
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
        Me.lbltitle = New System.Windows.Forms.Label
        Me.lblmode = New System.Windows.Forms.Label
        Me.lblId = New System.Windows.Forms.Label
        Me.txtId = New System.Windows.Forms.TextBox
        Me.lblItemGroup = New System.Windows.Forms.Label
        Me.cmbItemGroup = New System.Windows.Forms.ComboBox
        Me.lblItemCode = New System.Windows.Forms.Label
        Me.txtItemCode = New System.Windows.Forms.TextBox
        Me.lblItemName = New System.Windows.Forms.Label
        Me.txtItemName = New System.Windows.Forms.TextBox
        Me.lblAlias = New System.Windows.Forms.Label
        Me.txtAlias = New System.Windows.Forms.TextBox
        Me.lblUnit = New System.Windows.Forms.Label
        Me.cmbUnit = New System.Windows.Forms.ComboBox
        Me.lblRate = New System.Windows.Forms.Label
        Me.txtRate = New System.Windows.Forms.TextBox
        Me.lblRatePer = New System.Windows.Forms.Label
        Me.cmbRatePer = New System.Windows.Forms.ComboBox
        Me.lblCalculativeUnit = New System.Windows.Forms.Label
        Me.txtCalculativeUnit = New System.Windows.Forms.TextBox
        Me.lblHSNCode = New System.Windows.Forms.Label
        Me.txtHSNCode = New System.Windows.Forms.TextBox
        Me.lblGST = New System.Windows.Forms.Label
        Me.txtGST = New System.Windows.Forms.TextBox
        Me.lblCheckLowerLimit = New System.Windows.Forms.Label
        Me.chkLowerLimit = New System.Windows.Forms.CheckBox
        Me.lblLowerLimit = New System.Windows.Forms.Label
        Me.txtLowerLimit = New System.Windows.Forms.TextBox
        Me.lblCheckUpperLimit = New System.Windows.Forms.Label
        Me.chkUpperLimit = New System.Windows.Forms.CheckBox
        Me.lblUpperLimit = New System.Windows.Forms.Label
        Me.txtUpperLimit = New System.Windows.Forms.TextBox
        Me.lblIsActive = New System.Windows.Forms.Label
        Me.cmbIsActive = New System.Windows.Forms.ComboBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnsave = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.dgv1 = New System.Windows.Forms.DataGridView
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lbltitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lbltitle.ForeColor = System.Drawing.Color.Navy
        Me.lbltitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbltitle.Location = New System.Drawing.Point(0, 0)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(670, 30)
        Me.lbltitle.Text = "Item Master"
        Me.lblmode.AutoSize = True
        Me.lblmode.Visible = False
        Me.lblmode.Location = New System.Drawing.Point(5, 5)
        Me.lblmode.Name = "lblmode"
        Me.lblmode.Text = "INS"
        Me.lblId.AutoSize = True
        Me.lblId.Location = New System.Drawing.Point(10, 43)
        Me.lblId.Name = "lblId"
        Me.lblId.Text = "Item Id"
        Me.txtId.ReadOnly = True
        Me.txtId.Location = New System.Drawing.Point(120, 40)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(80, 21)
        Me.txtId.TabIndex = 0
        Me.lblItemGroup.AutoSize = True
        Me.lblItemGroup.Location = New System.Drawing.Point(10, 69)
        Me.lblItemGroup.Name = "lblItemGroup"
        Me.lblItemGroup.Text = "Item Group"
        Me.cmbItemGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItemGroup.Location = New System.Drawing.Point(120, 66)
        Me.cmbItemGroup.Name = "cmbItemGroup"
        Me.cmbItemGroup.Size = New System.Drawing.Size(200, 21)
        Me.cmbItemGroup.TabIndex = 1
        Me.lblItemCode.AutoSize = True
        Me.lblItemCode.Location = New System.Drawing.Point(10, 95)
        Me.lblItemCode.Name = "lblItemCode"
        Me.lblItemCode.Text = "Item Code"
        Me.txtItemCode.MaxLength = 25
        Me.txtItemCode.Location = New System.Drawing.Point(120, 92)
        Me.txtItemCode.Name = "txtItemCode"
        Me.txtItemCode.Size = New System.Drawing.Size(200, 21)
        Me.txtItemCode.TabIndex = 2
        Me.lblItemName.AutoSize = True
        Me.lblItemName.Location = New System.Drawing.Point(10, 121)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.Text = "Item Name"
        Me.txtItemName.MaxLength = 100
        Me.txtItemName.Location = New System.Drawing.Point(120, 118)
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.Size = New System.Drawing.Size(200, 21)
        Me.txtItemName.TabIndex = 3
        Me.lblAlias.AutoSize = True
        Me.lblAlias.Location = New System.Drawing.Point(10, 147)
        Me.lblAlias.Name = "lblAlias"
        Me.lblAlias.Text = "Alias"
        Me.txtAlias.MaxLength = 100
        Me.txtAlias.Location = New System.Drawing.Point(120, 144)
        Me.txtAlias.Name = "txtAlias"
        Me.txtAlias.Size = New System.Drawing.Size(200, 21)
        Me.txtAlias.TabIndex = 4
        Me.lblUnit.AutoSize = True
        Me.lblUnit.Location = New System.Drawing.Point(10, 173)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Text = "Unit"
        Me.cmbUnit.MaxLength = 15
        Me.cmbUnit.Location = New System.Drawing.Point(120, 170)
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.Size = New System.Drawing.Size(200, 21)
        Me.cmbUnit.TabIndex = 5
        Me.lblRate.AutoSize = True
        Me.lblRate.Location = New System.Drawing.Point(10, 199)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Text = "Rate"
        Me.txtRate.Location = New System.Drawing.Point(120, 196)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(80, 21)
        Me.txtRate.TabIndex = 6
        Me.lblRatePer.AutoSize = True
        Me.lblRatePer.Location = New System.Drawing.Point(10, 225)
        Me.lblRatePer.Name = "lblRatePer"
        Me.lblRatePer.Text = "Rate Per"
        Me.cmbRatePer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRatePer.Items.AddRange(New Object() {"Quantity", "Pieces", "None"})
        Me.cmbRatePer.Location = New System.Drawing.Point(120, 222)
        Me.cmbRatePer.Name = "cmbRatePer"
        Me.cmbRatePer.Size = New System.Drawing.Size(200, 21)
        Me.cmbRatePer.TabIndex = 7
        Me.lblCalculativeUnit.AutoSize = True
        Me.lblCalculativeUnit.Location = New System.Drawing.Point(340, 43)
        Me.lblCalculativeUnit.Name = "lblCalculativeUnit"
        Me.lblCalculativeUnit.Text = "Calculative Unit"
        Me.txtCalculativeUnit.MaxLength = 100
        Me.txtCalculativeUnit.Location = New System.Drawing.Point(450, 40)
        Me.txtCalculativeUnit.Name = "txtCalculativeUnit"
        Me.txtCalculativeUnit.Size = New System.Drawing.Size(200, 21)
        Me.txtCalculativeUnit.TabIndex = 8
        Me.lblHSNCode.AutoSize = True
        Me.lblHSNCode.Location = New System.Drawing.Point(340, 69)
        Me.lblHSNCode.Name = "lblHSNCode"
        Me.lblHSNCode.Text = "HSN Code"
        Me.txtHSNCode.MaxLength = 25
        Me.txtHSNCode.Location = New System.Drawing.Point(450, 66)
        Me.txtHSNCode.Name = "txtHSNCode"
        Me.txtHSNCode.Size = New System.Drawing.Size(200, 21)
        Me.txtHSNCode.TabIndex = 9
        Me.lblGST.AutoSize = True
        Me.lblGST.Location = New System.Drawing.Point(340, 95)
        Me.lblGST.Name = "lblGST"
        Me.lblGST.Text = "GST %"
        Me.txtGST.Location = New System.Drawing.Point(450, 92)
        Me.txtGST.Name = "txtGST"
        Me.txtGST.Size = New System.Drawing.Size(80, 21)
        Me.txtGST.TabIndex = 10
        Me.lblCheckLowerLimit.AutoSize = True
        Me.lblCheckLowerLimit.Location = New System.Drawing.Point(340, 121)
        Me.lblCheckLowerLimit.Name = "lblCheckLowerLimit"
        Me.lblCheckLowerLimit.Text = "Check Lower Limit"
        Me.chkLowerLimit.Location = New System.Drawing.Point(450, 118)
        Me.chkLowerLimit.Name = "chkLowerLimit"
        Me.chkLowerLimit.Size = New System.Drawing.Size(20, 20)
        Me.chkLowerLimit.TabIndex = 11
        Me.lblLowerLimit.AutoSize = True
        Me.lblLowerLimit.Location = New System.Drawing.Point(340, 147)
        Me.lblLowerLimit.Name = "lblLowerLimit"
        Me.lblLowerLimit.Text = "Lower Limit"
        Me.txtLowerLimit.Location = New System.Drawing.Point(450, 144)
        Me.txtLowerLimit.Name = "txtLowerLimit"
        Me.txtLowerLimit.Size = New System.Drawing.Size(80, 21)
        Me.txtLowerLimit.TabIndex = 12
        Me.lblCheckUpperLimit.AutoSize = True
        Me.lblCheckUpperLimit.Location = New System.Drawing.Point(340, 173)
        Me.lblCheckUpperLimit.Name = "lblCheckUpperLimit"
        Me.lblCheckUpperLimit.Text = "Check Upper Limit"
        Me.chkUpperLimit.Location = New System.Drawing.Point(450, 170)
        Me.chkUpperLimit.Name = "chkUpperLimit"
        Me.chkUpperLimit.Size = New System.Drawing.Size(20, 20)
        Me.chkUpperLimit.TabIndex = 13
        Me.lblUpperLimit.AutoSize = True
        Me.lblUpperLimit.Location = New System.Drawing.Point(340, 199)
        Me.lblUpperLimit.Name = "lblUpperLimit"
        Me.lblUpperLimit.Text = "Upper Limit"
        Me.txtUpperLimit.Location = New System.Drawing.Point(450, 196)
        Me.txtUpperLimit.Name = "txtUpperLimit"
        Me.txtUpperLimit.Size = New System.Drawing.Size(80, 21)
        Me.txtUpperLimit.TabIndex = 14
        Me.lblIsActive.AutoSize = True
        Me.lblIsActive.Location = New System.Drawing.Point(340, 225)
        Me.lblIsActive.Name = "lblIsActive"
        Me.lblIsActive.Text = "Active"
        Me.cmbIsActive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIsActive.Items.AddRange(New Object() {"YES", "NO"})
        Me.cmbIsActive.Location = New System.Drawing.Point(450, 222)
        Me.cmbIsActive.Name = "cmbIsActive"
        Me.cmbIsActive.Size = New System.Drawing.Size(80, 21)
        Me.cmbIsActive.TabIndex = 15
        Me.btnNew.Location = New System.Drawing.Point(147, 256)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(70, 28)
        Me.btnNew.TabIndex = 16
        Me.btnNew.Text = "&NEW"
        Me.btnNew.UseVisualStyleBackColor = True
        Me.btnsave.Location = New System.Drawing.Point(222, 256)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(70, 28)
        Me.btnsave.TabIndex = 17
        Me.btnsave.Text = "&SAVE"
        Me.btnsave.UseVisualStyleBackColor = True
        Me.btnSearch.Location = New System.Drawing.Point(297, 256)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(70, 28)
        Me.btnSearch.TabIndex = 18
        Me.btnSearch.Text = "S&EARCH"
        Me.btnSearch.UseVisualStyleBackColor = True
        Me.btnDelete.Location = New System.Drawing.Point(372, 256)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(70, 28)
        Me.btnDelete.TabIndex = 19
        Me.btnDelete.Text = "&DELETE"
        Me.btnDelete.UseVisualStyleBackColor = True
        Me.btnExit.Location = New System.Drawing.Point(447, 256)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(70, 28)
        Me.btnExit.TabIndex = 20
        Me.btnExit.Text = "E&XIT"
        Me.btnExit.UseVisualStyleBackColor = True
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Location = New System.Drawing.Point(10, 294)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(650, 150)
        Me.dgv1.TabIndex = 21
        '
        'frmItemMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(670, 454)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.cmbIsActive)
        Me.Controls.Add(Me.lblIsActive)
        Me.Controls.Add(Me.txtUpperLimit)
        Me.Controls.Add(Me.lblUpperLimit)
        Me.Controls.Add(Me.chkUpperLimit)
        Me.Controls.Add(Me.lblCheckUpperLimit)
        Me.Controls.Add(Me.txtLowerLimit)
        Me.Controls.Add(Me.lblLowerLimit)
        Me.Controls.Add(Me.chkLowerLimit)
        Me.Controls.Add(Me.lblCheckLowerLimit)
        Me.Controls.Add(Me.txtGST)
        Me.Controls.Add(Me.lblGST)
        Me.Controls.Add(Me.txtHSNCode)
        Me.Controls.Add(Me.lblHSNCode)
        Me.Controls.Add(Me.txtCalculativeUnit)
        Me.Controls.Add(Me.lblCalculativeUnit)
        Me.Controls.Add(Me.cmbRatePer)
        Me.Controls.Add(Me.lblRatePer)
        Me.Controls.Add(Me.txtRate)
        Me.Controls.Add(Me.lblRate)
        Me.Controls.Add(Me.cmbUnit)
        Me.Controls.Add(Me.lblUnit)
        Me.Controls.Add(Me.txtAlias)
        Me.Controls.Add(Me.lblAlias)
        Me.Controls.Add(Me.txtItemName)
        Me.Controls.Add(Me.lblItemName)
        Me.Controls.Add(Me.txtItemCode)
        Me.Controls.Add(Me.lblItemCode)
        Me.Controls.Add(Me.cmbItemGroup)
        Me.Controls.Add(Me.lblItemGroup)
        Me.Controls.Add(Me.txtId)
        Me.Controls.Add(Me.lblId)
        Me.Controls.Add(Me.lblmode)
        Me.Controls.Add(Me.lbltitle)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmItemMaster"
        Me.Text = "Item Master"
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents lblmode As System.Windows.Forms.Label
    Friend WithEvents lblId As System.Windows.Forms.Label
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents lblItemGroup As System.Windows.Forms.Label
    Friend WithEvents cmbItemGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblItemCode As System.Windows.Forms.Label
    Friend WithEvents txtItemCode As System.Windows.Forms.TextBox
    Friend WithEvents lblItemName As System.Windows.Forms.Label
    Friend WithEvents txtItemName As System.Windows.Forms.TextBox
    Friend WithEvents lblAlias As System.Windows.Forms.Label
    Friend WithEvents txtAlias As System.Windows.Forms.TextBox
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents cmbUnit As System.Windows.Forms.ComboBox
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents txtRate As System.Windows.Forms.TextBox
    Friend WithEvents lblRatePer As System.Windows.Forms.Label
    Friend WithEvents cmbRatePer As System.Windows.Forms.ComboBox
    Friend WithEvents lblCalculativeUnit As System.Windows.Forms.Label
    Friend WithEvents txtCalculativeUnit As System.Windows.Forms.TextBox
    Friend WithEvents lblHSNCode As System.Windows.Forms.Label
    Friend WithEvents txtHSNCode As System.Windows.Forms.TextBox
    Friend WithEvents lblGST As System.Windows.Forms.Label
    Friend WithEvents txtGST As System.Windows.Forms.TextBox
    Friend WithEvents lblCheckLowerLimit As System.Windows.Forms.Label
    Friend WithEvents chkLowerLimit As System.Windows.Forms.CheckBox
    Friend WithEvents lblLowerLimit As System.Windows.Forms.Label
    Friend WithEvents txtLowerLimit As System.Windows.Forms.TextBox
    Friend WithEvents lblCheckUpperLimit As System.Windows.Forms.Label
    Friend WithEvents chkUpperLimit As System.Windows.Forms.CheckBox
    Friend WithEvents lblUpperLimit As System.Windows.Forms.Label
    Friend WithEvents txtUpperLimit As System.Windows.Forms.TextBox
    Friend WithEvents lblIsActive As System.Windows.Forms.Label
    Friend WithEvents cmbIsActive As System.Windows.Forms.ComboBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
End Class
