Imports System.Net
Imports System.Net.Sockets
Imports Laboratory

''' <summary>
''' The devices and utilities: SMS through the modem stand-in, the analyzer stand-in into
''' patient entry, the upload timer to the upload stand-in, and the backup. Each stand-in is started
''' by its test as a process of its own (stubs/Modem, stubs/Analyzer, stubs/Upload) and stopped at
''' the end.
''' </summary>
Public Class DeviceTests

    <Fact>
    Public Sub SmsForASavedPatientReachesTheModemWithTheTestsText()
        SignedIn()
        SavedPatient(True)
        Dim Main As mdiParent1 = SignInAgain(Nothing)
        Dim Port As String = Path.Combine(ShortFolder(), "modem"), Store As String = Port & ".sms"
        Dim Modem As Process = StandIn("Modem", Port & " " & Store)
        Try
            Main.SMSSettingToolStripMenuItem1.PerformClick()
            With Forms.frmSMSSetting
                .cmbSendPort.Text = Port
                .chkPatient.Checked = True
                .btnSave.PerformClick()
                .Close()
            End With
            ' The haemoglobin is to be sent, as "Hb".
            Main.SMSTextSettingToolStripMenuItem.PerformClick()
            Dim Texts As Form = Forms.frmTestSMSText
            Dim Grid As DataGridView = Texts.Controls.Find("dgv1", True)(0)
            Dim Hb As DataGridViewRow = Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("TestCode").Value = "HGB")
            Hb.Cells("$").Value = True
            Hb.Cells("SMSText").Value = "Hb"
            CType(Texts.Controls.Find("btnSave", True)(0), Button).PerformClick()
            Texts.Close()
            ' Released from the day's collection, then sent by Bulk Process.
            Main.dgvCollection.CurrentCell = Main.dgvCollection.Rows(0).Cells("PatientName")
            Main.SendSMSToolStripMenuItem.PerformClick()
            Assert.Contains("SMS Released to 5551234567", Messages)
            Main.BulkProcessToolStripMenuItem.PerformClick()
            Forms.frmSMS.Close()
            Assert.Equal({"5551234567" & vbTab & Format(Date.Today, "dd/MM") & "\rAsha Rao\rHb-13.1"}, File.ReadAllLines(Store))
            Assert.Equal("S", ExecuteScalar("Select SMSStatus From TrnSMS"))
            Assert.Contains("1 of 1 SMS Sent", Messages)
        Finally
            Halt(Modem)
        End Try
        LogOff()
    End Sub

    <Fact>
    Public Sub LongSmsTheModemDoesNotConfirmStaysPending()
        Dim Main As mdiParent1 = SignedIn()
        Dim Port As String = Path.Combine(ShortFolder(), "modem")
        ' A modem that keeps sending noise and never confirms a message.
        Dim Modem As Process = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & Port & " SYSTEM:'while printf .; do sleep 0.01; done'") With {.UseShellExecute = False})
        Try
            Assert.True(WaitFor(Function() File.Exists(Port)))
            ExecuteNonQuery("Insert Into MstSMS (ChkSMSNo1,SMSNo1,SMSNo1Name,ChkSMSNo2,SMSNo2,SMSNo2Name,ChkSMSNo3,SMSNo3,SMSNo3Name,ChkPatient,ChkReferenceDoctor,SMSSendPort) Values (0,'','',0,'','',0,'','',1,0,'" & Port & "')")
            ' Longer than one SMS of 160 characters, so it goes out in parts.
            ExecuteNonQuery("Insert Into TrnSMS (MobNo,SendTo,CaseNo,EntDate,PatientName,Gender,Age,AgeType,SMSText,SMSStatus,ReleaseDateTime,PartSend) Values ('5551234567','Asha Rao',1,Now(),'Asha Rao','F',30,'Y','" & New String("x"c, 200) & "','P',Now(),0)")
            Main.BulkProcessToolStripMenuItem.PerformClick()
            Forms.frmSMS.Close()
            Assert.Contains("0 of 1 SMS Sent", Messages)
            Assert.Equal("P", ExecuteScalar("Select SMSStatus From TrnSMS"))
            Assert.Equal(0, CInt(ExecuteScalar("Select PartSend From TrnSMS")))
        Finally
            Halt(Modem)
        End Try
        LogOff()
    End Sub

    <Fact>
    Public Sub SilentModemEndsTheWaitForItsReply()
        Dim Port As String = Path.Combine(ShortFolder(), "modem")
        ' A modem that never answers: nothing is on the other end of the pair.
        Dim Modem As Process = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & Port & " pty,raw,echo=0") With {.UseShellExecute = False})
        Dim Sms As New SMSCOMMS(Port)
        Try
            Assert.True(WaitFor(Function() File.Exists(Port)))
            Sms.Open()
            Dim Delete As Threading.Tasks.Task(Of String) = Threading.Tasks.Task.Run(Function() Sms.SmS_Delete(1))
            Assert.True(Delete.Wait(30000))
            Assert.Equal("Error", Delete.Result)
        Finally
            Halt(Modem)
            Sms.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AnalyzerResultsLandInThePatientsTests()
        SignedIn()
        SavedPatient(False)
        Dim Port As String = Path.Combine(ShortFolder(), "analyzer")
        Dim Analyzer As Process = StandIn("Analyzer", Port)
        Try
            Dim Entry As frmTestResultEntry = OpenEntry(SignInAgain(Port))
            ' The lab number keyed on the analyzer sends that sample's results.
            Analyzer.StandardInput.WriteLine("1")
            Analyzer.StandardInput.Flush()
            Assert.True(WaitFor(Function() Result(Entry, "HGB") = "14.2"))
            Assert.Equal("7.8", Result(Entry, "WBC"))
            Entry.btnSave.PerformClick()
            Assert.Equal("7.8", ExecuteScalar("Select Result From TrnTestSub Where PatientId=1 And TestId=11"))
            Assert.Equal("14.2", ExecuteScalar("Select Result From TrnTestSub Where PatientId=1 And TestId=12"))
            Entry.Close()
            Assert.False(Entry.SerialPort1.IsOpen)
        Finally
            Halt(Analyzer)
        End Try
        LogOff()
    End Sub

    <Fact>
    Public Sub BackupMakesACopyThatOpensAsTheDatabase()
        Dim Main As mdiParent1 = SignedIn()
        SavedPatient(True)
        Dim Folder As String = ShortFolder(), Copy As String = Path.Combine(Folder, "backup.mdb")
        Main.BackupDatabaseToolStripMenuItem.PerformClick()
        SaveAs = Copy
        Forms.frmBackup.btnBackup.PerformClick()
        Assert.Contains("Successfully Backup Database.", Messages)
        Assert.Equal(Folder, Get_Setting("BackupPath", "BackupPath", "", 1, 0, 0, 0, 0))
        Using Db As Common.DbConnection = factory.CreateConnection()
            Db.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Copy
            Db.Open()
            Using Cmd As Common.DbCommand = Db.CreateCommand()
                Cmd.CommandText = "Select PatientName From MstPatient Where PatientId=1"
                Assert.Equal("Asha Rao", Cmd.ExecuteScalar())
            End Using
        End Using
        LogOff()
    End Sub

    <Fact>
    Public Sub UploadTimerSendsAQueuedReportToTheServer()
        Dim Main As mdiParent1 = SignedIn()
        Dim Folder As String = ShortFolder(), Received As String = Path.Combine(Folder, "server")
        Dim Report As String = Path.Combine(Folder, "report.htm")
        File.WriteAllText(Report, "<html>Asha Rao</html>")
        Dim Free As New TcpListener(IPAddress.Loopback, 0)
        Free.Start()
        Dim ServerPort As Integer = CType(Free.LocalEndpoint, IPEndPoint).Port
        Free.Stop()
        Dim Server As Process = StandIn("Upload", ServerPort & " " & Received)
        Try
            Set_Setting("TestReport", "UploadPath", "ftp://127.0.0.1:" & ServerPort & "/", 1)
            Set_Setting("TestReport", "UploadUser", "lab", 1)
            Set_Setting("TestReport", "UploadPassword", "lab", 1)
            Set_Setting("TestReport", "UploadReport", "A", 1)
            ' As the patient report queues it.
            ExecuteNonQuery("Insert Into MstUploadReport (PatientId,ReportFileName,HtmlFileName,UploadStatus) Values (1,'" & Report & "','KLAB1.htm','P')")
            Main.TimerUploadReport.Interval = 100
            Main.TimerUploadReport.Start()
            Assert.True(WaitFor(Function() ExecuteScalar("Select UploadStatus From MstUploadReport") = "U"))
            Main.TimerUploadReport.Stop()
            Assert.Equal("<html>Asha Rao</html>", File.ReadAllText(Path.Combine(Received, "KLAB1.htm")))
        Finally
            Halt(Server)
        End Try
        LogOff()
    End Sub

    <Fact>
    Public Sub SmsTextHoldsTheChosenFieldsAndTheResultTexts()
        SignedIn()
        SavedPatient(True)
        ' Urine sugar is a text test whose "POS" is sent as "Positive"; WBC, with no result, is left
        ' out.
        ExecuteNonQuery("Update MstTest Set SendSMS=True,SMSText=TestCode")
        ExecuteNonQuery("Insert Into MstTest (TestId,TestCode,TestName,PrintingName,NorT,TValue,ResultSMSText,SendSMS,SMSText) Values (13,'US','Urine Sugar','Urine Sugar','T','NEG" & vbCrLf & "POS','Negative" & vbCrLf & "Positive',True,'Sugar')")
        ExecuteNonQuery("Insert Into TrnTestSub (PatientId,Sr,CatagoryId,TestGroupId,Revision,TestId,Result) Values (1,4,1,1,0,13,'POS')")
        ExecuteNonQuery("Update TrnTestSub Set Result='' Where TestId=11")
        ExecuteNonQuery("Insert Into MstSMS (ChkSMSNo1,SMSNo1,SMSNo1Name,ChkSMSNo2,SMSNo2,SMSNo2Name,ChkSMSNo3,SMSNo3,SMSNo3Name,ChkPatient,ChkReferenceDoctor,SMSSendPort) Values (0,'','',0,'','',0,'','',1,0,'')")
        ' Lab no., date (as dd-MM-yy), name and age head the text; gender and age type are left out
        ' as the database starts. At 40 characters a part, the results go in two parts.
        Set_Setting("SMSSetting", "LabNo", "1", 1)
        Set_Setting("SMSSetting", "Age", "1", 1)
        Set_Setting("SMSSetting", "DateFormat", "dd-MM-yy", 1)
        Set_Setting("SMSSetting", "SMSSize", "40", 1)
        Forms.frmReport.SendSms(1)
        Assert.Contains("5551234567" & vbCr & "1" & vbCr & Format(Date.Today, "dd-MM-yy") & vbCr & "Asha Rao" & vbCr & "30" & vbCr & "HGB-13.1" & vbCr & "Sugar-Positive" & vbCr & "Total SMS : 2", Messages)
        Assert.Equal("HGB-13.1|Sugar-Positive", ExecuteScalar("Select SMSText From TrnSMS"))
        ' Released again while still pending, the row is updated, not repeated.
        Forms.frmReport.SendSms(1)
        Assert.Contains("SMS Released But Pending to Send Mobile No. 5551234567 Update It ? ", Messages)
        Assert.Equal(1, CInt(ExecuteScalar("Select Count(*) From TrnSMS")))
        LogOff()
    End Sub

    <Fact>
    Public Sub AnalyzerBlockIsReadForItsOwnLabNumber()
        SignedIn()
        SavedPatient(False)
        ' No analyzer on the port: the entry says so and opens all the same.
        Dim Entry As frmTestResultEntry = OpenEntry(SignInAgain(Path.Combine(ShortFolder(), "none")))
        ' Another sample's block is refused and kept.
        Entry.rtbHematologyData.Text = Block(2, "7.8", "14.2")
        Assert.Contains("Data of Different Lab No Can't Accept ! ! ! ", Messages)
        Assert.Equal("", Result(Entry, "HGB"))
        Assert.NotEqual("", Entry.rtbHematologyData.Text)
        ' This sample's values are taken by their lines in the block, without the H and L flags.
        Entry.rtbHematologyData.Text = ""
        Entry.rtbHematologyData.Text = Block(1, "12.5H", "9.1L")
        Assert.Equal("12.5", Result(Entry, "WBC"))
        Assert.Equal("9.1", Result(Entry, "HGB"))
        Assert.Equal("", Entry.rtbHematologyData.Text)
        Entry.Close()
        LogOff()
    End Sub

    <Fact>
    Public Sub AnalyzerBlockArrivingInTwoPartsIsReadWhole()
        SignedIn()
        SavedPatient(False)
        Dim Entry As frmTestResultEntry = OpenEntry(SignInAgain(Path.Combine(ShortFolder(), "none")))
        ' The first part is kept until the rest of the block comes in after it.
        Dim Whole As String = Block(1, "12.5H", "9.1L")
        Entry.rtbHematologyData.Text = Whole.Substring(0, 40)
        Assert.Equal(Whole.Substring(0, 40), Entry.rtbHematologyData.Text)
        Entry.rtbHematologyData.AppendText(Whole.Substring(40))
        Assert.Equal("12.5", Result(Entry, "WBC"))
        Assert.Equal("9.1", Result(Entry, "HGB"))
        Entry.Close()
        LogOff()
    End Sub

#Region "Helpers"

    Private Shared SaveAs As String = ""
    Private Shared WithEvents FileDialogs As Timer

    Public Sub New()
        If FileDialogs Is Nothing Then
            FileDialogs = New Timer With {.Interval = 100}
            FileDialogs.Start()
        End If
    End Sub

    ''' <summary>
    ''' Asha Rao, lab no. 1 of today, mobile 5551234567, saved with a CBC of WBC and haemoglobin
    ''' (read by the analyzer as WBC and HGB), their results 6.5 and 13.1 or, without Results, empty.
    ''' </summary>
    Private Sub SavedPatient(ByVal Results As Boolean)
        Dim Today As String = "#" & Format(Date.Today, "yyyy/MM/dd") & "#"
        ExecuteNonQuery("Insert Into MstDoctor (DoctorId,DoctorName,MobileNo) Values (20,'Mehta','5550002222')")
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName) Values (1,'CBC','Complete Blood Count')")
        ExecuteNonQuery("Insert Into MstTest (TestId,TestCode,TestName,PrintingName,NorT,HematologyAnalyser,HematologyInteger,HematologyDecimal,SendSMS,SMSText) Values (11,'WBC','WBC Count','WBC Count','N','WBC',0,1,False,'')")
        ExecuteNonQuery("Insert Into MstTest (TestId,TestCode,TestName,PrintingName,NorT,HematologyAnalyser,HematologyInteger,HematologyDecimal,SendSMS,SMSText) Values (12,'HGB','Haemoglobin','Haemoglobin','N','HGB',0,1,False,'')")
        ' What the test master saves with a test: for both sexes, no ranges.
        ExecuteNonQuery("Update MstTest Set TestFor='B',AgeRange=0,AgeFrom=0,AgeTo=0,Cost=0,DefaultValuePaste=0,DefaultValue='',Remarks='',TextRange='',GoToNext=0,ResultInteger=0,ResultDecimal=1,AbNormal=0,Compulsory=0,UnitIfNumeric=0,IsSubGroup='N',PrintInReport=1,Formula='',HematologyCalculation='',CValidation=0,MValidation=0,FValidation=0,CNormalRange='',MNormalRange='',FNormalRange='',CLowerRange=0,CUpperRange=0,MLowerRange=0,MUpperRange=0,FLowerRange=0,FUpperRange=0,CMinRange=0,CMaxRange=0,MMinRange=0,MMaxRange=0,FMinRange=0,FMaxRange=0")
        ExecuteNonQuery("Insert Into MstPatient (PatientId,EntDate,CaseNo,PatientName,MobNo,Age,AgeType,Gender,DoctorId,PayableAmount,Advance,Discount,DueAmount,InvoiceNo) Values (1," & Today & ",1,'Asha Rao','5551234567',30,'Y','F',20,100,0,0,100,0)")
        ExecuteNonQuery("Insert Into TrnTest (PatientId,EntDate) Values (1," & Today & ")")
        ExecuteNonQuery("Insert Into TrnTestSub (PatientId,Sr,CatagoryId,TestGroupId,Revision,TestId,Result) Values (1,1,1,0,0,0,'')")
        ExecuteNonQuery("Insert Into TrnTestSub (PatientId,Sr,CatagoryId,TestGroupId,Revision,TestId,Result) Values (1,2,1,1,0,11,'" & If(Results, "6.5", "") & "')")
        ExecuteNonQuery("Insert Into TrnTestSub (PatientId,Sr,CatagoryId,TestGroupId,Revision,TestId,Result) Values (1,3,1,1,0,12,'" & If(Results, "13.1", "") & "')")
    End Sub

    ''' <summary>
    ''' Signs in again with the day's collection shown and, when AnalyzerPort is given, the
    ''' hematology interface on that port, as the main window reads them when it opens.
    ''' </summary>
    Private Function SignInAgain(ByVal AnalyzerPort As String) As mdiParent1
        Set_Setting("Collection", "IsEnabled", "1", 1)
        If AnalyzerPort IsNot Nothing Then
            Set_Setting("Hematology", "IsEnabled", "1", 1)
            Set_Setting("Hematology", "PortName", AnalyzerPort, 1)
        End If
        LogOff()
        SignIn("ADMIN", "123")
        Messages.Clear()
        Return Forms.mdiParent1
    End Function

    ''' <summary>Opens the collection's patient in patient entry, as Edit Entry does.</summary>
    Private Function OpenEntry(ByVal Main As mdiParent1) As frmTestResultEntry
        Main.dgvCollection.CurrentCell = Main.dgvCollection.Rows(0).Cells("PatientName")
        Main.EditEntryToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Return Forms.frmTestResultEntry
    End Function

    ''' <summary>The result patient entry shows for the test of that code.</summary>
    Private Function Result(ByVal Entry As frmTestResultEntry, ByVal Code As String) As String
        For Each r As DataGridViewRow In Entry.dgvTest.Rows
            If r.Cells("TestCode").Value & "" = Code Then Return r.Cells("TestResult").Value & ""
        Next
        Return Nothing
    End Function

    ''' <summary>The analyzer's text block (as stubs/Analyzer sends it) with the given WBC and HGB.</summary>
    Private Function Block(ByVal LabNo As Integer, ByVal WBC As String, ByVal HGB As String) As String
        Dim Values As String() = {WBC, "2.1", "0.5", "5.2", "26.9", "6.4", "66.7", "4.85", HGB, "42.5", "87.6", "29.3", "33.4", "12.8", "250", "0.21", "8.4", "15.9"}
        Return Chr(2) & vbCrLf & LabNo & vbCrLf & String.Join(vbCrLf, Values) & vbCrLf & Chr(3) & vbCrLf & "!%"
    End Function

    ''' <summary>A new temp folder with a short path (the SMS port field holds 25 characters).</summary>
    Private Function ShortFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "lab" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    ''' <summary>Starts the stand-in stubs/Name (mono Name.exe Args) and waits for its ready line.</summary>
    Private Function StandIn(ByVal Name As String, ByVal Args As String) As Process
        Dim Root As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until Directory.Exists(Path.Combine(Root.FullName, "stubs", Name))
            Root = Root.Parent
        Loop
        Dim Exe As String = Path.Combine(Root.FullName, "stubs", Name, "bin", "Debug", "net48", Name & ".exe")
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & Exe & """ " & Args) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        Dim Ready As Threading.Tasks.Task(Of String) = p.StandardOutput.ReadLineAsync()
        If Not Ready.Wait(15000) OrElse Not Ready.Result.Contains("ready") Then
            Halt(p)
            Throw New Exception(Name & " stand-in did not start")
        End If
        Return p
    End Function

    ''' <summary>Stops a stand-in; its socat ends with it.</summary>
    Private Sub Halt(ByVal p As Process)
        If Not p.HasExited Then p.Kill()
        p.WaitForExit(5000)
        p.Dispose()
    End Sub

    ''' <summary>Lets the program run until the condition holds, for at most 10 seconds.</summary>
    Private Function WaitFor(ByVal Condition As Func(Of Boolean)) As Boolean
        Dim Until As Date = Date.Now.AddSeconds(10)
        Do Until Condition()
            If Date.Now > Until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>Answers Mono's Save dialog with the file name in SaveAs.</summary>
    Private Shared Sub FileDialogs_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles FileDialogs.Tick
        If SaveAs = "" Then Exit Sub
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Visible AndAlso f.GetType().Name = "DialogForm" Then
                Dim Name As ComboBox = f.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.Text.EndsWith(".mdb"))
                ' Not the dialog looked for: cancelled, so that the test fails instead of waiting.
                If Name Is Nothing Then f.Close() : Continue For
                Name.Text = SaveAs
                SaveAs = ""
                f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
            End If
        Next
    End Sub

#End Region

End Class
