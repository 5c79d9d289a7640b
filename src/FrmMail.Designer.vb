<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMail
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
        Me.lblMailId = New System.Windows.Forms.Label
        Me.txtMailId = New System.Windows.Forms.TextBox
        Me.lblMailPassword = New System.Windows.Forms.Label
        Me.txtMailPassword = New System.Windows.Forms.TextBox
        Me.lblSenderName = New System.Windows.Forms.Label
        Me.txtSenderName = New System.Windows.Forms.TextBox
        Me.lblSmtpHost = New System.Windows.Forms.Label
        Me.txtSmtpHost = New System.Windows.Forms.TextBox
        Me.lblSmtpPort = New System.Windows.Forms.Label
        Me.txtSmtpPort = New System.Windows.Forms.TextBox
        Me.chkSmtpSsl = New System.Windows.Forms.CheckBox
        Me.grpSendTo = New System.Windows.Forms.GroupBox
        Me.chkMailId1 = New System.Windows.Forms.CheckBox
        Me.txtMailId1 = New System.Windows.Forms.TextBox
        Me.chkMailId2 = New System.Windows.Forms.CheckBox
        Me.txtMailId2 = New System.Windows.Forms.TextBox
        Me.chkMailId3 = New System.Windows.Forms.CheckBox
        Me.txtMailId3 = New System.Windows.Forms.TextBox
        Me.chkReferenceDoctor = New System.Windows.Forms.CheckBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpSendTo.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMailId
        '
        Me.lblMailId.AutoSize = True
        Me.lblMailId.Location = New System.Drawing.Point(12, 18)
        Me.lblMailId.Name = "lblMailId"
        Me.lblMailId.Text = "Sender Mail Id"
        '
        'txtMailId
        '
        Me.txtMailId.Location = New System.Drawing.Point(110, 15)
        Me.txtMailId.Name = "txtMailId"
        Me.txtMailId.Size = New System.Drawing.Size(220, 20)
        Me.txtMailId.TabIndex = 1
        '
        'lblMailPassword
        '
        Me.lblMailPassword.AutoSize = True
        Me.lblMailPassword.Location = New System.Drawing.Point(12, 44)
        Me.lblMailPassword.Name = "lblMailPassword"
        Me.lblMailPassword.Text = "Password"
        '
        'txtMailPassword
        '
        Me.txtMailPassword.Location = New System.Drawing.Point(110, 41)
        Me.txtMailPassword.Name = "txtMailPassword"
        Me.txtMailPassword.Size = New System.Drawing.Size(220, 20)
        Me.txtMailPassword.TabIndex = 2
        Me.txtMailPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'lblSenderName
        '
        Me.lblSenderName.AutoSize = True
        Me.lblSenderName.Location = New System.Drawing.Point(12, 70)
        Me.lblSenderName.Name = "lblSenderName"
        Me.lblSenderName.Text = "Sender Name"
        '
        'txtSenderName
        '
        Me.txtSenderName.Location = New System.Drawing.Point(110, 67)
        Me.txtSenderName.Name = "txtSenderName"
        Me.txtSenderName.Size = New System.Drawing.Size(220, 20)
        Me.txtSenderName.TabIndex = 3
        '
        'lblSmtpHost
        '
        Me.lblSmtpHost.AutoSize = True
        Me.lblSmtpHost.Location = New System.Drawing.Point(12, 96)
        Me.lblSmtpHost.Name = "lblSmtpHost"
        Me.lblSmtpHost.Text = "SMTP Host"
        '
        'txtSmtpHost
        '
        Me.txtSmtpHost.Location = New System.Drawing.Point(110, 93)
        Me.txtSmtpHost.Name = "txtSmtpHost"
        Me.txtSmtpHost.Size = New System.Drawing.Size(220, 20)
        Me.txtSmtpHost.TabIndex = 4
        '
        'lblSmtpPort
        '
        Me.lblSmtpPort.AutoSize = True
        Me.lblSmtpPort.Location = New System.Drawing.Point(12, 122)
        Me.lblSmtpPort.Name = "lblSmtpPort"
        Me.lblSmtpPort.Text = "SMTP Port"
        '
        'txtSmtpPort
        '
        Me.txtSmtpPort.Location = New System.Drawing.Point(110, 119)
        Me.txtSmtpPort.Name = "txtSmtpPort"
        Me.txtSmtpPort.Size = New System.Drawing.Size(80, 20)
        Me.txtSmtpPort.TabIndex = 5
        '
        'chkSmtpSsl
        '
        Me.chkSmtpSsl.AutoSize = True
        Me.chkSmtpSsl.Location = New System.Drawing.Point(110, 145)
        Me.chkSmtpSsl.Name = "chkSmtpSsl"
        Me.chkSmtpSsl.TabIndex = 6
        Me.chkSmtpSsl.Text = "SSL"
        Me.chkSmtpSsl.UseVisualStyleBackColor = True
        '
        'chkMailId1
        '
        Me.chkMailId1.AutoSize = True
        Me.chkMailId1.Location = New System.Drawing.Point(10, 22)
        Me.chkMailId1.Name = "chkMailId1"
        Me.chkMailId1.TabIndex = 7
        Me.chkMailId1.Text = "Mail Id 1"
        Me.chkMailId1.UseVisualStyleBackColor = True
        '
        'txtMailId1
        '
        Me.txtMailId1.Location = New System.Drawing.Point(98, 20)
        Me.txtMailId1.Name = "txtMailId1"
        Me.txtMailId1.Size = New System.Drawing.Size(210, 20)
        Me.txtMailId1.TabIndex = 8
        '
        'chkMailId2
        '
        Me.chkMailId2.AutoSize = True
        Me.chkMailId2.Location = New System.Drawing.Point(10, 48)
        Me.chkMailId2.Name = "chkMailId2"
        Me.chkMailId2.TabIndex = 9
        Me.chkMailId2.Text = "Mail Id 2"
        Me.chkMailId2.UseVisualStyleBackColor = True
        '
        'txtMailId2
        '
        Me.txtMailId2.Location = New System.Drawing.Point(98, 46)
        Me.txtMailId2.Name = "txtMailId2"
        Me.txtMailId2.Size = New System.Drawing.Size(210, 20)
        Me.txtMailId2.TabIndex = 10
        '
        'chkMailId3
        '
        Me.chkMailId3.AutoSize = True
        Me.chkMailId3.Location = New System.Drawing.Point(10, 74)
        Me.chkMailId3.Name = "chkMailId3"
        Me.chkMailId3.TabIndex = 11
        Me.chkMailId3.Text = "Mail Id 3"
        Me.chkMailId3.UseVisualStyleBackColor = True
        '
        'txtMailId3
        '
        Me.txtMailId3.Location = New System.Drawing.Point(98, 72)
        Me.txtMailId3.Name = "txtMailId3"
        Me.txtMailId3.Size = New System.Drawing.Size(210, 20)
        Me.txtMailId3.TabIndex = 12
        '
        'chkReferenceDoctor
        '
        Me.chkReferenceDoctor.AutoSize = True
        Me.chkReferenceDoctor.Location = New System.Drawing.Point(10, 100)
        Me.chkReferenceDoctor.Name = "chkReferenceDoctor"
        Me.chkReferenceDoctor.TabIndex = 13
        Me.chkReferenceDoctor.Text = "Reference Doctor"
        Me.chkReferenceDoctor.UseVisualStyleBackColor = True
        '
        'grpSendTo
        '
        Me.grpSendTo.Controls.Add(Me.chkMailId1)
        Me.grpSendTo.Controls.Add(Me.txtMailId1)
        Me.grpSendTo.Controls.Add(Me.chkMailId2)
        Me.grpSendTo.Controls.Add(Me.txtMailId2)
        Me.grpSendTo.Controls.Add(Me.chkMailId3)
        Me.grpSendTo.Controls.Add(Me.txtMailId3)
        Me.grpSendTo.Controls.Add(Me.chkReferenceDoctor)
        Me.grpSendTo.Location = New System.Drawing.Point(12, 170)
        Me.grpSendTo.Name = "grpSendTo"
        Me.grpSendTo.Size = New System.Drawing.Size(320, 125)
        Me.grpSendTo.TabIndex = 14
        Me.grpSendTo.TabStop = False
        Me.grpSendTo.Text = "Send To"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(196, 305)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(66, 25)
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(266, 305)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(66, 25)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'FrmMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(345, 342)
        Me.Controls.Add(Me.lblMailId)
        Me.Controls.Add(Me.txtMailId)
        Me.Controls.Add(Me.lblMailPassword)
        Me.Controls.Add(Me.txtMailPassword)
        Me.Controls.Add(Me.lblSenderName)
        Me.Controls.Add(Me.txtSenderName)
        Me.Controls.Add(Me.lblSmtpHost)
        Me.Controls.Add(Me.txtSmtpHost)
        Me.Controls.Add(Me.lblSmtpPort)
        Me.Controls.Add(Me.txtSmtpPort)
        Me.Controls.Add(Me.chkSmtpSsl)
        Me.Controls.Add(Me.grpSendTo)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FrmMail"
        Me.Text = "Mail Setting"
        Me.grpSendTo.ResumeLayout(False)
        Me.grpSendTo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMailId As System.Windows.Forms.Label
    Friend WithEvents txtMailId As System.Windows.Forms.TextBox
    Friend WithEvents lblMailPassword As System.Windows.Forms.Label
    Friend WithEvents txtMailPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblSenderName As System.Windows.Forms.Label
    Friend WithEvents txtSenderName As System.Windows.Forms.TextBox
    Friend WithEvents lblSmtpHost As System.Windows.Forms.Label
    Friend WithEvents txtSmtpHost As System.Windows.Forms.TextBox
    Friend WithEvents lblSmtpPort As System.Windows.Forms.Label
    Friend WithEvents txtSmtpPort As System.Windows.Forms.TextBox
    Friend WithEvents chkSmtpSsl As System.Windows.Forms.CheckBox
    Friend WithEvents chkMailId1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtMailId1 As System.Windows.Forms.TextBox
    Friend WithEvents chkMailId2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtMailId2 As System.Windows.Forms.TextBox
    Friend WithEvents chkMailId3 As System.Windows.Forms.CheckBox
    Friend WithEvents txtMailId3 As System.Windows.Forms.TextBox
    Friend WithEvents chkReferenceDoctor As System.Windows.Forms.CheckBox
    Friend WithEvents grpSendTo As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
