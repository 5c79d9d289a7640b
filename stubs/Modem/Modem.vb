' Stand-in for the GSM modem that the SMS code (src/SMSCOMMS.vb, frmSMS) drives over a serial port.
' Start: mono Modem.exe PORT STORE, e.g. mono Modem.exe /tmp/klab-modem /tmp/klab-modem.sms
' It runs Debian's socat for a pseudo-terminal linked at PORT (the SMS Send Port of the SMS Setting)
' and answers the AT commands on it as a modem in text mode with echo off would: OK, +CSQ (signal),
' +CUSD (balance), +CMGL (an empty inbox), +CMGD, and AT+CMGS, whose text up to Ctrl-Z it appends to
' STORE, one message a line: the number, a tab, the text with CR and LF written as \r and \n.
Module Modem
    Private Line As Stream

    Sub Main(ByVal Args As String())
        Dim Port As String = Args(0), Store As String = Args(1), Sent As Integer = 0
        Dim Socat As Process = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,ignoreeof,link=" & Port & " STDIO") With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        Line = Socat.StandardInput.BaseStream
        Dim Input As Stream = Socat.StandardOutput.BaseStream
        Do Until File.Exists(Port) : Threading.Thread.Sleep(50) : Loop
        Console.WriteLine("Modem ready on " & Port)
        Dim Buffer As New Text.StringBuilder, Number As String = Nothing
        Do
            Dim b As Integer = Input.ReadByte()
            If b < 0 Then Exit Do
            If Number IsNot Nothing Then
                ' The text after the ">" prompt: Ctrl-Z sends it, Esc drops it.
                If b = 26 Then
                    File.AppendAllText(Store, Number & vbTab & Buffer.ToString.Replace(vbCr, "\r").Replace(vbLf, "\n") & vbLf)
                    Sent += 1
                    Console.WriteLine("SMS " & Sent & " to " & Number)
                    Reply(vbCrLf & "+CMGS: " & Sent & vbCrLf & vbCrLf & "OK" & vbCrLf)
                    Number = Nothing : Buffer.Clear()
                ElseIf b = 27 Then
                    Reply(vbCrLf & "OK" & vbCrLf) : Number = Nothing : Buffer.Clear()
                ElseIf Buffer.Length > 0 OrElse (b <> 13 AndAlso b <> 10) Then
                    Buffer.Append(ChrW(b))
                End If
            ElseIf b = 13 OrElse b = 10 Then
                Dim Cmd As String = Buffer.ToString.Trim.ToUpper : Buffer.Clear()
                If Cmd.StartsWith("AT+CMGS=") Then
                    Number = Cmd.Substring(8).Trim(""""c)
                    Reply(vbCrLf & "> ")
                ElseIf Cmd.StartsWith("AT") Then
                    Reply(Answer(Cmd))
                End If
            Else
                Buffer.Append(ChrW(b))
            End If
        Loop
    End Sub

    Private Function Answer(ByVal Cmd As String) As String
        Dim OK As String = vbCrLf & "OK" & vbCrLf
        Select Case True
            Case Cmd = "AT", Cmd.StartsWith("ATE"), Cmd.StartsWith("ATZ"), Cmd.StartsWith("AT&F"), Cmd.StartsWith("AT+CMGF="), Cmd.StartsWith("AT+CSCS="), Cmd.StartsWith("AT+CMGD="), Cmd.StartsWith("AT+CMGL")
                Return OK
            Case Cmd = "AT+CSQ"
                Return vbCrLf & "+CSQ: 21,99" & vbCrLf & OK
            Case Cmd.StartsWith("AT+CUSD=")
                Return OK & vbCrLf & "+CUSD: 0,""Main Bal Rs.100.00"",15" & vbCrLf
            Case Else
                Return vbCrLf & "ERROR" & vbCrLf
        End Select
    End Function

    Private Sub Reply(ByVal Text As String)
        Dim Bytes As Byte() = System.Text.Encoding.ASCII.GetBytes(Text)
        Line.Write(Bytes, 0, Bytes.Length)
        Line.Flush()
    End Sub
End Module
