' Stand-in for the mail server (SMTP) that the program's System.Net.Mail code sends to. It listens
' on 127.0.0.1 only, accepts any sender, recipient and log-on (AUTH LOGIN or PLAIN), and stores
' each message it receives, as sent, in a file of its own in the mail folder.
'   mono SmtpStandIn.exe [port, default 2525] [mail folder, default ./mail]
' Point the program at it in Setting > E-Mail Setting: SMTP Host 127.0.0.1, the port, SSL off.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Accepts connections on the loopback address only and serves each on its own background thread
''' through Session. Session answers SMTP commands line by line and writes each DATA body, with the
''' leading dot of doubled-dot lines removed, to an .eml file named by time and a counter shared by
''' all sessions.
''' </summary>
Module SmtpStandIn
    Private Folder As String
    Private Count As Integer

    Sub Main(ByVal args As String())
        Dim Port As Integer = If(args.Length > 0, CInt(args(0)), 2525)
        Folder = Path.GetFullPath(If(args.Length > 1, args(1), "mail"))
        Directory.CreateDirectory(Folder)
        Dim Listener As New TcpListener(IPAddress.Loopback, Port)
        Listener.Start()
        Console.WriteLine("SMTP stand-in on 127.0.0.1:" & Port & ", storing mail in " & Folder)
        Do
            Dim Client As TcpClient = Listener.AcceptTcpClient()
            Dim T As New Threading.Thread(Sub() Session(Client))
            T.IsBackground = True
            T.Start()
        Loop
    End Sub

    Private Sub Session(ByVal Client As TcpClient)
        Using Stream As NetworkStream = Client.GetStream(),
              Reader As New StreamReader(Stream, Encoding.ASCII), Writer As New StreamWriter(Stream, Encoding.ASCII)
            Writer.NewLine = vbCrLf
            Writer.AutoFlush = True
            Writer.WriteLine("220 localhost SMTP stand-in ready")
            Dim From As String = "", Rcpt As New List(Of String), User As String = ""
            Do
                Dim Line As String = Reader.ReadLine()
                If Line Is Nothing Then Exit Do
                Dim Verb As String = Line.Split(" "c)(0).ToUpperInvariant()
                Select Case Verb
                    Case "EHLO"
                        Writer.WriteLine("250-localhost")
                        Writer.WriteLine("250-AUTH LOGIN PLAIN")
                        Writer.WriteLine("250 8BITMIME")
                    Case "HELO", "NOOP"
                        Writer.WriteLine("250 OK")
                    Case "AUTH"
                        Dim Part As String() = Line.Split(" "c)
                        If Part(1).ToUpperInvariant() = "PLAIN" Then
                            Dim Creds As String = If(Part.Length > 2, Part(2), Ask(Writer, Reader, ""))
                            User = Encoding.UTF8.GetString(Convert.FromBase64String(Creds)).Split(ChrW(0))(1)
                        Else
                            User = Encoding.UTF8.GetString(Convert.FromBase64String(If(Part.Length > 2, Part(2), Ask(Writer, Reader, "VXNlcm5hbWU6"))))
                            Ask(Writer, Reader, "UGFzc3dvcmQ6")
                        End If
                        Writer.WriteLine("235 Authentication successful")
                    Case "MAIL"
                        From = Address(Line) : Rcpt.Clear()
                        Writer.WriteLine("250 OK")
                    Case "RCPT"
                        Rcpt.Add(Address(Line))
                        Writer.WriteLine("250 OK")
                    ' DATA is taken even when no MAIL or RCPT came first, whereas a real SMTP
                    ' server answers 503 to that.
                    Case "DATA"
                        Writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                        Dim Message As New StringBuilder
                        Do
                            Dim DataLine As String = Reader.ReadLine()
                            If DataLine Is Nothing OrElse DataLine = "." Then Exit Do
                            If DataLine.StartsWith("..") Then DataLine = DataLine.Substring(1)
                            Message.Append(DataLine).Append(vbCrLf)
                        Loop
                        Directory.CreateDirectory(Folder)
                        Dim Name As String = Path.Combine(Folder, Now.ToString("yyyyMMdd-HHmmss") & "-" & Threading.Interlocked.Increment(Count) & ".eml")
                        File.WriteAllText(Name, "X-Envelope-From: " & From & vbCrLf & "X-Envelope-To: " & String.Join(", ", Rcpt) & vbCrLf & "X-Auth-User: " & User & vbCrLf & Message.ToString())
                        Console.WriteLine("Stored " & Name)
                        Writer.WriteLine("250 OK stored")
                    Case "RSET"
                        From = "" : Rcpt.Clear()
                        Writer.WriteLine("250 OK")
                    Case "QUIT"
                        Writer.WriteLine("221 Bye")
                        Exit Do
                    Case Else
                        Writer.WriteLine("502 Command not implemented")
                End Select
            Loop
        End Using
        Client.Close()
    End Sub

    ''' <summary>Sends a 334 prompt (base64 text) and returns the client's answer.</summary>
    Private Function Ask(ByVal Writer As StreamWriter, ByVal Reader As StreamReader, ByVal Prompt As String) As String
        Writer.WriteLine("334 " & Prompt)
        Return Reader.ReadLine()
    End Function

    ''' <summary>The address between the angle brackets of a MAIL FROM or RCPT TO line.</summary>
    Private Function Address(ByVal Line As String) As String
        Dim A As Integer = Line.IndexOf("<"c), B As Integer = Line.IndexOf(">"c)
        Return If(A >= 0 AndAlso B > A, Line.Substring(A + 1, B - A - 1), Line.Substring(Line.IndexOf(":"c) + 1).Trim())
    End Function
End Module
