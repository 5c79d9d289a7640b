<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSMS
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSMS))
        Me.GroupBoxBalance = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblport2 = New System.Windows.Forms.Label()
        Me.lblport1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblProductVersion = New System.Windows.Forms.Label()
        Me.btncheckbalance = New System.Windows.Forms.Button()
        Me.txtbalance = New System.Windows.Forms.TextBox()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnConfigure = New System.Windows.Forms.Button()
        Me.btnSendSms = New System.Windows.Forms.Button()
        Me.lblSMS = New System.Windows.Forms.Label()
        Me.lblMobileNumber = New System.Windows.Forms.Label()
        Me.TxtMsg = New System.Windows.Forms.TextBox()
        Me.TxtMob = New System.Windows.Forms.TextBox()
        Me.lABrET = New System.Windows.Forms.Label()
        Me.GroupBoxBalance.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxBalance
        '
        Me.GroupBoxBalance.Controls.Add(Me.GroupBox2)
        Me.GroupBoxBalance.Controls.Add(Me.GroupBox1)
        Me.GroupBoxBalance.Controls.Add(Me.btncheckbalance)
        Me.GroupBoxBalance.Controls.Add(Me.txtbalance)
        Me.GroupBoxBalance.Location = New System.Drawing.Point(12, 399)
        Me.GroupBoxBalance.Name = "GroupBoxBalance"
        Me.GroupBoxBalance.Size = New System.Drawing.Size(584, 91)
        Me.GroupBoxBalance.TabIndex = 22
        Me.GroupBoxBalance.TabStop = False
        Me.GroupBoxBalance.Text = "Balance :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.lblport2)
        Me.GroupBox2.Controls.Add(Me.lblport1)
        Me.GroupBox2.Location = New System.Drawing.Point(205, 43)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(113, 44)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(11, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Port No :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(11, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Port No :"
        '
        'lblport2
        '
        Me.lblport2.AutoSize = True
        Me.lblport2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblport2.Location = New System.Drawing.Point(63, 27)
        Me.lblport2.Name = "lblport2"
        Me.lblport2.Size = New System.Drawing.Size(35, 13)
        Me.lblport2.TabIndex = 25
        Me.lblport2.Text = "Port 2"
        '
        'lblport1
        '
        Me.lblport1.AutoSize = True
        Me.lblport1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblport1.Location = New System.Drawing.Point(63, 11)
        Me.lblport1.Name = "lblport1"
        Me.lblport1.Size = New System.Drawing.Size(35, 13)
        Me.lblport1.TabIndex = 22
        Me.lblport1.Text = "Port 1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblProductVersion)
        Me.GroupBox1.Location = New System.Drawing.Point(324, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(188, 38)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(14, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Product Version : "
        '
        'lblProductVersion
        '
        Me.lblProductVersion.AutoSize = True
        Me.lblProductVersion.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblProductVersion.Location = New System.Drawing.Point(104, 15)
        Me.lblProductVersion.Name = "lblProductVersion"
        Me.lblProductVersion.Size = New System.Drawing.Size(79, 13)
        Me.lblProductVersion.TabIndex = 22
        Me.lblProductVersion.Text = "ProductVersion"
        '
        'btncheckbalance
        '
        Me.btncheckbalance.Location = New System.Drawing.Point(518, 18)
        Me.btncheckbalance.Name = "btncheckbalance"
        Me.btncheckbalance.Size = New System.Drawing.Size(60, 65)
        Me.btncheckbalance.TabIndex = 17
        Me.btncheckbalance.Text = "Check Balance"
        Me.btncheckbalance.UseVisualStyleBackColor = True
        '
        'txtbalance
        '
        Me.txtbalance.Location = New System.Drawing.Point(6, 19)
        Me.txtbalance.Name = "txtbalance"
        Me.txtbalance.ReadOnly = True
        Me.txtbalance.Size = New System.Drawing.Size(506, 20)
        Me.txtbalance.TabIndex = 18
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(264, 341)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(91, 28)
        Me.btnExit.TabIndex = 25
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnConfigure
        '
        Me.btnConfigure.Location = New System.Drawing.Point(312, 307)
        Me.btnConfigure.Name = "btnConfigure"
        Me.btnConfigure.Size = New System.Drawing.Size(91, 28)
        Me.btnConfigure.TabIndex = 24
        Me.btnConfigure.Text = "Configuration"
        Me.btnConfigure.UseVisualStyleBackColor = True
        '
        'btnSendSms
        '
        Me.btnSendSms.Location = New System.Drawing.Point(214, 307)
        Me.btnSendSms.Name = "btnSendSms"
        Me.btnSendSms.Size = New System.Drawing.Size(91, 28)
        Me.btnSendSms.TabIndex = 23
        Me.btnSendSms.Text = "Send SMS"
        Me.btnSendSms.UseVisualStyleBackColor = True
        '
        'lblSMS
        '
        Me.lblSMS.AutoSize = True
        Me.lblSMS.Location = New System.Drawing.Point(33, 108)
        Me.lblSMS.Name = "lblSMS"
        Me.lblSMS.Size = New System.Drawing.Size(58, 13)
        Me.lblSMS.TabIndex = 29
        Me.lblSMS.Text = "Enter SMS"
        '
        'lblMobileNumber
        '
        Me.lblMobileNumber.AutoSize = True
        Me.lblMobileNumber.Location = New System.Drawing.Point(33, 79)
        Me.lblMobileNumber.Name = "lblMobileNumber"
        Me.lblMobileNumber.Size = New System.Drawing.Size(106, 13)
        Me.lblMobileNumber.TabIndex = 28
        Me.lblMobileNumber.Text = "Enter Mobile Number"
        '
        'TxtMsg
        '
        Me.TxtMsg.Location = New System.Drawing.Point(142, 105)
        Me.TxtMsg.Multiline = True
        Me.TxtMsg.Name = "TxtMsg"
        Me.TxtMsg.Size = New System.Drawing.Size(335, 196)
        Me.TxtMsg.TabIndex = 27
        '
        'TxtMob
        '
        Me.TxtMob.Location = New System.Drawing.Point(141, 79)
        Me.TxtMob.Name = "TxtMob"
        Me.TxtMob.Size = New System.Drawing.Size(96, 20)
        Me.TxtMob.TabIndex = 26
        '
        'lABrET
        '
        Me.lABrET.Location = New System.Drawing.Point(369, 9)
        Me.lABrET.Name = "lABrET"
        Me.lABrET.Size = New System.Drawing.Size(227, 23)
        Me.lABrET.TabIndex = 30
        Me.lABrET.Text = "Process Status"
        '
        'frmSMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(605, 502)
        Me.Controls.Add(Me.lABrET)
        Me.Controls.Add(Me.lblSMS)
        Me.Controls.Add(Me.lblMobileNumber)
        Me.Controls.Add(Me.TxtMsg)
        Me.Controls.Add(Me.TxtMob)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnConfigure)
        Me.Controls.Add(Me.btnSendSms)
        Me.Controls.Add(Me.GroupBoxBalance)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSMS"
        Me.Text = "SMS Utility"
        Me.GroupBoxBalance.ResumeLayout(False)
        Me.GroupBoxBalance.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBoxBalance As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblport2 As System.Windows.Forms.Label
    Friend WithEvents lblport1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblProductVersion As System.Windows.Forms.Label
    Friend WithEvents btncheckbalance As System.Windows.Forms.Button
    Friend WithEvents txtbalance As System.Windows.Forms.TextBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnConfigure As System.Windows.Forms.Button
    Friend WithEvents btnSendSms As System.Windows.Forms.Button
    Friend WithEvents lblSMS As System.Windows.Forms.Label
    Friend WithEvents lblMobileNumber As System.Windows.Forms.Label
    Friend WithEvents TxtMsg As System.Windows.Forms.TextBox
    Friend WithEvents TxtMob As System.Windows.Forms.TextBox
    Friend WithEvents lABrET As System.Windows.Forms.Label
End Class
