<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSMSSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSMSSetting))
        Me.txtSMSNo1 = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkSMSNo1 = New System.Windows.Forms.CheckBox
        Me.chkSMSNo2 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSMSNo2 = New System.Windows.Forms.TextBox
        Me.chkSMSNo3 = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSMSNo3 = New System.Windows.Forms.TextBox
        Me.chkReferenceDoctor = New System.Windows.Forms.CheckBox
        Me.grpSendTo = New System.Windows.Forms.GroupBox
        Me.txtSMSNo1Name = New System.Windows.Forms.TextBox
        Me.txtSMSNo2Name = New System.Windows.Forms.TextBox
        Me.txtSMSNo3Name = New System.Windows.Forms.TextBox
        Me.chkPatient = New System.Windows.Forms.CheckBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblReadPort = New System.Windows.Forms.Label
        Me.cmbReadPort = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblSendPort = New System.Windows.Forms.Label
        Me.cmbSendPort = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblSize = New System.Windows.Forms.Label
        Me.txtSMSSize = New System.Windows.Forms.TextBox
        Me.txtDateFormat = New System.Windows.Forms.TextBox
        Me.chkAgeType = New System.Windows.Forms.CheckBox
        Me.chkAge = New System.Windows.Forms.CheckBox
        Me.chkGender = New System.Windows.Forms.CheckBox
        Me.chkPatientName = New System.Windows.Forms.CheckBox
        Me.chkDate = New System.Windows.Forms.CheckBox
        Me.chkLabNo = New System.Windows.Forms.CheckBox
        Me.lblSMSCancel = New System.Windows.Forms.Label
        Me.lblDays = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDays = New System.Windows.Forms.TextBox
        Me.txtHours = New System.Windows.Forms.TextBox
        Me.txtMinutes = New System.Windows.Forms.TextBox
        Me.txtSeconds = New System.Windows.Forms.TextBox
        Me.txtDSeconds = New System.Windows.Forms.TextBox
        Me.txtDMinutes = New System.Windows.Forms.TextBox
        Me.txtDHours = New System.Windows.Forms.TextBox
        Me.txtDDays = New System.Windows.Forms.TextBox
        Me.lblSMSDelete = New System.Windows.Forms.Label
        Me.btnShowHiddenPort = New System.Windows.Forms.Button
        Me.grpSendTo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSMSNo1
        '
        Me.txtSMSNo1.Location = New System.Drawing.Point(94, 15)
        Me.txtSMSNo1.Name = "txtSMSNo1"
        Me.txtSMSNo1.Size = New System.Drawing.Size(112, 20)
        Me.txtSMSNo1.TabIndex = 2
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(215, 288)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(42, 23)
        Me.btnClose.TabIndex = 21
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(167, 288)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(42, 23)
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(81, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(8, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = ":"
        '
        'chkSMSNo1
        '
        Me.chkSMSNo1.AutoSize = True
        Me.chkSMSNo1.Location = New System.Drawing.Point(11, 17)
        Me.chkSMSNo1.Name = "chkSMSNo1"
        Me.chkSMSNo1.Size = New System.Drawing.Size(75, 17)
        Me.chkSMSNo1.TabIndex = 17
        Me.chkSMSNo1.Text = "SMS No.1"
        Me.chkSMSNo1.UseVisualStyleBackColor = True
        '
        'chkSMSNo2
        '
        Me.chkSMSNo2.AutoSize = True
        Me.chkSMSNo2.Location = New System.Drawing.Point(11, 40)
        Me.chkSMSNo2.Name = "chkSMSNo2"
        Me.chkSMSNo2.Size = New System.Drawing.Size(75, 17)
        Me.chkSMSNo2.TabIndex = 20
        Me.chkSMSNo2.Text = "SMS No.2"
        Me.chkSMSNo2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(81, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(8, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = ":"
        '
        'txtSMSNo2
        '
        Me.txtSMSNo2.Location = New System.Drawing.Point(94, 38)
        Me.txtSMSNo2.Name = "txtSMSNo2"
        Me.txtSMSNo2.Size = New System.Drawing.Size(112, 20)
        Me.txtSMSNo2.TabIndex = 19
        '
        'chkSMSNo3
        '
        Me.chkSMSNo3.AutoSize = True
        Me.chkSMSNo3.Location = New System.Drawing.Point(11, 63)
        Me.chkSMSNo3.Name = "chkSMSNo3"
        Me.chkSMSNo3.Size = New System.Drawing.Size(75, 17)
        Me.chkSMSNo3.TabIndex = 23
        Me.chkSMSNo3.Text = "SMS No.3"
        Me.chkSMSNo3.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(81, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(8, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = ":"
        '
        'txtSMSNo3
        '
        Me.txtSMSNo3.Location = New System.Drawing.Point(94, 61)
        Me.txtSMSNo3.Name = "txtSMSNo3"
        Me.txtSMSNo3.Size = New System.Drawing.Size(112, 20)
        Me.txtSMSNo3.TabIndex = 22
        '
        'chkReferenceDoctor
        '
        Me.chkReferenceDoctor.AutoSize = True
        Me.chkReferenceDoctor.Location = New System.Drawing.Point(11, 107)
        Me.chkReferenceDoctor.Name = "chkReferenceDoctor"
        Me.chkReferenceDoctor.Size = New System.Drawing.Size(111, 17)
        Me.chkReferenceDoctor.TabIndex = 24
        Me.chkReferenceDoctor.Text = "Reference Doctor"
        Me.chkReferenceDoctor.UseVisualStyleBackColor = True
        '
        'grpSendTo
        '
        Me.grpSendTo.Controls.Add(Me.txtSMSNo1Name)
        Me.grpSendTo.Controls.Add(Me.txtSMSNo2Name)
        Me.grpSendTo.Controls.Add(Me.txtSMSNo3Name)
        Me.grpSendTo.Controls.Add(Me.chkPatient)
        Me.grpSendTo.Controls.Add(Me.Label19)
        Me.grpSendTo.Controls.Add(Me.lblReadPort)
        Me.grpSendTo.Controls.Add(Me.cmbReadPort)
        Me.grpSendTo.Controls.Add(Me.Label17)
        Me.grpSendTo.Controls.Add(Me.lblSendPort)
        Me.grpSendTo.Controls.Add(Me.cmbSendPort)
        Me.grpSendTo.Controls.Add(Me.chkSMSNo1)
        Me.grpSendTo.Controls.Add(Me.chkReferenceDoctor)
        Me.grpSendTo.Controls.Add(Me.txtSMSNo1)
        Me.grpSendTo.Controls.Add(Me.chkSMSNo3)
        Me.grpSendTo.Controls.Add(Me.Label1)
        Me.grpSendTo.Controls.Add(Me.Label4)
        Me.grpSendTo.Controls.Add(Me.txtSMSNo2)
        Me.grpSendTo.Controls.Add(Me.txtSMSNo3)
        Me.grpSendTo.Controls.Add(Me.Label2)
        Me.grpSendTo.Controls.Add(Me.chkSMSNo2)
        Me.grpSendTo.Location = New System.Drawing.Point(8, 4)
        Me.grpSendTo.Name = "grpSendTo"
        Me.grpSendTo.Size = New System.Drawing.Size(444, 202)
        Me.grpSendTo.TabIndex = 25
        Me.grpSendTo.TabStop = False
        Me.grpSendTo.Text = "Send To"
        '
        'txtSMSNo1Name
        '
        Me.txtSMSNo1Name.Location = New System.Drawing.Point(213, 15)
        Me.txtSMSNo1Name.Name = "txtSMSNo1Name"
        Me.txtSMSNo1Name.Size = New System.Drawing.Size(225, 20)
        Me.txtSMSNo1Name.TabIndex = 166
        '
        'txtSMSNo2Name
        '
        Me.txtSMSNo2Name.Location = New System.Drawing.Point(213, 38)
        Me.txtSMSNo2Name.Name = "txtSMSNo2Name"
        Me.txtSMSNo2Name.Size = New System.Drawing.Size(225, 20)
        Me.txtSMSNo2Name.TabIndex = 167
        '
        'txtSMSNo3Name
        '
        Me.txtSMSNo3Name.Location = New System.Drawing.Point(213, 61)
        Me.txtSMSNo3Name.Name = "txtSMSNo3Name"
        Me.txtSMSNo3Name.Size = New System.Drawing.Size(225, 20)
        Me.txtSMSNo3Name.TabIndex = 168
        '
        'chkPatient
        '
        Me.chkPatient.AutoSize = True
        Me.chkPatient.Location = New System.Drawing.Point(11, 84)
        Me.chkPatient.Name = "chkPatient"
        Me.chkPatient.Size = New System.Drawing.Size(59, 17)
        Me.chkPatient.TabIndex = 165
        Me.chkPatient.Text = "Patient"
        Me.chkPatient.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(98, 177)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(10, 13)
        Me.Label19.TabIndex = 164
        Me.Label19.Text = ":"
        '
        'lblReadPort
        '
        Me.lblReadPort.AutoSize = True
        Me.lblReadPort.Location = New System.Drawing.Point(14, 177)
        Me.lblReadPort.Name = "lblReadPort"
        Me.lblReadPort.Size = New System.Drawing.Size(81, 13)
        Me.lblReadPort.TabIndex = 163
        Me.lblReadPort.Text = "SMS Read Port"
        '
        'cmbReadPort
        '
        Me.cmbReadPort.FormattingEnabled = True
        Me.cmbReadPort.Location = New System.Drawing.Point(114, 173)
        Me.cmbReadPort.Name = "cmbReadPort"
        Me.cmbReadPort.Size = New System.Drawing.Size(76, 21)
        Me.cmbReadPort.TabIndex = 162
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(97, 145)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(10, 13)
        Me.Label17.TabIndex = 161
        Me.Label17.Text = ":"
        '
        'lblSendPort
        '
        Me.lblSendPort.AutoSize = True
        Me.lblSendPort.Location = New System.Drawing.Point(13, 145)
        Me.lblSendPort.Name = "lblSendPort"
        Me.lblSendPort.Size = New System.Drawing.Size(80, 13)
        Me.lblSendPort.TabIndex = 160
        Me.lblSendPort.Text = "SMS Send Port"
        '
        'cmbSendPort
        '
        Me.cmbSendPort.FormattingEnabled = True
        Me.cmbSendPort.Location = New System.Drawing.Point(113, 141)
        Me.cmbSendPort.Name = "cmbSendPort"
        Me.cmbSendPort.Size = New System.Drawing.Size(76, 21)
        Me.cmbSendPort.TabIndex = 159
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblSize)
        Me.Panel1.Controls.Add(Me.txtSMSSize)
        Me.Panel1.Controls.Add(Me.txtDateFormat)
        Me.Panel1.Controls.Add(Me.chkAgeType)
        Me.Panel1.Controls.Add(Me.chkAge)
        Me.Panel1.Controls.Add(Me.chkGender)
        Me.Panel1.Controls.Add(Me.chkPatientName)
        Me.Panel1.Controls.Add(Me.chkDate)
        Me.Panel1.Controls.Add(Me.chkLabNo)
        Me.Panel1.Location = New System.Drawing.Point(454, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(178, 197)
        Me.Panel1.TabIndex = 26
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.Location = New System.Drawing.Point(3, 150)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(108, 13)
        Me.lblSize.TabIndex = 172
        Me.lblSize.Text = "SMS Size (Character)"
        '
        'txtSMSSize
        '
        Me.txtSMSSize.Location = New System.Drawing.Point(127, 146)
        Me.txtSMSSize.Name = "txtSMSSize"
        Me.txtSMSSize.Size = New System.Drawing.Size(41, 20)
        Me.txtSMSSize.TabIndex = 171
        '
        'txtDateFormat
        '
        Me.txtDateFormat.Location = New System.Drawing.Point(102, 31)
        Me.txtDateFormat.Name = "txtDateFormat"
        Me.txtDateFormat.Size = New System.Drawing.Size(66, 20)
        Me.txtDateFormat.TabIndex = 165
        '
        'chkAgeType
        '
        Me.chkAgeType.AutoSize = True
        Me.chkAgeType.Location = New System.Drawing.Point(3, 125)
        Me.chkAgeType.Name = "chkAgeType"
        Me.chkAgeType.Size = New System.Drawing.Size(72, 17)
        Me.chkAgeType.TabIndex = 170
        Me.chkAgeType.Text = "Age Type"
        Me.chkAgeType.UseVisualStyleBackColor = True
        '
        'chkAge
        '
        Me.chkAge.AutoSize = True
        Me.chkAge.Location = New System.Drawing.Point(3, 102)
        Me.chkAge.Name = "chkAge"
        Me.chkAge.Size = New System.Drawing.Size(45, 17)
        Me.chkAge.TabIndex = 169
        Me.chkAge.Text = "Age"
        Me.chkAge.UseVisualStyleBackColor = True
        '
        'chkGender
        '
        Me.chkGender.AutoSize = True
        Me.chkGender.Location = New System.Drawing.Point(3, 79)
        Me.chkGender.Name = "chkGender"
        Me.chkGender.Size = New System.Drawing.Size(61, 17)
        Me.chkGender.TabIndex = 168
        Me.chkGender.Text = "Gender"
        Me.chkGender.UseVisualStyleBackColor = True
        '
        'chkPatientName
        '
        Me.chkPatientName.AutoSize = True
        Me.chkPatientName.Location = New System.Drawing.Point(3, 56)
        Me.chkPatientName.Name = "chkPatientName"
        Me.chkPatientName.Size = New System.Drawing.Size(90, 17)
        Me.chkPatientName.TabIndex = 167
        Me.chkPatientName.Text = "Patient Name"
        Me.chkPatientName.UseVisualStyleBackColor = True
        '
        'chkDate
        '
        Me.chkDate.AutoSize = True
        Me.chkDate.Location = New System.Drawing.Point(3, 33)
        Me.chkDate.Name = "chkDate"
        Me.chkDate.Size = New System.Drawing.Size(93, 17)
        Me.chkDate.TabIndex = 166
        Me.chkDate.Text = "Date    Format"
        Me.chkDate.UseVisualStyleBackColor = True
        '
        'chkLabNo
        '
        Me.chkLabNo.AutoSize = True
        Me.chkLabNo.Location = New System.Drawing.Point(3, 10)
        Me.chkLabNo.Name = "chkLabNo"
        Me.chkLabNo.Size = New System.Drawing.Size(64, 17)
        Me.chkLabNo.TabIndex = 165
        Me.chkLabNo.Text = "Lab No."
        Me.chkLabNo.UseVisualStyleBackColor = True
        '
        'lblSMSCancel
        '
        Me.lblSMSCancel.AutoSize = True
        Me.lblSMSCancel.Location = New System.Drawing.Point(5, 239)
        Me.lblSMSCancel.Name = "lblSMSCancel"
        Me.lblSMSCancel.Size = New System.Drawing.Size(91, 13)
        Me.lblSMSCancel.TabIndex = 166
        Me.lblSMSCancel.Text = "SMS Cancle After"
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.Location = New System.Drawing.Point(101, 219)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(31, 13)
        Me.lblDays.TabIndex = 167
        Me.lblDays.Text = "Days"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(145, 219)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 168
        Me.Label3.Text = "Hours"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(186, 219)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 169
        Me.Label5.Text = "Minutes"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(230, 219)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 170
        Me.Label6.Text = "Seconds"
        '
        'txtDays
        '
        Me.txtDays.Location = New System.Drawing.Point(102, 235)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Size = New System.Drawing.Size(28, 20)
        Me.txtDays.TabIndex = 171
        '
        'txtHours
        '
        Me.txtHours.Location = New System.Drawing.Point(148, 235)
        Me.txtHours.Name = "txtHours"
        Me.txtHours.Size = New System.Drawing.Size(28, 20)
        Me.txtHours.TabIndex = 172
        '
        'txtMinutes
        '
        Me.txtMinutes.Location = New System.Drawing.Point(194, 235)
        Me.txtMinutes.Name = "txtMinutes"
        Me.txtMinutes.Size = New System.Drawing.Size(28, 20)
        Me.txtMinutes.TabIndex = 173
        '
        'txtSeconds
        '
        Me.txtSeconds.Location = New System.Drawing.Point(240, 235)
        Me.txtSeconds.Name = "txtSeconds"
        Me.txtSeconds.Size = New System.Drawing.Size(28, 20)
        Me.txtSeconds.TabIndex = 174
        '
        'txtDSeconds
        '
        Me.txtDSeconds.Location = New System.Drawing.Point(240, 257)
        Me.txtDSeconds.Name = "txtDSeconds"
        Me.txtDSeconds.Size = New System.Drawing.Size(28, 20)
        Me.txtDSeconds.TabIndex = 179
        '
        'txtDMinutes
        '
        Me.txtDMinutes.Location = New System.Drawing.Point(194, 257)
        Me.txtDMinutes.Name = "txtDMinutes"
        Me.txtDMinutes.Size = New System.Drawing.Size(28, 20)
        Me.txtDMinutes.TabIndex = 178
        '
        'txtDHours
        '
        Me.txtDHours.Location = New System.Drawing.Point(148, 257)
        Me.txtDHours.Name = "txtDHours"
        Me.txtDHours.Size = New System.Drawing.Size(28, 20)
        Me.txtDHours.TabIndex = 177
        '
        'txtDDays
        '
        Me.txtDDays.Location = New System.Drawing.Point(102, 257)
        Me.txtDDays.Name = "txtDDays"
        Me.txtDDays.Size = New System.Drawing.Size(28, 20)
        Me.txtDDays.TabIndex = 176
        '
        'lblSMSDelete
        '
        Me.lblSMSDelete.AutoSize = True
        Me.lblSMSDelete.Location = New System.Drawing.Point(5, 261)
        Me.lblSMSDelete.Name = "lblSMSDelete"
        Me.lblSMSDelete.Size = New System.Drawing.Size(89, 13)
        Me.lblSMSDelete.TabIndex = 175
        Me.lblSMSDelete.Text = "SMS Delete After"
        '
        'btnShowHiddenPort
        '
        Me.btnShowHiddenPort.Location = New System.Drawing.Point(423, 255)
        Me.btnShowHiddenPort.Name = "btnShowHiddenPort"
        Me.btnShowHiddenPort.Size = New System.Drawing.Size(125, 23)
        Me.btnShowHiddenPort.TabIndex = 180
        Me.btnShowHiddenPort.Text = "Show Hidden Port"
        Me.btnShowHiddenPort.UseVisualStyleBackColor = True
        '
        'frmSMSSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.Color
        Me.ClientSize = New System.Drawing.Size(638, 364)
        Me.Controls.Add(Me.btnShowHiddenPort)
        Me.Controls.Add(Me.txtDSeconds)
        Me.Controls.Add(Me.txtDMinutes)
        Me.Controls.Add(Me.txtDHours)
        Me.Controls.Add(Me.txtDDays)
        Me.Controls.Add(Me.lblSMSDelete)
        Me.Controls.Add(Me.txtSeconds)
        Me.Controls.Add(Me.txtMinutes)
        Me.Controls.Add(Me.txtHours)
        Me.Controls.Add(Me.txtDays)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblDays)
        Me.Controls.Add(Me.lblSMSCancel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpSendTo)
        Me.Controls.Add(Me.btnSave)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSMSSetting"
        Me.Text = "SMS Setting"
        Me.grpSendTo.ResumeLayout(False)
        Me.grpSendTo.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSMSNo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents chkSMSNo1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSMSNo2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSMSNo2 As System.Windows.Forms.TextBox
    Friend WithEvents chkSMSNo3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSMSNo3 As System.Windows.Forms.TextBox
    Friend WithEvents chkReferenceDoctor As System.Windows.Forms.CheckBox
    Friend WithEvents grpSendTo As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblReadPort As System.Windows.Forms.Label
    Friend WithEvents cmbReadPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblSendPort As System.Windows.Forms.Label
    Friend WithEvents cmbSendPort As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkAgeType As System.Windows.Forms.CheckBox
    Friend WithEvents chkAge As System.Windows.Forms.CheckBox
    Friend WithEvents chkGender As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatientName As System.Windows.Forms.CheckBox
    Friend WithEvents chkDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkLabNo As System.Windows.Forms.CheckBox
    Friend WithEvents txtDateFormat As System.Windows.Forms.TextBox
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents txtSMSSize As System.Windows.Forms.TextBox
    Friend WithEvents chkPatient As System.Windows.Forms.CheckBox
    Friend WithEvents lblSMSCancel As System.Windows.Forms.Label
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDays As System.Windows.Forms.TextBox
    Friend WithEvents txtHours As System.Windows.Forms.TextBox
    Friend WithEvents txtMinutes As System.Windows.Forms.TextBox
    Friend WithEvents txtSeconds As System.Windows.Forms.TextBox
    Friend WithEvents txtSMSNo1Name As System.Windows.Forms.TextBox
    Friend WithEvents txtSMSNo2Name As System.Windows.Forms.TextBox
    Friend WithEvents txtSMSNo3Name As System.Windows.Forms.TextBox
    Friend WithEvents txtDSeconds As System.Windows.Forms.TextBox
    Friend WithEvents txtDMinutes As System.Windows.Forms.TextBox
    Friend WithEvents txtDHours As System.Windows.Forms.TextBox
    Friend WithEvents txtDDays As System.Windows.Forms.TextBox
    Friend WithEvents lblSMSDelete As System.Windows.Forms.Label
    Friend WithEvents btnShowHiddenPort As System.Windows.Forms.Button

End Class
