' Stand-in for the server that patient reports are uploaded to by FTP (src/frmUploadFile.vb, the
' main window's upload timer).
' Start: mono Upload.exe PORT FOLDER, e.g. mono Upload.exe 2121 /tmp/klab-upload
' It listens on 127.0.0.1:PORT only, takes any user and password, keeps each file sent to it (STOR)
' in FOLDER and answers SIZE and DELE on them; data connections are passive, on 127.0.0.1. The
' program is pointed at it by the setting TestReport/UploadPath = ftp://127.0.0.1:PORT/.
Imports System.Net
Imports System.Net.Sockets

Module Upload
    Private Folder As String

    Sub Main(ByVal Args As String())
        Dim Listener As New TcpListener(IPAddress.Loopback, CInt(Args(0)))
        Folder = Args(1)
        Directory.CreateDirectory(Folder)
        Listener.Start()
        Console.WriteLine("Upload server ready on 127.0.0.1:" & Args(0))
        Do
            Dim Client As TcpClient = Listener.AcceptTcpClient()
            Dim Worker As New Threading.Thread(Sub() Session(Client)) With {.IsBackground = True}
            Worker.Start()
        Loop
    End Sub

    Private Sub Session(ByVal Client As TcpClient)
        Dim Data As TcpListener = Nothing
        Using Client
            Dim Reader As New StreamReader(Client.GetStream, System.Text.Encoding.ASCII)
            Dim Writer As New StreamWriter(Client.GetStream, System.Text.Encoding.ASCII) With {.AutoFlush = True, .NewLine = vbCrLf}
            Writer.WriteLine("220 Upload stand-in")
            Do
                Dim Command As String = Reader.ReadLine()
                If Command Is Nothing Then Exit Do
                Dim Verb As String = Command.Split(" "c)(0).ToUpper
                Dim Target As String = Path.Combine(Folder, Path.GetFileName(Command.Substring(Verb.Length).Trim))
                Select Case Verb
                    Case "USER" : Writer.WriteLine("331 Password required")
                    Case "PASS" : Writer.WriteLine("230 Logged in")
                    Case "PWD" : Writer.WriteLine("257 ""/"" is the current directory")
                    Case "CWD" : Writer.WriteLine("250 OK")
                    Case "TYPE", "OPTS", "MODE", "STRU", "NOOP" : Writer.WriteLine("200 OK")
                    Case "SYST" : Writer.WriteLine("215 UNIX Type: L8")
                    Case "PASV"
                        Data = New TcpListener(IPAddress.Loopback, 0)
                        Data.Start()
                        Dim Port As Integer = CType(Data.LocalEndpoint, IPEndPoint).Port
                        Writer.WriteLine("227 Entering Passive Mode (127,0,0,1," & (Port \ 256) & "," & (Port Mod 256) & ")")
                    Case "STOR"
                        Writer.WriteLine("150 Ready")
                        Using Conn As TcpClient = Data.AcceptTcpClient(), Output As FileStream = File.Create(Target)
                            Conn.GetStream.CopyTo(Output)
                        End Using
                        Data.Stop()
                        Console.WriteLine("Stored " & Target)
                        Writer.WriteLine("226 Transfer complete")
                    Case "SIZE"
                        Writer.WriteLine(If(File.Exists(Target), "213 " & New FileInfo(Target).Length, "550 Not found"))
                    Case "DELE"
                        If File.Exists(Target) Then File.Delete(Target) : Writer.WriteLine("250 Deleted") Else Writer.WriteLine("550 Not found")
                    Case "QUIT"
                        Writer.WriteLine("221 Bye")
                        Exit Do
                    Case Else : Writer.WriteLine("502 Not implemented")
                End Select
            Loop
        End Using
    End Sub
End Module
