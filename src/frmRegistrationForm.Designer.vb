<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistrationForm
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
        Me.lblCmpName = New System.Windows.Forms.Label
        Me.txtCmpName = New System.Windows.Forms.TextBox
        Me.lblShortName = New System.Windows.Forms.Label
        Me.txtShortName = New System.Windows.Forms.TextBox
        Me.lblContactPerson = New System.Windows.Forms.Label
        Me.txtContactPerson = New System.Windows.Forms.TextBox
        Me.lblAdd1 = New System.Windows.Forms.Label
        Me.txtAdd1 = New System.Windows.Forms.TextBox
        Me.lblAdd2 = New System.Windows.Forms.Label
        Me.txtAdd2 = New System.Windows.Forms.TextBox
        Me.lblAdd3 = New System.Windows.Forms.Label
        Me.txtAdd3 = New System.Windows.Forms.TextBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.lblPhone = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.lblMobile = New System.Windows.Forms.Label
        Me.txtMobile = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblGstNo = New System.Windows.Forms.Label
        Me.txtGstNo = New System.Windows.Forms.TextBox
        Me.lblPanNo = New System.Windows.Forms.Label
        Me.txtPanNo = New System.Windows.Forms.TextBox
        Me.lblPer1 = New System.Windows.Forms.Label
        Me.dtpPer1 = New System.Windows.Forms.DateTimePicker
        Me.lblPer2 = New System.Windows.Forms.Label
        Me.dtpPer2 = New System.Windows.Forms.DateTimePicker
        Me.btnsave = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lbltitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lbltitle.ForeColor = System.Drawing.Color.Navy
        Me.lbltitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbltitle.Location = New System.Drawing.Point(0, 0)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(670, 30)
        Me.lbltitle.Text = "Registration"
        Me.lblCmpName.AutoSize = True
        Me.lblCmpName.Location = New System.Drawing.Point(10, 43)
        Me.lblCmpName.Name = "lblCmpName"
        Me.lblCmpName.Text = "Lab Name"
        Me.txtCmpName.MaxLength = 50
        Me.txtCmpName.Location = New System.Drawing.Point(120, 40)
        Me.txtCmpName.Name = "txtCmpName"
        Me.txtCmpName.Size = New System.Drawing.Size(200, 21)
        Me.txtCmpName.TabIndex = 0
        Me.lblShortName.AutoSize = True
        Me.lblShortName.Location = New System.Drawing.Point(10, 69)
        Me.lblShortName.Name = "lblShortName"
        Me.lblShortName.Text = "Short Name"
        Me.txtShortName.MaxLength = 50
        Me.txtShortName.Location = New System.Drawing.Point(120, 66)
        Me.txtShortName.Name = "txtShortName"
        Me.txtShortName.Size = New System.Drawing.Size(200, 21)
        Me.txtShortName.TabIndex = 1
        Me.lblContactPerson.AutoSize = True
        Me.lblContactPerson.Location = New System.Drawing.Point(10, 95)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Text = "Contact Person"
        Me.txtContactPerson.MaxLength = 100
        Me.txtContactPerson.Location = New System.Drawing.Point(120, 92)
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(200, 21)
        Me.txtContactPerson.TabIndex = 2
        Me.lblAdd1.AutoSize = True
        Me.lblAdd1.Location = New System.Drawing.Point(10, 121)
        Me.lblAdd1.Name = "lblAdd1"
        Me.lblAdd1.Text = "Address 1"
        Me.txtAdd1.MaxLength = 70
        Me.txtAdd1.Location = New System.Drawing.Point(120, 118)
        Me.txtAdd1.Name = "txtAdd1"
        Me.txtAdd1.Size = New System.Drawing.Size(200, 21)
        Me.txtAdd1.TabIndex = 3
        Me.lblAdd2.AutoSize = True
        Me.lblAdd2.Location = New System.Drawing.Point(10, 147)
        Me.lblAdd2.Name = "lblAdd2"
        Me.lblAdd2.Text = "Address 2"
        Me.txtAdd2.MaxLength = 70
        Me.txtAdd2.Location = New System.Drawing.Point(120, 144)
        Me.txtAdd2.Name = "txtAdd2"
        Me.txtAdd2.Size = New System.Drawing.Size(200, 21)
        Me.txtAdd2.TabIndex = 4
        Me.lblAdd3.AutoSize = True
        Me.lblAdd3.Location = New System.Drawing.Point(10, 173)
        Me.lblAdd3.Name = "lblAdd3"
        Me.lblAdd3.Text = "Address 3"
        Me.txtAdd3.MaxLength = 70
        Me.txtAdd3.Location = New System.Drawing.Point(120, 170)
        Me.txtAdd3.Name = "txtAdd3"
        Me.txtAdd3.Size = New System.Drawing.Size(200, 21)
        Me.txtAdd3.TabIndex = 5
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(10, 199)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Text = "City"
        Me.txtCity.MaxLength = 50
        Me.txtCity.Location = New System.Drawing.Point(120, 196)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(200, 21)
        Me.txtCity.TabIndex = 6
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(340, 43)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Text = "Phone"
        Me.txtPhone.MaxLength = 50
        Me.txtPhone.Location = New System.Drawing.Point(450, 40)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(200, 21)
        Me.txtPhone.TabIndex = 7
        Me.lblMobile.AutoSize = True
        Me.lblMobile.Location = New System.Drawing.Point(340, 69)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Text = "Mobile"
        Me.txtMobile.MaxLength = 50
        Me.txtMobile.Location = New System.Drawing.Point(450, 66)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(200, 21)
        Me.txtMobile.TabIndex = 8
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(340, 95)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Text = "Email"
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Location = New System.Drawing.Point(450, 92)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(200, 21)
        Me.txtEmail.TabIndex = 9
        Me.lblGstNo.AutoSize = True
        Me.lblGstNo.Location = New System.Drawing.Point(340, 121)
        Me.lblGstNo.Name = "lblGstNo"
        Me.lblGstNo.Text = "GST No."
        Me.txtGstNo.MaxLength = 50
        Me.txtGstNo.Location = New System.Drawing.Point(450, 118)
        Me.txtGstNo.Name = "txtGstNo"
        Me.txtGstNo.Size = New System.Drawing.Size(200, 21)
        Me.txtGstNo.TabIndex = 10
        Me.lblPanNo.AutoSize = True
        Me.lblPanNo.Location = New System.Drawing.Point(340, 147)
        Me.lblPanNo.Name = "lblPanNo"
        Me.lblPanNo.Text = "PAN No."
        Me.txtPanNo.MaxLength = 50
        Me.txtPanNo.Location = New System.Drawing.Point(450, 144)
        Me.txtPanNo.Name = "txtPanNo"
        Me.txtPanNo.Size = New System.Drawing.Size(200, 21)
        Me.txtPanNo.TabIndex = 11
        Me.lblPer1.AutoSize = True
        Me.lblPer1.Location = New System.Drawing.Point(340, 173)
        Me.lblPer1.Name = "lblPer1"
        Me.lblPer1.Text = "Period From"
        Me.dtpPer1.CustomFormat = "dd/MM/yyyy"
        Me.dtpPer1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPer1.Location = New System.Drawing.Point(450, 170)
        Me.dtpPer1.Name = "dtpPer1"
        Me.dtpPer1.Size = New System.Drawing.Size(100, 21)
        Me.dtpPer1.TabIndex = 12
        Me.lblPer2.AutoSize = True
        Me.lblPer2.Location = New System.Drawing.Point(340, 199)
        Me.lblPer2.Name = "lblPer2"
        Me.lblPer2.Text = "Period To"
        Me.dtpPer2.CustomFormat = "dd/MM/yyyy"
        Me.dtpPer2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPer2.Location = New System.Drawing.Point(450, 196)
        Me.dtpPer2.Name = "dtpPer2"
        Me.dtpPer2.Size = New System.Drawing.Size(100, 21)
        Me.dtpPer2.TabIndex = 13
        Me.btnsave.Location = New System.Drawing.Point(260, 230)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(70, 28)
        Me.btnsave.TabIndex = 14
        Me.btnsave.Text = "&SAVE"
        Me.btnsave.UseVisualStyleBackColor = True
        Me.btnExit.Location = New System.Drawing.Point(335, 230)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(70, 28)
        Me.btnExit.TabIndex = 15
        Me.btnExit.Text = "E&XIT"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'frmRegistrationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(670, 268)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.dtpPer2)
        Me.Controls.Add(Me.lblPer2)
        Me.Controls.Add(Me.dtpPer1)
        Me.Controls.Add(Me.lblPer1)
        Me.Controls.Add(Me.txtPanNo)
        Me.Controls.Add(Me.lblPanNo)
        Me.Controls.Add(Me.txtGstNo)
        Me.Controls.Add(Me.lblGstNo)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.lblMobile)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtAdd3)
        Me.Controls.Add(Me.lblAdd3)
        Me.Controls.Add(Me.txtAdd2)
        Me.Controls.Add(Me.lblAdd2)
        Me.Controls.Add(Me.txtAdd1)
        Me.Controls.Add(Me.lblAdd1)
        Me.Controls.Add(Me.txtContactPerson)
        Me.Controls.Add(Me.lblContactPerson)
        Me.Controls.Add(Me.txtShortName)
        Me.Controls.Add(Me.lblShortName)
        Me.Controls.Add(Me.txtCmpName)
        Me.Controls.Add(Me.lblCmpName)
        Me.Controls.Add(Me.lbltitle)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmRegistrationForm"
        Me.Text = "Registration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents lblCmpName As System.Windows.Forms.Label
    Friend WithEvents txtCmpName As System.Windows.Forms.TextBox
    Friend WithEvents lblShortName As System.Windows.Forms.Label
    Friend WithEvents txtShortName As System.Windows.Forms.TextBox
    Friend WithEvents lblContactPerson As System.Windows.Forms.Label
    Friend WithEvents txtContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents lblAdd1 As System.Windows.Forms.Label
    Friend WithEvents txtAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAdd2 As System.Windows.Forms.Label
    Friend WithEvents txtAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents lblAdd3 As System.Windows.Forms.Label
    Friend WithEvents txtAdd3 As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblGstNo As System.Windows.Forms.Label
    Friend WithEvents txtGstNo As System.Windows.Forms.TextBox
    Friend WithEvents lblPanNo As System.Windows.Forms.Label
    Friend WithEvents txtPanNo As System.Windows.Forms.TextBox
    Friend WithEvents lblPer1 As System.Windows.Forms.Label
    Friend WithEvents dtpPer1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPer2 As System.Windows.Forms.Label
    Friend WithEvents dtpPer2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
