<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDoctorMaster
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
        Me.lblDoctorName = New System.Windows.Forms.Label
        Me.txtDoctorName = New System.Windows.Forms.TextBox
        Me.lblReferenceType = New System.Windows.Forms.Label
        Me.cmbReferenceType = New System.Windows.Forms.ComboBox
        Me.lblDegree = New System.Windows.Forms.Label
        Me.txtDegree = New System.Windows.Forms.TextBox
        Me.lblSpeciality = New System.Windows.Forms.Label
        Me.txtSpeciality = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblMobileNo = New System.Windows.Forms.Label
        Me.txtMobileNo = New System.Windows.Forms.TextBox
        Me.lblPhoneHome = New System.Windows.Forms.Label
        Me.txtPhoneHome = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblClinicName = New System.Windows.Forms.Label
        Me.txtClinicName = New System.Windows.Forms.TextBox
        Me.lblClinicAddress = New System.Windows.Forms.Label
        Me.txtClinicAddress = New System.Windows.Forms.TextBox
        Me.lblClinicPhone = New System.Windows.Forms.Label
        Me.txtClinicPhone = New System.Windows.Forms.TextBox
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.lblCommission = New System.Windows.Forms.Label
        Me.txtCommission = New System.Windows.Forms.TextBox
        Me.lblNoCommission = New System.Windows.Forms.Label
        Me.txtNoCommission = New System.Windows.Forms.TextBox
        Me.lblOnlineDoctorId = New System.Windows.Forms.Label
        Me.txtOnlineDoctorId = New System.Windows.Forms.TextBox
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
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
        Me.lbltitle.Text = "Reference Master"
        Me.lblmode.AutoSize = True
        Me.lblmode.Visible = False
        Me.lblmode.Location = New System.Drawing.Point(5, 5)
        Me.lblmode.Name = "lblmode"
        Me.lblmode.Text = "INS"
        Me.lblId.AutoSize = True
        Me.lblId.Location = New System.Drawing.Point(10, 43)
        Me.lblId.Name = "lblId"
        Me.lblId.Text = "Reference Id"
        Me.txtId.ReadOnly = True
        Me.txtId.Location = New System.Drawing.Point(120, 40)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(80, 21)
        Me.txtId.TabIndex = 0
        Me.lblDoctorName.AutoSize = True
        Me.lblDoctorName.Location = New System.Drawing.Point(10, 69)
        Me.lblDoctorName.Name = "lblDoctorName"
        Me.lblDoctorName.Text = "Reference Name"
        Me.txtDoctorName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDoctorName.Location = New System.Drawing.Point(120, 66)
        Me.txtDoctorName.Name = "txtDoctorName"
        Me.txtDoctorName.Size = New System.Drawing.Size(200, 21)
        Me.txtDoctorName.TabIndex = 1
        Me.lblReferenceType.AutoSize = True
        Me.lblReferenceType.Location = New System.Drawing.Point(10, 95)
        Me.lblReferenceType.Name = "lblReferenceType"
        Me.lblReferenceType.Text = "Reference Type"
        Me.cmbReferenceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReferenceType.Items.AddRange(New Object() {"DOCTOR", "OTHER"})
        Me.cmbReferenceType.Location = New System.Drawing.Point(120, 92)
        Me.cmbReferenceType.Name = "cmbReferenceType"
        Me.cmbReferenceType.Size = New System.Drawing.Size(200, 21)
        Me.cmbReferenceType.TabIndex = 2
        Me.lblDegree.AutoSize = True
        Me.lblDegree.Location = New System.Drawing.Point(10, 121)
        Me.lblDegree.Name = "lblDegree"
        Me.lblDegree.Text = "Degree"
        Me.txtDegree.Location = New System.Drawing.Point(120, 118)
        Me.txtDegree.Name = "txtDegree"
        Me.txtDegree.Size = New System.Drawing.Size(200, 21)
        Me.txtDegree.TabIndex = 3
        Me.lblSpeciality.AutoSize = True
        Me.lblSpeciality.Location = New System.Drawing.Point(10, 147)
        Me.lblSpeciality.Name = "lblSpeciality"
        Me.lblSpeciality.Text = "Speciality"
        Me.txtSpeciality.Location = New System.Drawing.Point(120, 144)
        Me.txtSpeciality.Name = "txtSpeciality"
        Me.txtSpeciality.Size = New System.Drawing.Size(200, 21)
        Me.txtSpeciality.TabIndex = 4
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(10, 173)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Text = "Address"
        Me.txtAddress.Location = New System.Drawing.Point(120, 170)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(200, 21)
        Me.txtAddress.TabIndex = 5
        Me.lblMobileNo.AutoSize = True
        Me.lblMobileNo.Location = New System.Drawing.Point(10, 199)
        Me.lblMobileNo.Name = "lblMobileNo"
        Me.lblMobileNo.Text = "Mobile No."
        Me.txtMobileNo.Location = New System.Drawing.Point(120, 196)
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(200, 21)
        Me.txtMobileNo.TabIndex = 6
        Me.lblPhoneHome.AutoSize = True
        Me.lblPhoneHome.Location = New System.Drawing.Point(10, 225)
        Me.lblPhoneHome.Name = "lblPhoneHome"
        Me.lblPhoneHome.Text = "Phone (Home)"
        Me.txtPhoneHome.Location = New System.Drawing.Point(120, 222)
        Me.txtPhoneHome.Name = "txtPhoneHome"
        Me.txtPhoneHome.Size = New System.Drawing.Size(200, 21)
        Me.txtPhoneHome.TabIndex = 7
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(10, 251)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Text = "Email"
        Me.txtEmail.Location = New System.Drawing.Point(120, 248)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(200, 21)
        Me.txtEmail.TabIndex = 8
        Me.lblClinicName.AutoSize = True
        Me.lblClinicName.Location = New System.Drawing.Point(340, 43)
        Me.lblClinicName.Name = "lblClinicName"
        Me.lblClinicName.Text = "Clinic Name"
        Me.txtClinicName.Location = New System.Drawing.Point(450, 40)
        Me.txtClinicName.Name = "txtClinicName"
        Me.txtClinicName.Size = New System.Drawing.Size(200, 21)
        Me.txtClinicName.TabIndex = 9
        Me.lblClinicAddress.AutoSize = True
        Me.lblClinicAddress.Location = New System.Drawing.Point(340, 69)
        Me.lblClinicAddress.Name = "lblClinicAddress"
        Me.lblClinicAddress.Text = "Clinic Address"
        Me.txtClinicAddress.Location = New System.Drawing.Point(450, 66)
        Me.txtClinicAddress.Name = "txtClinicAddress"
        Me.txtClinicAddress.Size = New System.Drawing.Size(200, 21)
        Me.txtClinicAddress.TabIndex = 10
        Me.lblClinicPhone.AutoSize = True
        Me.lblClinicPhone.Location = New System.Drawing.Point(340, 95)
        Me.lblClinicPhone.Name = "lblClinicPhone"
        Me.lblClinicPhone.Text = "Clinic Phone"
        Me.txtClinicPhone.Location = New System.Drawing.Point(450, 92)
        Me.txtClinicPhone.Name = "txtClinicPhone"
        Me.txtClinicPhone.Size = New System.Drawing.Size(200, 21)
        Me.txtClinicPhone.TabIndex = 11
        Me.lblFax.AutoSize = True
        Me.lblFax.Location = New System.Drawing.Point(340, 121)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Text = "Fax"
        Me.txtFax.Location = New System.Drawing.Point(450, 118)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(200, 21)
        Me.txtFax.TabIndex = 12
        Me.lblCommission.AutoSize = True
        Me.lblCommission.Location = New System.Drawing.Point(340, 147)
        Me.lblCommission.Name = "lblCommission"
        Me.lblCommission.Text = "Commission %"
        Me.txtCommission.Location = New System.Drawing.Point(450, 144)
        Me.txtCommission.Name = "txtCommission"
        Me.txtCommission.Size = New System.Drawing.Size(80, 21)
        Me.txtCommission.TabIndex = 13
        Me.lblNoCommission.AutoSize = True
        Me.lblNoCommission.Location = New System.Drawing.Point(340, 173)
        Me.lblNoCommission.Name = "lblNoCommission"
        Me.lblNoCommission.Text = "No Comm. Disc. %"
        Me.txtNoCommission.Location = New System.Drawing.Point(450, 170)
        Me.txtNoCommission.Name = "txtNoCommission"
        Me.txtNoCommission.Size = New System.Drawing.Size(80, 21)
        Me.txtNoCommission.TabIndex = 14
        Me.lblOnlineDoctorId.AutoSize = True
        Me.lblOnlineDoctorId.Location = New System.Drawing.Point(340, 199)
        Me.lblOnlineDoctorId.Name = "lblOnlineDoctorId"
        Me.lblOnlineDoctorId.Text = "Online Doctor Id"
        Me.txtOnlineDoctorId.Location = New System.Drawing.Point(450, 196)
        Me.txtOnlineDoctorId.Name = "txtOnlineDoctorId"
        Me.txtOnlineDoctorId.Size = New System.Drawing.Size(200, 21)
        Me.txtOnlineDoctorId.TabIndex = 15
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.Location = New System.Drawing.Point(340, 225)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Text = "Remarks"
        Me.txtRemarks.Location = New System.Drawing.Point(450, 222)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(200, 21)
        Me.txtRemarks.TabIndex = 16
        Me.lblIsActive.AutoSize = True
        Me.lblIsActive.Location = New System.Drawing.Point(340, 251)
        Me.lblIsActive.Name = "lblIsActive"
        Me.lblIsActive.Text = "Active"
        Me.cmbIsActive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIsActive.Items.AddRange(New Object() {"YES", "NO"})
        Me.cmbIsActive.Location = New System.Drawing.Point(450, 248)
        Me.cmbIsActive.Name = "cmbIsActive"
        Me.cmbIsActive.Size = New System.Drawing.Size(80, 21)
        Me.cmbIsActive.TabIndex = 17
        Me.btnNew.Location = New System.Drawing.Point(147, 282)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(70, 28)
        Me.btnNew.TabIndex = 18
        Me.btnNew.Text = "&NEW"
        Me.btnNew.UseVisualStyleBackColor = True
        Me.btnsave.Location = New System.Drawing.Point(222, 282)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(70, 28)
        Me.btnsave.TabIndex = 19
        Me.btnsave.Text = "&SAVE"
        Me.btnsave.UseVisualStyleBackColor = True
        Me.btnSearch.Location = New System.Drawing.Point(297, 282)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(70, 28)
        Me.btnSearch.TabIndex = 20
        Me.btnSearch.Text = "S&EARCH"
        Me.btnSearch.UseVisualStyleBackColor = True
        Me.btnDelete.Location = New System.Drawing.Point(372, 282)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(70, 28)
        Me.btnDelete.TabIndex = 21
        Me.btnDelete.Text = "&DELETE"
        Me.btnDelete.UseVisualStyleBackColor = True
        Me.btnExit.Location = New System.Drawing.Point(447, 282)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(70, 28)
        Me.btnExit.TabIndex = 22
        Me.btnExit.Text = "E&XIT"
        Me.btnExit.UseVisualStyleBackColor = True
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Location = New System.Drawing.Point(10, 320)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(650, 150)
        Me.dgv1.TabIndex = 23
        '
        'frmDoctorMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(670, 480)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.cmbIsActive)
        Me.Controls.Add(Me.lblIsActive)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.txtOnlineDoctorId)
        Me.Controls.Add(Me.lblOnlineDoctorId)
        Me.Controls.Add(Me.txtNoCommission)
        Me.Controls.Add(Me.lblNoCommission)
        Me.Controls.Add(Me.txtCommission)
        Me.Controls.Add(Me.lblCommission)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.txtClinicPhone)
        Me.Controls.Add(Me.lblClinicPhone)
        Me.Controls.Add(Me.txtClinicAddress)
        Me.Controls.Add(Me.lblClinicAddress)
        Me.Controls.Add(Me.txtClinicName)
        Me.Controls.Add(Me.lblClinicName)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtPhoneHome)
        Me.Controls.Add(Me.lblPhoneHome)
        Me.Controls.Add(Me.txtMobileNo)
        Me.Controls.Add(Me.lblMobileNo)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.txtSpeciality)
        Me.Controls.Add(Me.lblSpeciality)
        Me.Controls.Add(Me.txtDegree)
        Me.Controls.Add(Me.lblDegree)
        Me.Controls.Add(Me.cmbReferenceType)
        Me.Controls.Add(Me.lblReferenceType)
        Me.Controls.Add(Me.txtDoctorName)
        Me.Controls.Add(Me.lblDoctorName)
        Me.Controls.Add(Me.txtId)
        Me.Controls.Add(Me.lblId)
        Me.Controls.Add(Me.lblmode)
        Me.Controls.Add(Me.lbltitle)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmDoctorMaster"
        Me.Text = "Reference Master"
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents lblmode As System.Windows.Forms.Label
    Friend WithEvents lblId As System.Windows.Forms.Label
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents lblDoctorName As System.Windows.Forms.Label
    Friend WithEvents txtDoctorName As System.Windows.Forms.TextBox
    Friend WithEvents lblReferenceType As System.Windows.Forms.Label
    Friend WithEvents cmbReferenceType As System.Windows.Forms.ComboBox
    Friend WithEvents lblDegree As System.Windows.Forms.Label
    Friend WithEvents txtDegree As System.Windows.Forms.TextBox
    Friend WithEvents lblSpeciality As System.Windows.Forms.Label
    Friend WithEvents txtSpeciality As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblMobileNo As System.Windows.Forms.Label
    Friend WithEvents txtMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents lblPhoneHome As System.Windows.Forms.Label
    Friend WithEvents txtPhoneHome As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblClinicName As System.Windows.Forms.Label
    Friend WithEvents txtClinicName As System.Windows.Forms.TextBox
    Friend WithEvents lblClinicAddress As System.Windows.Forms.Label
    Friend WithEvents txtClinicAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblClinicPhone As System.Windows.Forms.Label
    Friend WithEvents txtClinicPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents lblCommission As System.Windows.Forms.Label
    Friend WithEvents txtCommission As System.Windows.Forms.TextBox
    Friend WithEvents lblNoCommission As System.Windows.Forms.Label
    Friend WithEvents txtNoCommission As System.Windows.Forms.TextBox
    Friend WithEvents lblOnlineDoctorId As System.Windows.Forms.Label
    Friend WithEvents txtOnlineDoctorId As System.Windows.Forms.TextBox
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents lblIsActive As System.Windows.Forms.Label
    Friend WithEvents cmbIsActive As System.Windows.Forms.ComboBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
End Class
