' Stand-in for the DataReceived event of System.IO.Ports.SerialPort under Mono, whose serial stream on
' Linux has no event thread, so the handlers are never called. Watch(port), after the port is
' opened, does that thread's work: while the port is open it raises DataReceived (Chars) on its own
' thread whenever new bytes wait to be read, as .NET does. Under .NET Framework it does nothing.
' (mono.config beside it stands in for the modem-control lines that a pseudo-terminal lacks.)
Imports System.IO.Ports
Imports System.Reflection

Public Module SerialEvents
    Public Sub Watch(ByVal Port As SerialPort)
        If Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
        Dim Raise As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(SerialDataReceivedEventArgs)}, Nothing)
        Dim Args As Object = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {SerialData.Chars}, Nothing)
        Dim Pump As New Threading.Thread(
            Sub()
                Dim Seen As Integer = 0
                Try
                    Do While Port.IsOpen
                        Dim Waiting As Integer = Port.BytesToRead
                        If Waiting > 0 AndAlso Waiting <> Seen Then
                            Try
                                Raise.Invoke(Port, {Args})
                            Catch ex As TargetInvocationException
                                Console.Error.WriteLine(ex.InnerException)
                            End Try
                            Seen = Port.BytesToRead
                        Else
                            Seen = Math.Min(Seen, Waiting)
                            Threading.Thread.Sleep(20)
                        End If
                    Loop
                Catch ex As InvalidOperationException
                    ' Closed while being read.
                End Try
            End Sub) With {.IsBackground = True}
        Pump.Start()
    End Sub
End Module
