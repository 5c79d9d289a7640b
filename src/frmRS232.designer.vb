<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRS232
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRS232))
        Me.cmbBaud = New System.Windows.Forms.ComboBox()
        Me.cmbPort = New System.Windows.Forms.ComboBox()
        Me.btnDisconnect = New System.Windows.Forms.Button()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.txtTransmit = New System.Windows.Forms.TextBox()
        Me.rtbReceived = New System.Windows.Forms.RichTextBox()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkDiscardNull = New System.Windows.Forms.CheckBox()
        Me.chkDtrEnable = New System.Windows.Forms.CheckBox()
        Me.chkGenerateMember = New System.Windows.Forms.CheckBox()
        Me.cmbHandShake = New System.Windows.Forms.ComboBox()
        Me.chkRtsEnable = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtReadBufferSize = New System.Windows.Forms.TextBox()
        Me.txtWriteBufferSize = New System.Windows.Forms.TextBox()
        Me.txtWriteTimeOut = New System.Windows.Forms.TextBox()
        Me.txtReadTimeOut = New System.Windows.Forms.TextBox()
        Me.txtDataBits = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbParity = New System.Windows.Forms.ComboBox()
        Me.txtParityReplace = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtReceivedBytesThreshold = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbStopBits = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkBreakState = New System.Windows.Forms.CheckBox()
        Me.txtBytesToRead = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtBytesToWrite = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkCDHolding = New System.Windows.Forms.CheckBox()
        Me.chkCTSHolding = New System.Windows.Forms.CheckBox()
        Me.chkDSRHolding = New System.Windows.Forms.CheckBox()
        Me.txtNewLine = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.cmbEncoding = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbBaud
        '
        Me.cmbBaud.FormattingEnabled = True
        Me.cmbBaud.Location = New System.Drawing.Point(83, 12)
        Me.cmbBaud.Name = "cmbBaud"
        Me.cmbBaud.Size = New System.Drawing.Size(76, 21)
        Me.cmbBaud.TabIndex = 0
        '
        'cmbPort
        '
        Me.cmbPort.FormattingEnabled = True
        Me.cmbPort.Location = New System.Drawing.Point(110, 232)
        Me.cmbPort.Name = "cmbPort"
        Me.cmbPort.Size = New System.Drawing.Size(76, 21)
        Me.cmbPort.TabIndex = 1
        '
        'btnDisconnect
        '
        Me.btnDisconnect.Location = New System.Drawing.Point(195, 380)
        Me.btnDisconnect.Name = "btnDisconnect"
        Me.btnDisconnect.Size = New System.Drawing.Size(75, 23)
        Me.btnDisconnect.TabIndex = 2
        Me.btnDisconnect.Text = "Disconnect"
        Me.btnDisconnect.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(110, 380)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(75, 23)
        Me.btnConnect.TabIndex = 3
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'txtTransmit
        '
        Me.txtTransmit.Location = New System.Drawing.Point(12, 427)
        Me.txtTransmit.Name = "txtTransmit"
        Me.txtTransmit.Size = New System.Drawing.Size(100, 20)
        Me.txtTransmit.TabIndex = 4
        '
        'rtbReceived
        '
        Me.rtbReceived.Location = New System.Drawing.Point(408, 15)
        Me.rtbReceived.Name = "rtbReceived"
        Me.rtbReceived.Size = New System.Drawing.Size(316, 101)
        Me.rtbReceived.TabIndex = 5
        Me.rtbReceived.Text = ""
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(116, 426)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(75, 23)
        Me.btnSend.TabIndex = 6
        Me.btnSend.Text = "Send"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(197, 426)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Clear"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(408, 154)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(316, 82)
        Me.ListBox1.TabIndex = 8
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(408, 124)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(316, 20)
        Me.TextBox1.TabIndex = 9
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(16, 158)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(64, 13)
        Me.label1.TabIndex = 11
        Me.label1.Text = "HandShake"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Braud Rate"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 236)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Comm Port"
        '
        'chkDiscardNull
        '
        Me.chkDiscardNull.AutoSize = True
        Me.chkDiscardNull.Location = New System.Drawing.Point(16, 68)
        Me.chkDiscardNull.Name = "chkDiscardNull"
        Me.chkDiscardNull.Size = New System.Drawing.Size(80, 17)
        Me.chkDiscardNull.TabIndex = 14
        Me.chkDiscardNull.Text = "DiscardNull"
        Me.chkDiscardNull.UseVisualStyleBackColor = True
        '
        'chkDtrEnable
        '
        Me.chkDtrEnable.AutoSize = True
        Me.chkDtrEnable.Location = New System.Drawing.Point(16, 98)
        Me.chkDtrEnable.Name = "chkDtrEnable"
        Me.chkDtrEnable.Size = New System.Drawing.Size(73, 17)
        Me.chkDtrEnable.TabIndex = 15
        Me.chkDtrEnable.Text = "DtrEnable"
        Me.chkDtrEnable.UseVisualStyleBackColor = True
        '
        'chkGenerateMember
        '
        Me.chkGenerateMember.AutoSize = True
        Me.chkGenerateMember.Location = New System.Drawing.Point(16, 128)
        Me.chkGenerateMember.Name = "chkGenerateMember"
        Me.chkGenerateMember.Size = New System.Drawing.Size(111, 17)
        Me.chkGenerateMember.TabIndex = 16
        Me.chkGenerateMember.Text = "Generate Member"
        Me.chkGenerateMember.UseVisualStyleBackColor = True
        '
        'cmbHandShake
        '
        Me.cmbHandShake.FormattingEnabled = True
        Me.cmbHandShake.Items.AddRange(New Object() {"None", "XOnXOff", "RequestToSend", "RequestToSendXOnXOff"})
        Me.cmbHandShake.Location = New System.Drawing.Point(110, 154)
        Me.cmbHandShake.Name = "cmbHandShake"
        Me.cmbHandShake.Size = New System.Drawing.Size(112, 21)
        Me.cmbHandShake.TabIndex = 17
        '
        'chkRtsEnable
        '
        Me.chkRtsEnable.AutoSize = True
        Me.chkRtsEnable.Location = New System.Drawing.Point(201, 14)
        Me.chkRtsEnable.Name = "chkRtsEnable"
        Me.chkRtsEnable.Size = New System.Drawing.Size(75, 17)
        Me.chkRtsEnable.TabIndex = 18
        Me.chkRtsEnable.Text = "RtsEnable"
        Me.chkRtsEnable.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 262)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Read Buffer Size"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(201, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Write Time Out"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(201, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Write Buffer Size"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 314)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 32)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "ReceivedBytesThreshold"
        '
        'txtReadBufferSize
        '
        Me.txtReadBufferSize.Location = New System.Drawing.Point(110, 258)
        Me.txtReadBufferSize.Name = "txtReadBufferSize"
        Me.txtReadBufferSize.Size = New System.Drawing.Size(100, 20)
        Me.txtReadBufferSize.TabIndex = 23
        '
        'txtWriteBufferSize
        '
        Me.txtWriteBufferSize.Location = New System.Drawing.Point(305, 66)
        Me.txtWriteBufferSize.Name = "txtWriteBufferSize"
        Me.txtWriteBufferSize.Size = New System.Drawing.Size(48, 20)
        Me.txtWriteBufferSize.TabIndex = 24
        '
        'txtWriteTimeOut
        '
        Me.txtWriteTimeOut.Location = New System.Drawing.Point(305, 96)
        Me.txtWriteTimeOut.Name = "txtWriteTimeOut"
        Me.txtWriteTimeOut.Size = New System.Drawing.Size(48, 20)
        Me.txtWriteTimeOut.TabIndex = 25
        '
        'txtReadTimeOut
        '
        Me.txtReadTimeOut.Location = New System.Drawing.Point(110, 284)
        Me.txtReadTimeOut.Name = "txtReadTimeOut"
        Me.txtReadTimeOut.Size = New System.Drawing.Size(100, 20)
        Me.txtReadTimeOut.TabIndex = 26
        '
        'txtDataBits
        '
        Me.txtDataBits.Location = New System.Drawing.Point(83, 38)
        Me.txtDataBits.Name = "txtDataBits"
        Me.txtDataBits.Size = New System.Drawing.Size(44, 20)
        Me.txtDataBits.TabIndex = 28
        Me.txtDataBits.Text = "8"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "DataBits"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 184)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Parity"
        '
        'cmbParity
        '
        Me.cmbParity.FormattingEnabled = True
        Me.cmbParity.Items.AddRange(New Object() {"None", "Odd", "Even", "Mark", "Space"})
        Me.cmbParity.Location = New System.Drawing.Point(110, 180)
        Me.cmbParity.Name = "cmbParity"
        Me.cmbParity.Size = New System.Drawing.Size(112, 21)
        Me.cmbParity.TabIndex = 30
        '
        'txtParityReplace
        '
        Me.txtParityReplace.Location = New System.Drawing.Point(110, 206)
        Me.txtParityReplace.Name = "txtParityReplace"
        Me.txtParityReplace.Size = New System.Drawing.Size(45, 20)
        Me.txtParityReplace.TabIndex = 32
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 210)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Parity Replace"
        '
        'txtReceivedBytesThreshold
        '
        Me.txtReceivedBytesThreshold.Location = New System.Drawing.Point(110, 310)
        Me.txtReceivedBytesThreshold.Name = "txtReceivedBytesThreshold"
        Me.txtReceivedBytesThreshold.Size = New System.Drawing.Size(100, 20)
        Me.txtReceivedBytesThreshold.TabIndex = 34
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 288)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 13)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "Read Time Out"
        '
        'cmbStopBits
        '
        Me.cmbStopBits.FormattingEnabled = True
        Me.cmbStopBits.Items.AddRange(New Object() {"None", "One", "Two", "OnePointFive"})
        Me.cmbStopBits.Location = New System.Drawing.Point(305, 38)
        Me.cmbStopBits.Name = "cmbStopBits"
        Me.cmbStopBits.Size = New System.Drawing.Size(74, 21)
        Me.cmbStopBits.TabIndex = 36
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(201, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 13)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "Stop Bits"
        '
        'chkBreakState
        '
        Me.chkBreakState.AutoSize = True
        Me.chkBreakState.Location = New System.Drawing.Point(10, 11)
        Me.chkBreakState.Name = "chkBreakState"
        Me.chkBreakState.Size = New System.Drawing.Size(79, 17)
        Me.chkBreakState.TabIndex = 37
        Me.chkBreakState.Text = "BreakState"
        Me.chkBreakState.UseVisualStyleBackColor = True
        '
        'txtBytesToRead
        '
        Me.txtBytesToRead.Location = New System.Drawing.Point(97, 32)
        Me.txtBytesToRead.Name = "txtBytesToRead"
        Me.txtBytesToRead.Size = New System.Drawing.Size(50, 20)
        Me.txtBytesToRead.TabIndex = 39
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 13)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "Bytes To Read"
        '
        'txtBytesToWrite
        '
        Me.txtBytesToWrite.Location = New System.Drawing.Point(97, 61)
        Me.txtBytesToWrite.Name = "txtBytesToWrite"
        Me.txtBytesToWrite.Size = New System.Drawing.Size(50, 20)
        Me.txtBytesToWrite.TabIndex = 41
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 65)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 13)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Bytes To Write"
        '
        'chkCDHolding
        '
        Me.chkCDHolding.AutoSize = True
        Me.chkCDHolding.Location = New System.Drawing.Point(10, 97)
        Me.chkCDHolding.Name = "chkCDHolding"
        Me.chkCDHolding.Size = New System.Drawing.Size(77, 17)
        Me.chkCDHolding.TabIndex = 42
        Me.chkCDHolding.Text = "CDHolding"
        Me.chkCDHolding.UseVisualStyleBackColor = True
        '
        'chkCTSHolding
        '
        Me.chkCTSHolding.AutoSize = True
        Me.chkCTSHolding.Location = New System.Drawing.Point(10, 125)
        Me.chkCTSHolding.Name = "chkCTSHolding"
        Me.chkCTSHolding.Size = New System.Drawing.Size(83, 17)
        Me.chkCTSHolding.TabIndex = 43
        Me.chkCTSHolding.Text = "CTSHolding"
        Me.chkCTSHolding.UseVisualStyleBackColor = True
        '
        'chkDSRHolding
        '
        Me.chkDSRHolding.AutoSize = True
        Me.chkDSRHolding.Location = New System.Drawing.Point(10, 154)
        Me.chkDSRHolding.Name = "chkDSRHolding"
        Me.chkDSRHolding.Size = New System.Drawing.Size(85, 17)
        Me.chkDSRHolding.TabIndex = 44
        Me.chkDSRHolding.Text = "DSRHolding"
        Me.chkDSRHolding.UseVisualStyleBackColor = True
        '
        'txtNewLine
        '
        Me.txtNewLine.Location = New System.Drawing.Point(305, 126)
        Me.txtNewLine.Name = "txtNewLine"
        Me.txtNewLine.Size = New System.Drawing.Size(48, 20)
        Me.txtNewLine.TabIndex = 46
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(201, 130)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 45
        Me.Label15.Text = "New Line"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.chkBreakState)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtBytesToRead)
        Me.Panel1.Controls.Add(Me.chkDSRHolding)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.chkCTSHolding)
        Me.Panel1.Controls.Add(Me.txtBytesToWrite)
        Me.Panel1.Controls.Add(Me.chkCDHolding)
        Me.Panel1.Location = New System.Drawing.Point(235, 157)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(162, 192)
        Me.Panel1.TabIndex = 47
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(408, 241)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(316, 104)
        Me.RichTextBox1.TabIndex = 48
        Me.RichTextBox1.Text = ""
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Location = New System.Drawing.Point(408, 352)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(316, 104)
        Me.RichTextBox2.TabIndex = 49
        Me.RichTextBox2.Text = ""
        '
        'cmbEncoding
        '
        Me.cmbEncoding.FormattingEnabled = True
        Me.cmbEncoding.Items.AddRange(New Object() {"ASCII", "Default", "Unicode", "UTF32", "UTF7", "UTF8"})
        Me.cmbEncoding.Location = New System.Drawing.Point(110, 340)
        Me.cmbEncoding.Name = "cmbEncoding"
        Me.cmbEncoding.Size = New System.Drawing.Size(100, 21)
        Me.cmbEncoding.TabIndex = 51
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(16, 348)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(52, 13)
        Me.Label16.TabIndex = 50
        Me.Label16.Text = "Encoding"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(278, 426)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 52
        Me.Button2.Text = "Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frmRS232
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(736, 468)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.cmbEncoding)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.RichTextBox2)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtNewLine)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmbStopBits)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtReceivedBytesThreshold)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtParityReplace)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbParity)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtDataBits)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtReadTimeOut)
        Me.Controls.Add(Me.txtWriteTimeOut)
        Me.Controls.Add(Me.txtWriteBufferSize)
        Me.Controls.Add(Me.txtReadBufferSize)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkRtsEnable)
        Me.Controls.Add(Me.cmbHandShake)
        Me.Controls.Add(Me.chkGenerateMember)
        Me.Controls.Add(Me.chkDtrEnable)
        Me.Controls.Add(Me.chkDiscardNull)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.rtbReceived)
        Me.Controls.Add(Me.txtTransmit)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.btnDisconnect)
        Me.Controls.Add(Me.cmbPort)
        Me.Controls.Add(Me.cmbBaud)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRS232"
        Me.Text = " "
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbBaud As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPort As System.Windows.Forms.ComboBox
    Friend WithEvents btnDisconnect As System.Windows.Forms.Button
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents txtTransmit As System.Windows.Forms.TextBox
    Friend WithEvents rtbReceived As System.Windows.Forms.RichTextBox
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkDiscardNull As System.Windows.Forms.CheckBox
    Friend WithEvents chkDtrEnable As System.Windows.Forms.CheckBox
    Friend WithEvents chkGenerateMember As System.Windows.Forms.CheckBox
    Friend WithEvents cmbHandShake As System.Windows.Forms.ComboBox
    Friend WithEvents chkRtsEnable As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtReadBufferSize As System.Windows.Forms.TextBox
    Friend WithEvents txtWriteBufferSize As System.Windows.Forms.TextBox
    Friend WithEvents txtWriteTimeOut As System.Windows.Forms.TextBox
    Friend WithEvents txtReadTimeOut As System.Windows.Forms.TextBox
    Friend WithEvents txtDataBits As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbParity As System.Windows.Forms.ComboBox
    Friend WithEvents txtParityReplace As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtReceivedBytesThreshold As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkBreakState As System.Windows.Forms.CheckBox
    Friend WithEvents txtBytesToRead As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtBytesToWrite As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkCDHolding As System.Windows.Forms.CheckBox
    Friend WithEvents chkCTSHolding As System.Windows.Forms.CheckBox
    Friend WithEvents chkDSRHolding As System.Windows.Forms.CheckBox
    Friend WithEvents txtNewLine As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents cmbEncoding As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button

End Class
