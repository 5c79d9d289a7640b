' Drives a GSM modem over a serial port with text AT commands. The constructor sets up the port,
' and Open must be called before any command, because the commands write to the port directly.
' Each command method writes one command, then polls the replies until a marker appears ("OK",
' ">", "+CMGS:" or "+CUSD:") or a poll count runs out. Most waits read one line at a time through
' ReadReply, while TestModem and SendSMS gather whatever ReadExisting holds. Progress and results
' are shown by writing to frmSMS.lABrET. SendSMS closes the port after its last part's reply wait,
' so Open is needed again after that.
Imports System
Imports System.IO.Ports
Public Class SMSCOMMS
    Private WithEvents SMSPort As SerialPort
    Private SMSThread As Threading.Thread
    Private ReadThread As Threading.Thread
    Private Shared _Continue As Boolean = False
    Private Shared _ContSMS As Boolean = False
    Private Shared _ReadPort As Boolean = False
    Private _Wait As Boolean = False
    Public Event Sending(ByVal Done As Boolean)
    Public Event DataReceived(ByVal Message As String)
    Private sql As String
    ''' <summary>
    ''' Only sets the port settings; the port stays closed until Open is called.
    ''' </summary>
    Public Sub New(ByRef COMMPORT As String)
        SMSPort = New SerialPort
        With Me.SMSPort
            .PortName = COMMPORT
            .BaudRate = 57600
            .Parity = Parity.None
            .DataBits = 8
            .StopBits = StopBits.One
            .Handshake = Handshake.RequestToSendXOnXOff
            .DtrEnable = True
            .RtsEnable = True
            .NewLine = vbCrLf
            .ReadBufferSize = 512
            ' ReadLine gives up after 50 ms without a full line, which ReadReply takes as nothing read
            ' yet, so the reply loops below end at their poll counts when the modem is silent.
            .ReadTimeout = 50

        End With
    End Sub

    Public Function CsQ() As String
        Dim Signal As String
        Dim Count As Integer = 0
        Me.SMSPort.WriteLine("AT+Csq" & vbCrLf)
        System.Threading.Thread.Sleep(20)
        Dim Buffer As String = ReadReply()
        ' Lines are appended until "OK" shows up. The poll stops after 500 rounds, each a 20 ms
        ' sleep plus up to one read timeout.
        While (InStr(1, Buffer, "OK") = 0)
            Buffer += ReadReply()
            Count += 1
            If Count = 500 Then
                Exit While
            End If
            System.Threading.Thread.Sleep(20)
        End While
        If InStr(1, Buffer, "OK") = 0 Then
            CsQ = "Please Check Modem"
            frmSMS.lABrET.Text = CsQ
        Else
            ' CR and LF are stripped so the reply is one string. Mid then starts 6 characters
            ' after the "+" of "+CSQ:", past "+CSQ: ", and Val reads the leading number. For
            ' example, "+CSQ: 17,99" gives "17"; "+CSQ: 9,99" gives Left "9," and Val 9.
            Signal = Replace(Replace(Buffer, Chr(10), ""), Chr(13), "")
            Signal = Mid(Signal, InStr(Signal, "+CSQ:", CompareMethod.Binary) + 6, 7)
            Signal = Val(Left(Signal, 2))
            CsQ = Signal
            frmSMS.lABrET.Text = "Signal " & Signal
        End If

        Return CsQ
    End Function
    Public Function TestModem() As String
        Dim Buffer As String
        Dim ii As Integer
        Dim RetStr As String = ""

        ' Any port error jumps to label 100, so the error description and number are returned
        ' instead of a status.
        On Error GoTo 100
200:
        SMSPort.WriteLine("AT+CMGF=1" & vbCrLf)
        Buffer = SMSPort.ReadExisting
        ii = 0
        While (ii <= 300)
            ' The reply builds up through ReadExisting. "OK" returns "OK" plus the poll count. A
            ' ">" means the modem is waiting for message text, so Chr(26) ends that entry and the
            ' test restarts at 200 with a fresh buffer and count.
            If InStr(1, Buffer, "OK", CompareMethod.Binary) > 0 Then
                RetStr = "OK " & Str(ii)
                frmSMS.lABrET.Text = "TestModem OK "
                GoTo 100
            ElseIf InStr(1, Buffer, ">", CompareMethod.Binary) > 0 Then
                SMSPort.WriteLine(Chr(26) + "Z" + vbCrLf)
                SMSPort.WriteLine("AT+CMGF=1" & vbCrLf)
                frmSMS.lABrET.Text = "TestModem DO Again "
                GoTo 200
            End If
            Buffer = Buffer & SMSPort.ReadExisting
            System.Threading.Thread.Sleep(20)
            ii = ii + 1
        End While
        ' The loop leaves with ii at 301 when no marker came, so this reports "Error".
        If ii >= 300 Then
            RetStr = "Error"
        End If

100:
        If Err.Number <> 0 Then
            RetStr = (Err.Description & vbCrLf & Str(Err.Number))

        End If

        Return RetStr
    End Function
    Public Function SmS_Delete(ByVal index As Integer) As String
        ' Str puts a leading space before a non-negative number, and Trim removes it. Index 5
        ' gives "AT+CMGd=5".
        SMSPort.WriteLine("AT+CMGd=" & Trim(Str(index)) & vbCrLf)


        Dim Buffer As String
        Buffer = ReadReply()
        System.Threading.Thread.Sleep(20)
        Dim COUNT As Long = 0
        While (InStr(1, Buffer, "OK") = 0)
            Buffer = Buffer & ReadReply()
            COUNT += 1
            ' After 300 polls without "OK", "Error" is returned and the status label is left
            ' unchanged.
            If COUNT >= 300 Then
                SmS_Delete = "Error"
                Exit Function
            End If
            System.Threading.Thread.Sleep(15)
        End While
        SmS_Delete = "OK"
        frmSMS.lABrET.Text = "Delete Ok" & Str(index)

    End Function
    ''' <summary>
    ''' Returns False at once when the port is closed. A message longer than 160 characters goes out
    ''' as separate AT+CMGS sends of 160 characters each. A 350-character message sends two
    ''' 160-character parts in the loop, then the last 30 below.
    ''' </summary>
    Public Function SendSMS(ByVal Mob As String, ByVal Msg As String) As Boolean
        Dim Resp As String
        Dim len As String
        Dim ok As Boolean
        Dim i As Integer
        Dim MaxLenMsg As Integer = 160
        If SMSPort.IsOpen Then
            While Msg.Length > (MaxLenMsg)
                SMSPort.WriteLine("AT+CMGS=""" & Mob & """" & vbCr)
                i = 0
                Resp = SMSPort.ReadExisting
                ' Waits up to 100 polls for the ">" prompt before writing the text, then pauses
                ' 300 ms either way.
                While (InStr(Resp, ">", CompareMethod.Text) = 0)
                    Resp = SMSPort.ReadExisting
                    If Resp = "ERROR" Then Exit While
                    System.Threading.Thread.Sleep(15)
                    i = i + 1
                    If i = 100 Then Exit While
                End While
                System.Threading.Thread.Sleep(300)

                len = Msg.Substring(0, MaxLenMsg)
                Msg = Msg.Substring(MaxLenMsg)
                ' Chr(26) ends text entry, so the modem sends this part.
                SMSPort.WriteLine(len & Chr(26) & "Z" & vbCr & vbLf)
                Resp = SMSPort.ReadExisting
                ok = False
                i = 0
                ' CompareMethod.Text makes "Ok" match the modem's "OK". On "ERROR" or 100 polls,
                ' False is returned here and the port is left open.
                While (InStr(Resp, "Ok", CompareMethod.Text) = 0)
                    Resp = SMSPort.ReadExisting
                    If Resp = "ERROR" Then Return ok
                    System.Threading.Thread.Sleep(15)
                    i = i + 1
                    If i = 100 Then Return ok
                End While
                ok = True
            End While
            SMSPort.WriteLine("AT+CMGS=""" & Mob & """" & vbCr)
            i = 0

            Resp = SMSPort.ReadExisting
            While (InStr(Resp, ">", CompareMethod.Text) = 0)
                Resp = SMSPort.ReadExisting
                If Resp = "ERROR" Then Exit While
                System.Threading.Thread.Sleep(15)
                i = i + 1
                If i = 100 Then Exit While
            End While
            System.Threading.Thread.Sleep(300)

            SMSPort.WriteLine(Msg & Chr(26) & "Z" & vbCr & vbLf)
            i = 0
            ok = False
            Try
                ' For the last part, "OK" or "+CMGS:" returns True and "ERROR" returns False. The
                ' search is case-insensitive, and up to 300 polls of 50 ms are made.
                While (i < 300)
                    Resp = SMSPort.ReadExisting
                    If InStr(Resp, "OK", CompareMethod.Text) > 0 Then
                        ok = True
                        Return ok
                    ElseIf InStr(Resp, "+CMGS:", CompareMethod.Text) > 0 Then
                        ok = True
                        Return ok
                    ElseIf InStr(Resp, "ERROR", CompareMethod.Text) > 0 Then
                        ok = False
                        Return ok
                    End If
                    System.Threading.Thread.Sleep(50)
                    i = i + 1
                    If i = 300 Then
                        Exit While
                    End If
                End While
            Catch ex As TimeoutException

            Finally
                ' Runs on every exit from the Try, including the returns above, so the port is
                ' always closed after the last part's wait.
                SMSPort.Close()
            End Try
            ' Reached only when no marker came within the polls or a TimeoutException was caught.
            System.Threading.Thread.Sleep(5000)

        End If
        Return ok
    End Function
    Public Function SmS_Read_ALL() As String
        If SMSPort.IsOpen Then
            Dim Buffer As String = ""
            Dim Cont As Integer = 0
            ' Sets the GSM character set before listing. Each poll replaces the buffer, and the
            ' wait stops on "ERROR" or after 100 polls.
            SMSPort.WriteLine("AT+CSCS=""GSM""" & vbCr & vbLf)
            Cont = 0
            Buffer = ReadReply()
            While (InStr(Buffer, "OK", CompareMethod.Text) = 0)
                Buffer = ReadReply()
                If Buffer = "ERROR" Then
                    Exit While
                End If
                System.Threading.Thread.Sleep(35)
                Cont = Cont + 1
                If Cont = 100 Then Exit While
            End While
            frmSMS.lABrET.Text = "AT+CSCS" & Str(Cont) & Buffer
            System.Threading.Thread.Sleep(1000)
            Buffer = ""
            ' Lists every stored message. The lines are joined with no separator, because ReadLine
            ' drops the line ends, and they are collected until "OK" or 200 polls.
            SMSPort.WriteLine("AT+CMGL=""ALL""" & vbCr)
            System.Threading.Thread.Sleep(100)

            Cont = 0
            Buffer = ReadReply()

            While (InStr(Buffer, "OK", CompareMethod.Text) = 0)
                Buffer = Buffer & ReadReply()
                System.Threading.Thread.Sleep(70)
                Cont = Cont + 1
                If Cont = 200 Then Exit While
            End While
            frmSMS.lABrET.Text = "AT+CMGL" & Str(Cont) & Buffer
            SmS_Read_ALL = Buffer
            ' Reads what is left in the port after the listing; it is not used further.
            Dim Rest As String = SMSPort.ReadExisting
            System.Threading.Thread.Sleep(100)
        Else
            ' With the port closed nothing is sent, and the Boolean True is returned as the text
            ' "True".
            SmS_Read_ALL = True
        End If
    End Function
    Public Sub Open()

        If Not SMSPort.IsOpen Then
            SMSPort.Open()
            ' The label shows the port state as "True" or "False".
            frmSMS.lABrET.Text = SMSPort.IsOpen
        End If
    End Sub
    Public Sub Close()
        If SMSPort.IsOpen Then
            SMSPort.Close()
            frmSMS.lABrET.Text = SMSPort.IsOpen
        End If
    End Sub
    ''' <summary>
    ''' One line of the modem's reply, or "" when no full line came within the port's ReadTimeout,
    ''' which the reply loops take as nothing read yet and poll again.
    ''' </summary>
    Private Function ReadReply() As String
        Try
            Return SMSPort.ReadLine
        Catch ex As TimeoutException
            Return ""
        End Try
    End Function
    Public Function GetBal() As String


        Dim Msg As String
        Dim Count As Integer = 0
        Dim Cont As Integer
        ' Sets the GSM character set first and waits up to 50 polls for "OK" or "ERROR".
        SMSPort.WriteLine("AT+CSCS=""GSM""" & vbCr & vbLf)
        Dim Reply As String = ReadReply()
        While (InStr(Reply, "OK", CompareMethod.Text) = 0)
            Reply = ReadReply()
            If Reply = "ERROR" Then Exit While
            System.Threading.Thread.Sleep(15)
            Cont = Cont + 1
            If Cont = 50 Then Exit While
        End While

        Msg = "*367" & "#"

        ' Sends the code in Msg as a USSD request through AT+CUSD.
        SMSPort.WriteLine("AT+CUSD=1,""" & Msg & """,15" & vbCr & vbLf)
        System.Threading.Thread.Sleep(50)
        Dim Buffer2 As String
        Buffer2 = ReadReply()
        ' Lines are appended until "+CUSD:" appears, for at most 500 polls of 50 ms.
        While (InStr(1, Buffer2, "+CUSD:") = 0)
            Buffer2 = Buffer2 & ReadReply()
            Count += 1
            If Count = 500 Then
                Exit While
            End If
            System.Threading.Thread.Sleep(50) 'Wait till string is matched
        End While

        If InStr(1, Buffer2, "+CUSD:") = 0 Then
            GetBal = "Please Check Modem"
            frmSMS.lABrET.Text = GetBal
        Else


            ' Returns the whole gathered reply with CR and LF removed, and the "+CUSD:" prefix
            ' kept.
            GetBal = Replace(Replace(Buffer2, Chr(10), ""), Chr(13), "")
        End If

        Return GetBal
    End Function

End Class
