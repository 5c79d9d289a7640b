Imports System.Threading
Imports System.IO.Ports
Public Class frmRS232
    Dim myPort As Array  ' COM Ports detected on the system will be stored here
    Dim myStopBits As Array
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        myPort = IO.Ports.SerialPort.GetPortNames()  ' Get each available COM port
        cmbBaud.Items.Add(9600)
        cmbBaud.Items.Add(19200)
        cmbBaud.Items.Add(38400)
        cmbBaud.Items.Add(57600)
        cmbBaud.Items.Add(115200)
        ' With no ports found, UBound is -1 and the loop adds nothing.
        For i = 0 To UBound(myPort, 1)
            cmbPort.Items.Add(myPort(i))  ' add each port name to cmbPort combobox
        Next
    End Sub

    Private Sub frmRS232_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Item(0) is read only when at least one port is listed, since Item(0) on an empty list throws.
        If cmbPort.Items.Count > 0 Then cmbPort.Text = cmbPort.Items.Item(0) ' set cmbPort text to the first COM port detected
        cmbBaud.Text = cmbBaud.Items.Item(0)
        ' Items were added in the same order as the Handshake enum values, so SelectedIndex equals
        ' the enum value; cmbParity and cmbStopBits rely on the same match.
        cmbHandShake.SelectedIndex = SerialPort1.Handshake
        btnDisconnect.Enabled = False

        chkDtrEnable.CheckState = SerialPort1.DtrEnable
        chkDiscardNull.CheckState = SerialPort1.DiscardNull
        cmbParity.SelectedIndex = SerialPort1.Parity
        txtParityReplace.Text = SerialPort1.ParityReplace
        txtReadBufferSize.Text = SerialPort1.ReadBufferSize
        txtReadTimeOut.Text = SerialPort1.ReadTimeout
        txtReceivedBytesThreshold.Text = SerialPort1.ReceivedBytesThreshold
        chkRtsEnable.CheckState = SerialPort1.RtsEnable
        cmbStopBits.SelectedIndex = SerialPort1.StopBits
        txtWriteBufferSize.Text = SerialPort1.WriteBufferSize
        txtWriteTimeOut.Text = SerialPort1.WriteTimeout
        cmbEncoding.Text = "ASCII"
        txtNewLine.Text = SerialPort1.NewLine
        Panel1.Enabled = False
    End Sub


    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        With SerialPort1
            ' Set the appropriate properties.
            .PortName = cmbPort.Text
            .BaudRate = cmbBaud.Text
            ' Unchecked converts to False; Checked converts to True.
            .DiscardNull = chkDiscardNull.CheckState
            .DtrEnable = chkDtrEnable.CheckState
            ' Val takes the leading number and gives 0 for empty or non-numeric text, e.g.
            ' Val("4096 bytes") = 4096.
            .ReceivedBytesThreshold = Val(txtReceivedBytesThreshold.Text)
            ' Casts the index straight back to the enum, so reordering the designer item lists
            ' changes which setting is sent.
            .Handshake = cmbHandShake.SelectedIndex
            .Parity = cmbParity.SelectedIndex
            ' ParityReplace is a byte, so the box holds its decimal value, not a character.
            .ParityReplace = Val(txtParityReplace.Text)
            .ReadBufferSize = Val(txtReadBufferSize.Text)
            .ReadTimeout = Val(txtReadTimeOut.Text)
            .ReceivedBytesThreshold = Val(txtReceivedBytesThreshold.Text)
            .RtsEnable = chkRtsEnable.CheckState
            .StopBits = cmbStopBits.SelectedIndex
            .WriteBufferSize = Val(txtWriteBufferSize.Text)
            .WriteTimeout = Val(txtWriteTimeOut.Text)
            .DataBits = Val(txtDataBits.Text)
            ' Text not in this list leaves the previous Encoding in place.
            Select Case cmbEncoding.Text
                Case "ASCII"
                    .Encoding = System.Text.Encoding.ASCII
                Case "Default"
                    .Encoding = System.Text.Encoding.Default
                Case "Unicode"
                    .Encoding = System.Text.Encoding.Unicode
                Case "UTF32"
                    .Encoding = System.Text.Encoding.UTF32
                Case "UTF7"
                    .Encoding = System.Text.Encoding.UTF7
                Case "UTF8"
                    .Encoding = System.Text.Encoding.UTF8
            End Select
            ' Open the serial port.
            .Open()
        End With
        ' Reached only if Open did not throw, so a failed connect leaves the panel and buttons in
        ' the closed state.
        Panel1.Enabled = True
        chkBreakState.CheckState = SerialPort1.BreakState
        ' A snapshot taken at connect time; nothing here refreshes it.
        txtBytesToRead.Text = SerialPort1.BytesToRead
        txtBytesToWrite.Text = SerialPort1.BytesToWrite
        chkCDHolding.CheckState = SerialPort1.CDHolding
        chkCTSHolding.CheckState = SerialPort1.CtsHolding
        chkDSRHolding.CheckState = SerialPort1.DsrHolding
        btnConnect.Enabled = False
        btnDisconnect.Enabled = True
    End Sub

    Private Sub btnDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisconnect.Click
        ' Close the serial port.
        SerialPort1.Close()
        btnConnect.Enabled = True
        btnDisconnect.Enabled = False
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        'Send data to the serial port but add a carriage return (character 13) to the end of the string.
        'This is the data that will be sent to the external device via the serial port.
        SerialPort1.Write(txtTransmit.Text & Chr(13))
    End Sub


    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        'This event handler is called from a different thread than the main UI thread
        'When we get data from the serial port we need to pass the call back to the main thread using Invoke. If we call ReceivedText directly
        'its possible the main thread maybe drawing the form and this situation is likely to cause a crash.
        Dim Holdstring As String = ""
        Dim bytesToRead As Integer
        If e.EventType = IO.Ports.SerialData.Chars Then
            Do
                bytesToRead = SerialPort1.BytesToRead
                If bytesToRead = 0 Then Exit Do
                ' An upper bound of bytesToRead gives one extra element, e.g. 5 gives 6 bytes;
                ' only the bytes actually read are decoded.
                Dim buffer(bytesToRead) As Byte
                Dim bytesRead As Integer = SerialPort1.Read(buffer, 0, bytesToRead)
                Holdstring = Holdstring & System.Text.Encoding.ASCII.GetString(buffer, 0, bytesRead)
            Loop
        End If
        Me.BeginInvoke(New MethodInvoker(Sub() RichTextBox1.Text = Holdstring))

        'read bytes into a local buffer
        Dim dataLength As Integer = Val(txtBytesToRead.Text)
        ' An upper bound of dataLength - 1 gives exactly dataLength bytes; with 0 the array is
        ' empty, which the Length check below handles.
        Dim MyData(dataLength - 1) As Byte
        SerialPort1.Read(MyData, 0, dataLength)

        If MyData.Length > 0 Then
            ' Shows the byte as a number, e.g. 65 rather than "A".
            Me.BeginInvoke(New MethodInvoker(Sub() RichTextBox2.Text = MyData(0)))
        End If

        ReceivedText(SerialPort1.ReadExisting)

        ' Blocks until "!%" arrives or ReadTimeout expires; the delimiter is consumed and left out
        ' of the result.
        Try
            TextBox1.Text = SerialPort1.ReadTo("!%")
        Catch ex As TimeoutException
            ' No "!%" came within ReadTimeout, so there is no line to list this time.
            Exit Sub
        End Try
        ' BytesToRead only reports what is left in the buffer; nothing is removed
        ' here.
        If SerialPort1.BytesToRead = 0 Then
            Dim Line As String = TextBox1.Text
            Me.BeginInvoke(New MethodInvoker(Sub() ListBox1.Items.Add(Line)))
            TextBox1.Text = ""
        End If

    End Sub


    'This delegate enables asynchronous calls for setting
    'the text property on a TextBox control.
    Delegate Sub SetTextCallback(ByVal [text] As String)
    'Thread safe call for Windows Forms
    Private Sub ReceivedText(ByVal [text] As String)
        'This is called from the RX thread so test to see if ReceivedText needs to pass the call to the main UI thread
        'We do this by testing for InvokeRequired. 
        If Me.rtbReceived.InvokeRequired Then
            Dim x As New SetTextCallback(AddressOf ReceivedText)
            ' BeginInvoke queues the append on the UI thread without blocking the port thread.
            Me.BeginInvoke(x, New Object() {(text)})
        Else
            ' We are in the main UI thread so its safe to update the form
            rtbReceived.Text &= [text]
        End If
    End Sub

    'When the port is closed the combo box is updated
    Private Sub cmbPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPort.SelectedIndexChanged
        ' Port settings are changed only while the port is closed.
        If Not SerialPort1.IsOpen = True Then
            SerialPort1.PortName = cmbPort.Text
        Else
            MsgBox("Valid only if port is Closed", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub cmbBaud_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBaud.SelectedIndexChanged
        If Not SerialPort1.IsOpen = True Then
            SerialPort1.BaudRate = cmbBaud.Text
        Else
            MsgBox("Valid only if port is Closed", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub rtbReceived_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbReceived.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Leaves a single space, so later text is appended after it.
        rtbReceived.Text = " "
    End Sub


    Private Sub txtTransmit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTransmit.TextChanged

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        SerialPort1.Write(txtTransmit.Text & Chr(13))
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
