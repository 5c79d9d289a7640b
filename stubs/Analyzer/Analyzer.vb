' Stand-in for the hematology analyzer (cell counter) on the serial line that Utility > RS232
' (src/frmRS232.vb) and patient entry (frmTestResultEntry, Hematology setting) read.
' Start: mono Analyzer.exe PORT, e.g. mono Analyzer.exe /tmp/klab-analyzer
' It runs Debian's socat for a pseudo-terminal linked at PORT (the Hematology PortName setting). Each
' lab number typed on its standard input, or sent to it over the line (RS232's Send), is answered
' with that sample's results in the analyzer's text block as patient entry reads it, one item a
' line: STX, the lab number, the 18 values (WBC; lymphocytes, monocytes, granulocytes as counts, then
' as percents; RBC, HGB, HCT, MCV, MCH, MCHC, RDW, PLT, PCT, MPV, PDW), ETX; then "!%", the end of a
' record for RS232.
Module Analyzer
    Private ReadOnly Values As String() = {"7.8", "2.1", "0.5", "5.2", "26.9", "6.4", "66.7", "4.85", "14.2", "42.5", "87.6", "29.3", "33.4", "12.8", "250", "0.21", "8.4", "15.9"}
    Private Line As Stream

    Sub Main(ByVal Args As String())
        Dim Port As String = Args(0)
        Dim Socat As Process = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,ignoreeof,link=" & Port & " STDIO") With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        Line = Socat.StandardInput.BaseStream
        Dim Input As Stream = Socat.StandardOutput.BaseStream
        Do Until File.Exists(Port) : Threading.Thread.Sleep(50) : Loop
        Console.WriteLine("Analyzer ready on " & Port)
        ' Requests over the line; the thread keeps the stand-in up after its own input ends.
        Dim Requests As New Threading.Thread(
            Sub()
                Dim Buffer As New Text.StringBuilder
                Do
                    Dim b As Integer = Input.ReadByte()
                    If b < 0 Then Exit Do
                    If b <> 13 AndAlso b <> 10 Then
                        Buffer.Append(ChrW(b))
                    ElseIf IsNumeric(Buffer.ToString.Trim) Then
                        Send(Buffer.ToString.Trim) : Buffer.Clear()
                    Else
                        Buffer.Clear()
                    End If
                Loop
            End Sub)
        Requests.Start()
        Do
            Dim LabNo As String = Console.ReadLine()
            If LabNo Is Nothing Then Exit Do
            If IsNumeric(LabNo.Trim) Then Send(LabNo.Trim)
        Loop
        Requests.Join()
    End Sub

    Private Sub Send(ByVal LabNo As String)
        Dim Bytes As Byte() = System.Text.Encoding.ASCII.GetBytes(Chr(2) & vbCrLf & LabNo & vbCrLf & String.Join(vbCrLf, Values) & vbCrLf & Chr(3) & vbCrLf & "!%")
        SyncLock Line
            Line.Write(Bytes, 0, Bytes.Length)
            Line.Flush()
        End SyncLock
        Console.WriteLine("Results sent for lab no. " & LabNo)
    End Sub
End Module
