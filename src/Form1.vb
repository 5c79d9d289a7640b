Imports System
Imports System.Net.Sockets
Imports System.Text
Imports System.Net.Mail
Imports System.Security.Cryptography.X509Certificates
Public Class Form1
    ''' <summary>
    ''' One client serves the form's lifetime; after ReadMail closes it, it cannot connect again.
    ''' </summary>
    Private tcpC As New TcpClient
    Public Function SendCommand(ByRef netstream As IO.Stream, ByVal sToSend As String)
        ' Send and receive a reply *may be a problem for large replies* 
        Dim bytes() As Byte = ASCIIEncoding.ASCII.GetBytes(sToSend.ToCharArray)
        netstream.Write(bytes, 0, bytes.Length)
        Return GetResponse(netstream)
    End Function

    Public Function GetResponse(ByRef netstream As IO.Stream)
        ' A VB array bound is the last index, so this holds ReceiveBufferSize + 1 bytes.
        Dim bytes(tcpC.ReceiveBufferSize) As Byte
        Dim sResponse As String = ""
        Do
            Dim nRead As Integer = netstream.Read(bytes, 0, bytes.Length)
            If nRead = 0 Then Exit Do
            sResponse &= ASCIIEncoding.ASCII.GetString(bytes, 0, nRead)
        Loop Until sResponse.EndsWith(vbCrLf)
        Return sResponse
    End Function

    Public Function ReadMail(ByVal host As String, ByVal user As String, ByVal pass As String)
        Dim i As Integer

        ' connect to host
        Try
            tcpC.Connect(host, 995)
            tcpC.LingerState.Enabled = True
        Catch ex As Exception
            MsgBox("Error connecting to host: " & ex.Message & " - Please check your details and try again")
            tcpC.Close()
            Exit Function
        End Try

        Try
        ' get the incoming bytestream; POP3 on port 995 runs inside TLS, so the user name and
        ' password never cross the wire in the clear
        Dim ssl As New Net.Security.SslStream(tcpC.GetStream)
        ssl.AuthenticateAsClient(host)
        Dim netstream As IO.Stream = ssl
        Dim sResponse As String

        ' get welcome line
        sResponse = GetResponse(netstream)

        ' send username/password
        sResponse = SendCommand(netstream, "user " & user & vbCrLf)
        sResponse = SendCommand(netstream, "pass " & pass & vbCrLf)
        ' Only a reply starting "+OK" counts as logged in; anything else, even an empty reply,
        ' stops here.
        If Microsoft.VisualBasic.Left(sResponse, 3) = "+OK" Then
            MsgBox("<font face=courier>Logged in OK <BR>")
        Else
            MsgBox("Error logging in, check your user details and try again<BR>")
            MsgBox("<P>" & sResponse)
            Exit Function
        End If
        ' send stat command and check for E-mail
        sResponse = SendCommand(netstream, "stat" & vbCrLf)
        ' "+OK 102 1489034" 
        Dim sOut() As String = Split(sResponse, " ")
        ' A reply with no space or a non-numeric count stops here.
        If sOut.Length < 2 OrElse Not IsNumeric(sOut(1)) Then
            MsgBox("<P>" & sResponse)
            Exit Function
        End If
        Dim nEmail As String = sOut(1)
        MsgBox("<p><hr>")

        ' Get a list of emails for that account


        sResponse = ""
        If CInt(nEmail) > 0 Then
            Dim j As Integer
            MsgBox("Messages: " & nEmail & "<br>")
            For j = 1 To nEmail
                ' Messages are numbered from 1; "top j 10" asks for the headers plus ten body
                ' lines.
                Dim sTopReply As String = SendCommand(netstream, "top " & j & " 10" & vbCrLf)
                Do While sTopReply.StartsWith("+OK") AndAlso Not sTopReply.EndsWith(vbCrLf & "." & vbCrLf)
                    Dim sMore As String = GetResponse(netstream)
                    If sMore = "" Then Exit Do
                    sTopReply &= sMore
                Loop
                sResponse &= Replace(sTopReply, vbCrLf, "<br>")
            Next
        Else
            MsgBox("Messages: None<br>")
        End If

        ' get number of messages
        sResponse &= Replace(SendCommand(netstream, "stat" & vbCrLf), vbCrLf, "<br>")

        sOut = Split(sResponse, "+OK")
        MsgBox(sResponse)


        ' Element 0 holds the text before the first "+OK", so counting starts at 1.
        For i = 1 To sOut.Length - 1

            ' display each reply
            MsgBox("<h3>#" & i & "</h1>" & sOut(i) & "<p>")
        Next

        sResponse = SendCommand(netstream, "QUIT" & vbCrLf)
        Finally
            tcpC.Close()
        End Try
    End Function
    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ReadMail("pop.gmail.com", "support@mail.example", "PASSWORD_PLACEHOLDER")

    End Sub

End Class
