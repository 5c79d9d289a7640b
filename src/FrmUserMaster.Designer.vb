<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUserMaster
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
        Me.lblUserName = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.lblUserType = New System.Windows.Forms.Label
        Me.cmbUserType = New System.Windows.Forms.ComboBox
        Me.lblFullName = New System.Windows.Forms.Label
        Me.txtFullName = New System.Windows.Forms.TextBox
        Me.lblDesig = New System.Windows.Forms.Label
        Me.txtDesig = New System.Windows.Forms.TextBox
        Me.lblBirthDate = New System.Windows.Forms.Label
        Me.dtpBirthDate = New System.Windows.Forms.DateTimePicker
        Me.lblMobile = New System.Windows.Forms.Label
        Me.txtMobile = New System.Windows.Forms.TextBox
        Me.lblPhone = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.lblAdd1 = New System.Windows.Forms.Label
        Me.txtAdd1 = New System.Windows.Forms.TextBox
        Me.lblAdd2 = New System.Windows.Forms.Label
        Me.txtAdd2 = New System.Windows.Forms.TextBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.lblState = New System.Windows.Forms.Label
        Me.txtState = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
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
        Me.lbltitle.Text = "User Master"
        Me.lblmode.AutoSize = True
        Me.lblmode.Visible = False
        Me.lblmode.Location = New System.Drawing.Point(5, 5)
        Me.lblmode.Name = "lblmode"
        Me.lblmode.Text = "INS"
        Me.lblId.AutoSize = True
        Me.lblId.Location = New System.Drawing.Point(10, 43)
        Me.lblId.Name = "lblId"
        Me.lblId.Text = "User Id"
        Me.txtId.ReadOnly = True
        Me.txtId.Location = New System.Drawing.Point(120, 40)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(80, 21)
        Me.txtId.TabIndex = 0
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Location = New System.Drawing.Point(10, 69)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Text = "User Name"
        Me.txtUserName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUserName.MaxLength = 50
        Me.txtUserName.Location = New System.Drawing.Point(120, 66)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(200, 21)
        Me.txtUserName.TabIndex = 1
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(10, 95)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Text = "Password"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Location = New System.Drawing.Point(120, 92)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(200, 21)
        Me.txtPassword.TabIndex = 2
        Me.lblUserType.AutoSize = True
        Me.lblUserType.Location = New System.Drawing.Point(10, 121)
        Me.lblUserType.Name = "lblUserType"
        Me.lblUserType.Text = "User Type"
        Me.cmbUserType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUserType.Items.AddRange(New Object() {"Admin", "User"})
        Me.cmbUserType.Location = New System.Drawing.Point(120, 118)
        Me.cmbUserType.Name = "cmbUserType"
        Me.cmbUserType.Size = New System.Drawing.Size(200, 21)
        Me.cmbUserType.TabIndex = 3
        Me.lblFullName.AutoSize = True
        Me.lblFullName.Location = New System.Drawing.Point(10, 147)
        Me.lblFullName.Name = "lblFullName"
        Me.lblFullName.Text = "Full Name"
        Me.txtFullName.MaxLength = 50
        Me.txtFullName.Location = New System.Drawing.Point(120, 144)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(200, 21)
        Me.txtFullName.TabIndex = 4
        Me.lblDesig.AutoSize = True
        Me.lblDesig.Location = New System.Drawing.Point(10, 173)
        Me.lblDesig.Name = "lblDesig"
        Me.lblDesig.Text = "Designation"
        Me.txtDesig.Location = New System.Drawing.Point(120, 170)
        Me.txtDesig.Name = "txtDesig"
        Me.txtDesig.Size = New System.Drawing.Size(200, 21)
        Me.txtDesig.TabIndex = 5
        Me.lblBirthDate.AutoSize = True
        Me.lblBirthDate.Location = New System.Drawing.Point(10, 199)
        Me.lblBirthDate.Name = "lblBirthDate"
        Me.lblBirthDate.Text = "Birth Date"
        Me.dtpBirthDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpBirthDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBirthDate.ShowCheckBox = True
        Me.dtpBirthDate.Location = New System.Drawing.Point(120, 196)
        Me.dtpBirthDate.Name = "dtpBirthDate"
        Me.dtpBirthDate.Size = New System.Drawing.Size(200, 21)
        Me.dtpBirthDate.TabIndex = 6
        Me.lblMobile.AutoSize = True
        Me.lblMobile.Location = New System.Drawing.Point(340, 43)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Text = "Mobile"
        Me.txtMobile.Location = New System.Drawing.Point(450, 40)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(200, 21)
        Me.txtMobile.TabIndex = 7
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(340, 69)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Text = "Phone"
        Me.txtPhone.Location = New System.Drawing.Point(450, 66)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(200, 21)
        Me.txtPhone.TabIndex = 8
        Me.lblAdd1.AutoSize = True
        Me.lblAdd1.Location = New System.Drawing.Point(340, 95)
        Me.lblAdd1.Name = "lblAdd1"
        Me.lblAdd1.Text = "Address 1"
        Me.txtAdd1.Location = New System.Drawing.Point(450, 92)
        Me.txtAdd1.Name = "txtAdd1"
        Me.txtAdd1.Size = New System.Drawing.Size(200, 21)
        Me.txtAdd1.TabIndex = 9
        Me.lblAdd2.AutoSize = True
        Me.lblAdd2.Location = New System.Drawing.Point(340, 121)
        Me.lblAdd2.Name = "lblAdd2"
        Me.lblAdd2.Text = "Address 2"
        Me.txtAdd2.Location = New System.Drawing.Point(450, 118)
        Me.txtAdd2.Name = "txtAdd2"
        Me.txtAdd2.Size = New System.Drawing.Size(200, 21)
        Me.txtAdd2.TabIndex = 10
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(340, 147)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Text = "City"
        Me.txtCity.Location = New System.Drawing.Point(450, 144)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(200, 21)
        Me.txtCity.TabIndex = 11
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(340, 173)
        Me.lblState.Name = "lblState"
        Me.lblState.Text = "State"
        Me.txtState.Location = New System.Drawing.Point(450, 170)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(200, 21)
        Me.txtState.TabIndex = 12
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(340, 199)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Text = "Email"
        Me.txtEmail.Location = New System.Drawing.Point(450, 196)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(200, 21)
        Me.txtEmail.TabIndex = 13
        Me.btnNew.Location = New System.Drawing.Point(147, 230)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(70, 28)
        Me.btnNew.TabIndex = 14
        Me.btnNew.Text = "&NEW"
        Me.btnNew.UseVisualStyleBackColor = True
        Me.btnsave.Location = New System.Drawing.Point(222, 230)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(70, 28)
        Me.btnsave.TabIndex = 15
        Me.btnsave.Text = "&SAVE"
        Me.btnsave.UseVisualStyleBackColor = True
        Me.btnSearch.Location = New System.Drawing.Point(297, 230)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(70, 28)
        Me.btnSearch.TabIndex = 16
        Me.btnSearch.Text = "S&EARCH"
        Me.btnSearch.UseVisualStyleBackColor = True
        Me.btnDelete.Location = New System.Drawing.Point(372, 230)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(70, 28)
        Me.btnDelete.TabIndex = 17
        Me.btnDelete.Text = "&DELETE"
        Me.btnDelete.UseVisualStyleBackColor = True
        Me.btnExit.Location = New System.Drawing.Point(447, 230)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(70, 28)
        Me.btnExit.TabIndex = 18
        Me.btnExit.Text = "E&XIT"
        Me.btnExit.UseVisualStyleBackColor = True
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Location = New System.Drawing.Point(10, 268)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(650, 150)
        Me.dgv1.TabIndex = 19
        '
        'FrmUserMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(670, 428)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtAdd2)
        Me.Controls.Add(Me.lblAdd2)
        Me.Controls.Add(Me.txtAdd1)
        Me.Controls.Add(Me.lblAdd1)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.lblMobile)
        Me.Controls.Add(Me.dtpBirthDate)
        Me.Controls.Add(Me.lblBirthDate)
        Me.Controls.Add(Me.txtDesig)
        Me.Controls.Add(Me.lblDesig)
        Me.Controls.Add(Me.txtFullName)
        Me.Controls.Add(Me.lblFullName)
        Me.Controls.Add(Me.cmbUserType)
        Me.Controls.Add(Me.lblUserType)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.txtId)
        Me.Controls.Add(Me.lblId)
        Me.Controls.Add(Me.lblmode)
        Me.Controls.Add(Me.lbltitle)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmUserMaster"
        Me.Text = "User Master"
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents lblmode As System.Windows.Forms.Label
    Friend WithEvents lblId As System.Windows.Forms.Label
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblUserType As System.Windows.Forms.Label
    Friend WithEvents cmbUserType As System.Windows.Forms.ComboBox
    Friend WithEvents lblFullName As System.Windows.Forms.Label
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox
    Friend WithEvents lblDesig As System.Windows.Forms.Label
    Friend WithEvents txtDesig As System.Windows.Forms.TextBox
    Friend WithEvents lblBirthDate As System.Windows.Forms.Label
    Friend WithEvents dtpBirthDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblAdd1 As System.Windows.Forms.Label
    Friend WithEvents txtAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAdd2 As System.Windows.Forms.Label
    Friend WithEvents txtAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
End Class
