Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Laboratory

''' <summary>
''' Patient Report and Patient Bill through the Crystal Reports stand-in, the report settings and
''' mailing a report.
''' </summary>
Public Class ReportTests

    ''' <summary>
    ''' Wrapped in # as a date literal so each insert below can drop it straight into its SQL text;
    ''' both patients are entered with today's date.
    ''' </summary>
    Private Shared ReadOnly Today As String = "#" & Format(Date.Today, "yyyy/MM/dd") & "#"

    ''' <summary>
    ''' Two patients of today, shaped the way Patient Entry writes them: Ravi Kumar (lab no. 7)
    ''' with CBC (Haemogram with a low Haemoglobin, a sub group with a result and one without, an
    ''' ESR group) and a pending Sugar; Other Person (lab no. 8) with a Sugar result.
    ''' </summary>
    Private Shared Sub EnterPatients()
        ' The doctor with id 11 is the one every patient row below refers to, and his mail address
        ' is what the mail test expects as the second recipient.
        ExecuteNonQuery("Insert Into MstDoctor (DoctorId,DoctorName,ReferenceType,Degree,Email,MobileNo,Commission,IsActive) Values (11,'Sharma','D','MD','sharma@clinic.test','',0,True)")
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,Cost,ExistNote,BioChemistry) Values (1,'CBC','Complete Blood Count',500,'N',0)")
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,Cost,ExistNote,BioChemistry) Values (2,'Sugar','Blood Sugar',100,'N',0)")
        For Each g As String In {"1,0,'Haemogram','Haemogram'", "2,0,'Glucose','Glucose'", "3,0,'ESR','ESR'"}
            ExecuteNonQuery("Insert Into MstTestGroup (TestGroupId,Revision,TestGroupName,PrintingName) Values (" & g & ")")
        Next
        ' Each entry is "id,'name',flag", split on commas, so no test name may hold a comma; the
        ' last field fills IsSubGroup, where 'Y' marks a sub group heading such as 14 and 16.
        For Each t As String In {"11,'Haemoglobin','N'", "12,'Total WBC Count','N'", "13,'Fasting Blood Sugar','N'", "14,'Differential Count','Y'", "15,'Neutrophils','N'", "16,'Platelet Indices','Y'", "17,'MPV','N'", "18,'ESR 1st Hour','N'"}
            Dim p As String() = t.Split(","c)
            ' The one quoted name is used for both TestName and PrintingName, and PrintInReport
            ' gets -1, the value of VB True.
            ExecuteNonQuery("Insert Into MstTest (TestId,TestName,PrintingName,PrintInReport,IsSubGroup,NorT) Values (" & p(0) & "," & p(1) & "," & p(1) & ",-1," & p(2) & ",'N')")
        Next
        ' Each row string gives CatagoryId, TestGroupId, TestId, unit, range text, lower and upper
        ' range, Result and NA, in order. A row with group and test 0 is a profile heading, and a
        ' row with test 0 is a group heading. Rows keep the order of the report, so MPV sits under
        ' Platelet Indices with no result, and Neutrophils carries 'A' in NA.
        Patient(1, 7, "Ravi Kumar", 600, 60, 540, 200, {"1,0,0,'','',0,0,'',''", "1,1,0,'','',0,0,'',''", "1,1,11,'g/dL','13 - 17',13,17,'11.2',''",
            "1,1,12,'/cumm','4000 - 11000',4000,11000,'7000',''", "1,1,14,'','',0,0,'',''", "1,1,15,'%','40 - 75',40,75,'60','A'", "1,1,16,'','',0,0,'',''",
            "1,1,17,'fL','7 - 11',7,11,'',''", "1,3,0,'','',0,0,'',''", "1,3,18,'mm/hr','',0,0,'25',''", "2,0,0,'','',0,0,'',''", "2,2,0,'','',0,0,'',''",
            "2,2,13,'mg/dL','70 - 110',70,110,'',''"})
        ' Profile charges for the bill: 500 for CBC plus 100 for Sugar matches the patient's Cost
        ' of 600.
        ExecuteNonQuery("Insert Into TrnCharges (PatientId,CatagorySetId,CatagoryId,Cost) Values (1,0,1,500)")
        ExecuteNonQuery("Insert Into TrnCharges (PatientId,CatagorySetId,CatagoryId,Cost) Values (1,0,2,100)")
        Patient(2, 8, "Other Person", 100, 0, 100, 100, {"2,0,0,'','',0,0,'',''", "2,2,0,'','',0,0,'',''", "2,2,13,'mg/dL','70 - 110',70,110,'99.9',''"})
        ExecuteNonQuery("Insert Into TrnCharges (PatientId,CatagorySetId,CatagoryId,Cost) Values (2,0,2,100)")
    End Sub

    ''' <summary>Signs in with the patients entered.</summary>
    Private Shared Function Start() As mdiParent1
        Dim Main As mdiParent1 = SignedIn()
        EnterPatients()
        Return Main
    End Function

    ''' <summary>
    ''' Cost must not be 0, since DiscPer is an integer division by it.
    ''' </summary>
    Private Shared Sub Patient(ByVal Id As Integer, ByVal CaseNo As Integer, ByVal Name As String, ByVal Cost As Integer, ByVal Discount As Integer, ByVal Payable As Integer, ByVal Advance As Integer, ByVal Rows As String())
        ' Derived fields traced for patient 1: DiscPer = 60*100\600 = 10, and DueAmount = 540 -
        ' 200 = 340. For patient 2: DiscPer = 0 and due = 0.
        ExecuteNonQuery("Insert Into MstPatient (PatientId,EntDate,PatientType,CaseNo,InvoiceNo,PatientName,MobNo,Age,Months,Days,AgeType,Gender,CollectionType,DoctorId,DoctorId2,Cost,DiscPer,Discount,ServiceChargePer,ServiceCharge,PayableAmount,DoctorCharge,Advance,DueAmount,Expenses,PageBreak,PUserId,RUserId,ReportPrinted) Values (" &
                        Id & "," & Today & ",'O'," & CaseNo & ",0,'" & Name & "','9800000001',30,0,0,'Y','M','C',11,0," & Cost & "," & (Discount * 100 \ Cost) & "," & Discount & ",0,0," & Payable & "," & Payable & "," & Advance & "," & (Payable - Advance) & ",0,'N',10001,10001,'N')")
        ' One TrnTest row per patient, keyed only by PatientId.
        ExecuteNonQuery("Insert Into TrnTest (PatientId) Values (" & Id & ")")
        For r As Integer = 0 To Rows.Length - 1
            ' Sr is the 1-based position of the row in Rows. The trailing ",0,0,0" fills Revision,
            ' Cost and CatagorySetId, so all charges start at 0 until a test updates Cost.
            ExecuteNonQuery("Insert Into TrnTestSub (PatientId,Sr,CatagoryId,TestGroupId,TestId,UnitName,NormalRange,LowerRange,UpperRange,Result,NA,Revision,Cost,CatagorySetId) Values (" & Id & "," & (r + 1) & "," & Rows(r) & ",0,0,0)")
        Next
    End Sub

    ''' <summary>Lets the forms' Shown and other posted events run.</summary>
    Private Shared Sub Pump(Optional ByVal Ms As Integer = 300)
        ' The loop runs at least once and keeps handing queued window messages to the forms for Ms
        ' milliseconds (default 300), sleeping 10 ms between passes.
        Dim Until As Date = Now.AddMilliseconds(Ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < Until
    End Sub

    ''' <summary>Calls a form's event handler with the event args, as the event would.</summary>
    Private Shared Sub Raise(ByVal Target As Object, ByVal Handler As String, ByVal ParamArray Args() As Object)
        ' NonPublic is included because form handlers are usually private. A misspelt handler name
        ' makes GetMethod return Nothing, so the call fails. Exceptions thrown inside the handler
        ' arrive wrapped in a TargetInvocationException.
        Target.GetType().GetMethod(Handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Target, Args)
    End Sub

    ''' <summary>
    ''' Opens Report > Patient Report (or Patient Bill) from the main window and presses Enter on
    ''' the patient's row, as the user does; returns the report window that opens.
    ''' </summary>
    Private Shared Function OpenReport(ByVal Main As mdiParent1, ByVal Name As String, Optional ByVal Bill As Boolean = False) As frmReport
        ' The Bill flag only picks which menu item is clicked; the same list form serves both.
        If Bill Then Main.PatientBillToolStripMenuItem.PerformClick() Else Main.TestReportToolStripMenuItem.PerformClick()
        Pump()
        Dim List As frmTestReport = Forms.frmTestReport
        ' First throws if no row of the list holds that patient name, which fails the test early.
        Dim Row As DataGridViewRow = List.dgv1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("PatientName").Value) = Name)
        List.dgv1.CurrentCell = Row.Cells("PatientName")
        ' Enter on the current row is what opens the report for the selected patient.
        Raise(List, "dgv1_KeyDown", List.dgv1, New KeyEventArgs(Keys.Enter))
        Pump()
        ' The default instance of the report form is the window the Enter key just opened.
        Return Forms.frmReport
    End Function

    ''' <summary>
    ''' Exports the report shown in the viewer to a PDF file, as the report window's own export
    ''' does, and reads the file's text back, one line per row of the report's data.
    ''' </summary>
    Private Shared Function Export(ByVal Report As frmReport) As List(Of String)
        ' Late-bound assignment from the viewer's ReportSource; tests that check layout read the
        ' same property.
        Dim Doc As ReportDocument = Report.crvReport.ReportSource
        ' A new Guid per call keeps concurrent or repeated exports from writing to the same temp
        ' file.
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "labreport-" & Guid.NewGuid().ToString("N") & ".pdf")
        Doc.ExportOptions.ExportDestinationType = ExportDestinationType.DiskFile
        Doc.ExportOptions.ExportFormatType = ExportFormatType.PortableDocFormat
        Doc.ExportOptions.DestinationOptions = New DiskFileDestinationOptions With {.DiskFileName = FileName}
        Doc.Export()
        Dim Lines As List(Of String) = PdfLines(File.ReadAllBytes(FileName))
        ' The file is deleted only after its bytes are parsed; if parsing throws, the file is left
        ' behind.
        File.Delete(FileName)
        Return Lines
    End Function

    ''' <summary>The text lines of a PDF the stand-in writes (long lines wrapped at 128 are joined again).</summary>
    Private Shared Function PdfLines(ByVal Pdf As Byte()) As List(Of String)
        Dim Lines As New List(Of String), Wrapped As String = ""
        ' Code page 28591 turns each byte into one character, so the regex can scan the raw PDF.
        ' It captures each parenthesised string shown with the PDF ' operator, allowing backslash
        ' escapes inside.
        For Each m As Match In Regex.Matches(Text.Encoding.GetEncoding(28591).GetString(Pdf), "\(((?:\\.|[^\\)])*)\) '")
            ' Drops the escaping backslash, so \( becomes ( and \\ becomes \.
            Dim Line As String = Regex.Replace(m.Groups(1).Value, "\\(.)", "$1")
            ' A piece of exactly 128 characters is taken as wrapped and held for the next piece. A
            ' 300-character row arrives as 128 + 128 + 44 and is added once. A true line of
            ' exactly 128 characters is therefore joined with the line after it.
            If Line.Length = 128 Then Wrapped &= Line : Continue For
            Lines.Add(Wrapped & Line)
            Wrapped = ""
        Next
        Return Lines
    End Function

    ''' <summary>The rows of one table of the exported report, each as column name → value.</summary>
    Private Shared Function Table(ByVal Lines As List(Of String), ByVal Name As String) As List(Of Dictionary(Of String, String))
        ' The exported text has "[Name]" on its own line, then a header row, then data rows,
        ' ending at the first empty line or at the end of the file.
        Dim At As Integer = Lines.IndexOf("[" & Name & "]")
        Dim Columns As String() = Lines(At + 1).Split({" | "}, StringSplitOptions.None)
        ' Zip pairs columns with values up to the shorter of the two, so a short row simply lacks
        ' the missing keys. ToDictionary throws if a header repeats a column name.
        Return Lines.Skip(At + 2).TakeWhile(Function(l) l <> "").Select(Function(l) Columns.Zip(l.Split({" | "}, StringSplitOptions.None), Function(c, v) New KeyValuePair(Of String, String)(c, v)).ToDictionary(Function(p) p.Key, Function(p) p.Value)).ToList()
    End Function

    <Fact>
    Public Sub PatientReportExportsThatPatientsTestsAndResults()
        Dim Main As mdiParent1 = Start()
        Dim Report As frmReport = OpenReport(Main, "Ravi Kumar")
        Assert.True(Report.Visible)
        Dim Lines As List(Of String) = Export(Report)
        Assert.Equal("Ravi Kumar", Table(Lines, "Patient").Single()("PatientName"))
        ' Only rows with IsSubGroup "N", the tests, are compared. An empty result leaves a
        ' trailing space (MPV, Fasting Blood Sugar), and an empty range leaves a double space (ESR
        ' 1st Hour). Order follows the Sr order entered above.
        Assert.Equal({"Haemoglobin 13 - 17 11.2", "Total WBC Count 4000 - 11000 7000", "Neutrophils 40 - 75 60", "MPV 7 - 11 ", "ESR 1st Hour  25", "Fasting Blood Sugar 70 - 110 "},
                     Table(Lines, "Test").Where(Function(r) r("IsSubGroup") = "N").Select(Function(r) r("TestName") & " " & r("NormalRange") & " " & r("Result")).ToArray())
        ' Lab no. 7 shows as a five-digit, zero-padded case number when no prefix setting has been
        ' saved.
        Assert.Contains("CaseNo = '00007'", Lines)
        LogOff()
    End Sub

    <Fact>
    Public Sub PatientBillExportsItsCharges()
        Dim Main As mdiParent1 = Start()
        Dim Lines As List(Of String) = Export(OpenReport(Main, "Ravi Kumar", True))
        ' The first exported line names the .rpt file the report loaded.
        Assert.Equal("Report: CrPatientBill04.rpt", Lines(0))
        ' Charges on Test Profile: one line per profile with its charge, then the amounts.
        Assert.Equal({"CBC 500", "Sugar 100"}, Table(Lines, "TestGroup").Select(Function(r) r("GroupName") & " " & r("CatCharge")).ToArray())
        Dim Bill As Dictionary(Of String, String) = Table(Lines, "Patient").Single()
        Assert.Equal("Ravi Kumar", Bill("PatientName"))
        ' These are the values given to Patient for lab no. 7: cost 600, discount 60, payable 540,
        ' advance 200, and the derived due of 540 - 200 = 340.
        Assert.Equal({"600", "60", "540", "200", "340"}, {Bill("Cost"), Bill("Discount"), Bill("PayableAmount"), Bill("Advance"), Bill("DueAmount")})
        LogOff()
    End Sub

    ''' <summary>
    ''' Charged per test group, Patient Entry keeps a group's charge on its heading row; charged per
    ''' test, on the test's row. The bill lists those charges under the group's name.
    ''' </summary>
    <Fact>
    Public Sub PatientBillListsTheChargesOfEachGroupOrTest()
        Dim Main As mdiParent1 = Start()
        ' Each call reopens and re-exports the bill, so it reflects the database updates made
        ' since. The lines are sorted, so the assertion does not depend on report order.
        Dim Charges = Function() Table(Export(OpenReport(Main, "Ravi Kumar", True)), "TestGroup").Select(Function(r) r("GroupName") & " " & r("CatCharge")).OrderBy(Function(l) l).ToArray()
        ' Only group heading rows of patient 1 are priced, at TestGroupId * 100: Haemogram 1 gives
        ' 100, Glucose 2 gives 200 and ESR 3 gives 300.
        ExecuteNonQuery("Update TrnTestSub Set Cost=TestGroupId*100 Where PatientId=1 And TestGroupId>0 And TestId=0")
        ChargeOn = "Test Group"
        Assert.Equal({"ESR 300", "Glucose 200", "Haemogram 100"}, Charges())
        ' Closed so the next Charges call opens a new report window rather than finding the old
        ' one.
        Forms.frmReport.Close()
        ExecuteNonQuery("Update TrnTestSub Set Cost=0 Where PatientId=1")
        ' Only the ESR 1st Hour test row (TestId 18) is charged now, and the bill must list that
        ' 80 under its group name, ESR.
        ExecuteNonQuery("Update TrnTestSub Set Cost=80 Where PatientId=1 And TestId=18")
        ChargeOn = "Test"
        Assert.Contains("ESR 80", Charges())
        LogOff()
    End Sub

    ''' <summary>A format setting of 0, as a blank format box saves it, shows format 1.</summary>
    <Fact>
    Public Sub BillAndReportOfFormatZeroShowFormatOne()
        Dim Main As mdiParent1 = Start()
        ' The value "0" is what a blank format box stores.
        Set_Setting("PatientBill", "SetAsDefault", "0", 1)
        Set_Setting("TestReport", "SetAsDefault", "0", 1)
        ' "L" selects the layout whose report class is CrTestReport2, as the next test shows
        ' through its file name.
        Set_Setting("TestReport", "BoxLine", "L", 1, 1)
        Assert.Equal("Report: CrPatientBill.rpt", Export(OpenReport(Main, "Ravi Kumar", True))(0))
        Forms.frmReport.Close()
        ' IsType checks the exact class, so a derived or different layout class fails.
        Assert.IsType(Of CrTestReport2)(OpenReport(Main, "Ravi Kumar").crvReport.ReportSource)
        LogOff()
    End Sub

    ''' <summary>The layout chosen by the Box or Line setting is the .rpt file the report loads.</summary>
    <Fact>
    Public Sub PatientReportLoadsTheLayoutOfItsBoxOrLineSetting()
        Dim Main As mdiParent1 = Start()
        Set_Setting("TestReport", "BoxLine", "L", 1, 1)
        Dim Doc As ReportDocument = OpenReport(Main, "Ravi Kumar").crvReport.ReportSource
        ' The path ends in the .rpt file name with a backslash separator, as the report builds it.
        Assert.EndsWith("\CrTestReport2.rpt", Doc.FileName)
        LogOff()
    End Sub

    <Fact>
    Public Sub ReportSettingSavedIsReadBackIntoTheReport()
        Dim Main As mdiParent1 = Start()
        Main.PatientReportToolStripMenuItem1.PerformClick()
        Pump()
        Dim Setting As frmPatientReportSetting = Forms.frmPatientReportSetting
        ' The settings window opens on format 1.
        Assert.Equal("1", Setting.cmbReportFormat.Text)
        ' Lab no. 7 with prefix "yy-0000" must come out as the two-digit year, a dash and 0007, as
        ' checked on the CaseNo formula below.
        Setting.txtPrefixLabNo.Text = "yy-0000"
        Setting.rtbHeader1.Text = "Dr. A. Pathologist, MD"
        Setting.chkHeader1.Checked = True
        Setting.chkHeader2.Checked = False
        Setting.txtNTestName.Text = "DejaVu Sans"
        Setting.txtSTestName.Text = "11"
        ' Index 1 is the line layout, which the report later loads as CrTestReport2.
        Setting.cmbBoxLine.SelectedIndex = 1
        Setting.btnSave.PerformClick()
        ' Messages collects the texts of message boxes the application showed.
        Assert.Contains("Setting Successfully Saved for Test Report", Messages)
        Setting.Close()

        Dim Report As frmReport = OpenReport(Main, "Ravi Kumar")
        Dim Doc As ReportDocument = Report.crvReport.ReportSource
        Assert.IsType(Of CrTestReport2)(Doc)
        ' Formula texts are quoted string literals, hence the surrounding single quotes.
        Assert.Equal("'" & Format(Date.Today, "yy") & "-0007'", Doc.DataDefinition.FormulaFields("CaseNo").Text)
        Assert.Equal("'DejaVu Sans'", Doc.DataDefinition.FormulaFields("TFName").Text)
        Assert.Equal("'11'", Doc.DataDefinition.FormulaFields("TFSize").Text)
        ' Header 1 was checked, so its section stays visible; header 2 was unchecked, so its
        ' section is suppressed.
        Assert.False(Doc.ReportDefinition.Sections("PageHeaderSection7").SectionFormat.EnableSuppress)
        Assert.True(Doc.ReportDefinition.Sections("PageHeaderSection8").SectionFormat.EnableSuppress)
        Assert.Contains(Export(Report), Function(l) l.Contains("Dr. A. Pathologist, MD"))
        LogOff()
    End Sub

    ''' <summary>
    ''' Without preview, Print Report on the collection panel prints the report straight away; the
    ''' printer stand-in (CUPS-PDF) writes the job as a PDF in the user's ~/PDF. It holds each result,
    ''' though it stands at the right end of a long row.
    ''' </summary>
    <Fact>
    Public Sub ReportPrintedFromTheCollectionPanelLandsAtThePrinterWithItsResults()
        Dim Name As String = "Ravi Kumar"
        Dim Main As mdiParent1 = Start()
        Main.ApplicationToolStripMenuItem.PerformClick()
        Pump()
        Forms.frmApplicationSetting.chkShowPreview.Checked = False
        Forms.frmApplicationSetting.btnSave.PerformClick()
        Forms.frmApplicationSetting.Close()
        ' Signing out and back in makes the application read the saved preview setting again, and
        ' the new main window is then taken from Forms.
        LogOff()
        SignIn("ADMIN", "123")
        Main = Forms.mdiParent1
        Dim Folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Directory.CreateDirectory(Folder)
        ' Files already in the folder are remembered so only the new print job's PDF is read.
        Dim Before As String() = Directory.GetFiles(Folder)
        Main.dgvCollection.CurrentCell = Main.dgvCollection.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("PatientName").Value) = Name).Cells("PatientName")
        Main.PrintReportToolStripMenuItem.PerformClick()
        Dim Printed As String = ""
        ' Printing finishes outside the test's control, so the folder is polled for up to 30
        ' seconds until a new PDF holds the patient's name.
        Dim Until As Date = Now.AddSeconds(30)
        Do While Not Printed.Contains(Name) AndAlso Now < Until
            Pump(500)
            ' All new files are re-read each pass, since the job's file may still be partly
            ' written on an earlier pass.
            Printed = String.Join(vbLf, Directory.GetFiles(Folder).Except(Before).Select(AddressOf PdfText))
        Loop
        Assert.Contains(Name, Printed)
        For Each Result As String In {"11.2", "7000", "60", "25"}
            ' Line breaks are removed so a result pushed onto a wrapped line still sits between
            ' its | characters; \s* allows the padding around it.
            Assert.Matches("\|\s*" & Regex.Escape(Result) & "\s*\|", Printed.Replace(vbLf, ""))
        Next
        LogOff()
    End Sub

    ''' <summary>The text of a PDF, by poppler's pdftotext.</summary>
    Private Shared Function PdfText(ByVal FileName As String) As String
        ' The "-" output argument makes pdftotext write the text to standard output.
        Using p As Process = Process.Start(New ProcessStartInfo("pdftotext", """" & FileName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            ' Output is read to the end before waiting for exit, so a full pipe cannot stall the
            ' child process.
            Dim Text As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return Text
        End Using
    End Function

    <Fact>
    Public Sub HeaderImageSavedIsShownAgainAndPlacedInTheReport()
        Dim Main As mdiParent1 = Start()
        Dim Png As String = Path.Combine(Path.GetTempPath(), "labimage-" & Guid.NewGuid().ToString("N") & ".png")
        ' A 30 x 10 bitmap with one red pixel at (3, 4) lets the round trip check both size and
        ' content.
        Using b As New Drawing.Bitmap(30, 10)
            b.SetPixel(3, 4, Drawing.Color.Red)
            b.Save(Png, Drawing.Imaging.ImageFormat.Png)
        End Using
        Main.PatientReportToolStripMenuItem1.PerformClick()
        Pump()
        Dim Setting As frmPatientReportSetting = Forms.frmPatientReportSetting
        Setting.btnHeaderImage.PerformClick()
        ' What Insert Image puts in the box from the file chosen in its dialog.
        Setting.picImageH01.Image = New Drawing.Bitmap(Png)
        Setting.btnImageSave.PerformClick()
        Assert.Contains("Image Saved . . .", Messages)
        ' The box width is read before closing, for the image width expected in the report.
        Dim Width As Integer = Setting.picImageH01.Width
        Setting.Close()

        Main.PatientReportToolStripMenuItem1.PerformClick()
        Pump()
        ' Reopening the settings and pressing the header image button must load the saved image
        ' back from storage.
        Forms.frmPatientReportSetting.btnHeaderImage.PerformClick()
        Dim Shown As Drawing.Bitmap = Forms.frmPatientReportSetting.picImageH01.Image
        Assert.Equal({30, 10, Drawing.Color.Red.ToArgb()}, {Shown.Width, Shown.Height, Shown.GetPixel(3, 4).ToArgb()})
        Forms.frmPatientReportSetting.Close()
        Dim Doc As ReportDocument = OpenReport(Main, "Ravi Kumar").crvReport.ReportSource
        ' The report's image object is expected to be 16 times the width of the settings picture
        ' box.
        Assert.Equal(Width * 16, Doc.ReportDefinition.ReportObjects("ImageH011").Width)
        Assert.False(Doc.ReportDefinition.Sections("PageHeaderImage").SectionFormat.EnableSuppress)
        LogOff()
    End Sub

    ''' <summary>
    ''' A header image saved on a new report format (3 here) goes to that format, with its position, and
    ''' leaves the image of the format it was copied from as it was.
    ''' </summary>
    <Fact>
    Public Sub HeaderImageSavedOnANewFormatLeavesTheEarlierFormatsImage()
        Dim Main As mdiParent1 = Start()
        Main.PatientReportToolStripMenuItem1.PerformClick()
        Pump()
        Dim Setting As frmPatientReportSetting = Forms.frmPatientReportSetting
        Setting.btnHeaderImage.PerformClick()
        Setting.picImageH01.Image = New Drawing.Bitmap(30, 10)
        DirectCast(Setting.picImageH01.Image, Drawing.Bitmap).SetPixel(3, 4, Drawing.Color.Red)
        Setting.btnImageSave.PerformClick()
        ' Switching the format to 3 before the second save is what makes it a new format.
        Setting.cmbReportFormat.Text = "3"
        ' Lets the format change load its settings before the next image is set.
        Pump()
        Setting.btnHeaderImage.PerformClick()
        Setting.picImageH01.Image = New Drawing.Bitmap(30, 10)
        DirectCast(Setting.picImageH01.Image, Drawing.Bitmap).SetPixel(3, 4, Drawing.Color.Blue)
        Setting.btnImageSave.PerformClick()
        Setting.Close()
        For Each Saved As Object() In {New Object() {1, Drawing.Color.Red}, New Object() {3, Drawing.Color.Blue}}
            ' The image column comes back as a Byte array; IsType fails if the row is missing or
            ' holds Null.
            Dim Bytes As Object = ExecuteScalar("Select [Image] From MstRegistry Where [Section]='PatientReport' And Key1='ImageH01' And ReportFormat=" & Saved(0))
            Assert.IsType(Of Byte())(Bytes)
            Using b As New Drawing.Bitmap(New MemoryStream(DirectCast(Bytes, Byte())))
                Assert.Equal(DirectCast(Saved(1), Drawing.Color).ToArgb(), b.GetPixel(3, 4).ToArgb())
            End Using
        Next
        LogOff()
    End Sub

    ''' <summary>
    ''' OK on the margins of a new report format (3 here) keeps the paper and orientation that Page
    ''' Setup saved for it, not those of the format it was copied from.
    ''' </summary>
    <Fact>
    Public Sub MarginsSavedOnANewFormatKeepItsOwnPaper()
        Dim Main As mdiParent1 = Start()
        ShortName = "IXSAVIK"
        ' Format 1 is given paper Size 9 in portrait, to differ from what format 3 is given below.
        Set_Setting("TestReport", "PageSetting", "Top|50:Left|50:Right|50:Bottom|50:Size|9:Orientation|Portrait", 1, 1)
        Main.PatientReportToolStripMenuItem1.PerformClick()
        Pump()
        Dim Setting As frmPatientReportSetting = Forms.frmPatientReportSetting
        Setting.cmbReportFormat.Text = "3"
        ' What Page Setup saves for format 3 when Legal, landscape is picked in its dialog.
        Set_Setting("TestReport", "PageSetting", "Top|50:Left|50:Right|50:Bottom|50:Size|5:Orientation|Landscape", 1, 3)
        Setting.btnMargin.PerformClick()
        Setting.btnOk.PerformClick()
        Setting.Close()
        ' Format 3 must still hold Size 5, Landscape after OK, not format 1's Size 9, Portrait.
        Assert.EndsWith(":Size|5:Orientation|Landscape", Get_Setting("TestReport", "PageSetting", "", 1, 3, 0, 0, 0))
        LogOff()
    End Sub

    ''' <summary>Margins typed in the margin panel are saved with the format's paper.</summary>
    <Fact>
    Public Sub MarginsTypedInTheMarginPanelAreSaved()
        Dim Main As mdiParent1 = Start()
        ShortName = "IXSAVIK"
        Set_Setting("TestReport", "PageSetting", "Top|10:Left|10:Right|10:Bottom|10:Size|9:Orientation|Portrait", 1, 1)
        Main.PatientReportToolStripMenuItem1.PerformClick()
        Pump()
        Dim Setting As frmPatientReportSetting = Forms.frmPatientReportSetting
        Setting.btnMargin.PerformClick()
        Setting.txtTopMargin.Text = "0.5"
        Setting.txtLeftMargin.Text = "0.25"
        Setting.btnOk.PerformClick()
        Setting.Close()
        ' Typed margins are stored times 100, so 0.5 gives 50 and 0.25 gives 25. Right and bottom
        ' keep their 10, and the paper part is kept as it was.
        Assert.Equal("Top|50:Left|25:Right|10:Bottom|10:Size|9:Orientation|Portrait", Get_Setting("TestReport", "PageSetting", "", 1, 1, 0, 0, 0))
        LogOff()
    End Sub

    ''' <summary>
    ''' Picking a bill format with no margins stored (6 here) shows empty margins, so saving it does not
    ''' copy the margins of the format shown before.
    ''' </summary>
    <Fact>
    Public Sub BillMarginsOfOneFormatAreNotSavedIntoTheNextFormat()
        Dim Main As mdiParent1 = Start()
        ' Format 6 starts with no stored margins.
        ExecuteNonQuery("Delete From MstRegistry Where [Section]='PatientBill' And Key1='PageSetting' And ReportFormat=6")
        Main.PatientBillToolStripMenuItem2.PerformClick()
        Pump()
        Dim Setting As frmPatientBillSetting = Forms.frmPatientBillSetting
        ' Index 0 is format 1 and index 5 is format 6, as the two Get_Setting checks below read
        ' them.
        Setting.cmbBillFmt.SelectedIndex = 0
        Setting.txtPBTop.Text = "0.5"
        Setting.txtPBLeft.Text = "0.25"
        Setting.txtPBRight.Text = "0.25"
        Setting.txtPBBottom.Text = "0.75"
        Setting.btnSave.PerformClick()
        Setting.cmbBillFmt.SelectedIndex = 5
        Setting.btnSave.PerformClick()
        Setting.Close()
        Assert.Equal("Top|50:Left|25:Right|25:Bottom|75", Get_Setting("PatientBill", "PageSetting", "", 1, 1, 0, 0, 0))
        ' Format 6 saves all zeros, not the 50/25/25/75 typed while format 1 was shown.
        Assert.Equal("Top|0:Left|0:Right|0:Bottom|0", Get_Setting("PatientBill", "PageSetting", "", 1, 6, 0, 0, 0))
        LogOff()
    End Sub

    <Fact>
    Public Sub ReportMailedReachesTheMailServerWithTheReportAttached()
        Dim Main As mdiParent1 = Start()
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "labmail-" & Guid.NewGuid().ToString("N"))
        Dim Port As Integer
        ' StartSmtp fills Port through ByRef before the settings below use it.
        Using Server As Process = StartSmtp(Folder, Port)
            ' The Finally block kills the server even when an assertion fails, before the mail
            ' file is read.
            Try
                Main.EMailSettingToolStripMenuItem.PerformClick()
                Pump()
                Dim Mail As FrmMail = Forms.FrmMail
                Mail.txtMailId.Text = "lab@lab.test"
                Mail.txtMailPassword.Text = "s3cret"
                Mail.txtSenderName.Text = "Test Lab"
                Mail.txtSmtpHost.Text = "127.0.0.1"
                Mail.txtSmtpPort.Text = Port.ToString
                Mail.chkSmtpSsl.Checked = False
                Mail.chkMailId1.Checked = True
                Mail.txtMailId1.Text = "desk@lab.test"
                ' With the referring doctor option on, the doctor's address from MstDoctor is
                ' added to the fixed recipient.
                Mail.chkReferenceDoctor.Checked = True
                Mail.btnSave.PerformClick()
                Mail.Close()

                Dim Report As frmReport = OpenReport(Main, "Ravi Kumar")
                ToolButton(Report, "Mail").PerformClick()
                Pump()
                Assert.Contains("Mail Sent", Messages)
            Finally
                Server.Kill()
            End Try
        End Using
        ' Single requires the server to have stored exactly one message.
        Dim Message As String = File.ReadAllText(Directory.GetFiles(Folder, "*.eml").Single())
        Assert.Contains("X-Envelope-To: desk@lab.test, sharma@clinic.test", Message)
        Assert.Contains("X-Auth-User: lab@lab.test", Message)
        Assert.Contains("Subject: Ravi Kumar", Message)
        ' The attachment name is built from today's date and lab no. 7. Its base64 body starts
        ' after the blank line that follows the header and runs over lines of base64 characters.
        Dim Attachment As Match = Regex.Match(Message, "filename=KLAB_" & Format(Date.Today, "yyyyMMdd") & "7\.Pdf\r?\n\r?\n([A-Za-z0-9+/=\r\n]+)")
        Assert.True(Attachment.Success)
        ' The decoded attachment is the same kind of export, so it is parsed with the same
        ' helpers.
        Dim Lines As List(Of String) = PdfLines(Convert.FromBase64String(Attachment.Groups(1).Value))
        Assert.Equal("Ravi Kumar", Table(Lines, "Patient").Single()("PatientName"))
        Assert.Contains(Table(Lines, "Test"), Function(r) r("TestName") = "Haemoglobin" AndAlso r("Result") = "11.2")
        Directory.Delete(Folder, True)
        LogOff()
    End Sub

    ''' <summary>
    ''' A mail setting whose SMTP port is Null (a row stored without one) sends on the default
    ''' port; with no server there, the send's own failure is shown.
    ''' </summary>
    <Fact>
    Public Sub ReportMailedWithNoSmtpPortIsSentOnTheDefaultPort()
        Dim Main As mdiParent1 = Start()
        ' SmtpPort is left out of the insert, so the stored row has Null there.
        ExecuteNonQuery("Insert Into MstMail (MailId,MailPassword,SenderName,SmtpHost,SmtpSsl,ChkMailId1,MailId1,ChkMailId2,MailId2,ChkMailId3,MailId3,ChkReferenceDoctor) Values ('lab@lab.test','','Test Lab','127.0.0.1',False,True,'desk@lab.test',False,'',False,'',False)")
        ToolButton(OpenReport(Main, "Ravi Kumar"), "Mail").PerformClick()
        Pump()
        ' The last message box holds the failure text of the send.
        Assert.Equal("Message could not be sent.", Messages.Last())
        LogOff()
    End Sub

    <Fact>
    Public Sub ReportDatasetMarksHeadingsThatHaveResultsBeneath()
        Dim Main As mdiParent1 = Start()
        Dim Report As frmReport = OpenReport(Main, "Ravi Kumar")
        ' dtsPatient is a private field, read by reflection to reach the data set the report is
        ' built from.
        Dim Test As DataTable = CType(GetType(frmReport).GetField("dtsPatient", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Report), DataSet).Tables("Test")
        ' IsSubGroup holds "C" for a profile, "G" for a group, "Y" for a sub group and "N" for a
        ' test, and the name column is picked by that kind. Single throws unless exactly one row
        ' matches.
        Dim Heading = Function(Kind As String, Name As String) Test.Rows.Cast(Of DataRow).Single(Function(r) r("IsSubGroup") = Kind AndAlso
            Name = CStr(If(Kind = "C", r("CatagoryName"), If(Kind = "G", r("TestGroupName"), r("TestName")))))("Result")
        ' A profile, group or sub group heading is kept (marked) only when a result lies beneath it
        ' before the next heading of its level.
        Assert.Equal("zzzzz", Heading("C", "Complete Blood Count"))
        Assert.Equal("zzzzz", Heading("G", "Haemogram"))
        Assert.Equal("zzzzz", Heading("Y", "Differential Count"))
        ' Platelet Indices holds only MPV, which has no result, so it stays unmarked. For the same
        ' reason Blood Sugar and Glucose stay empty, since their only test, Fasting Blood Sugar,
        ' is blank.
        Assert.Equal("", Heading("Y", "Platelet Indices"))
        Assert.Equal("zzzzz", Heading("G", "ESR"))
        Assert.Equal("", Heading("C", "Blood Sugar"))
        Assert.Equal("", Heading("G", "Glucose"))
        ' Results themselves are left as entered, and the database is not touched.
        Assert.Equal("11.2", Heading("N", "Haemoglobin"))
        ' The profile heading row in the database still has an empty Result after the report
        ' marked its copy.
        Assert.Equal("", ExecuteScalar("Select Result From TrnTestSub Where PatientId=1 And CatagoryId=1 And TestGroupId=0 And TestId=0"))
        LogOff()
    End Sub

    <Fact>
    Public Sub HtmlReportMarksResultsOutsideTheirRangeOrMarkedAbnormal()
        Start()
        ' Report format 2 is the HTML report; signing out and back in makes it take effect.
        Set_Setting("TestReport", "ReportFormat", "2", 1, 1)
        LogOff()
        SignIn("ADMIN", "123")
        ' This timer ticks on the UI thread whenever messages are pumped. It records the title of
        ' each browser window that opens and closes it, so the test can go on.
        Dim Browser As New Timer With {.Interval = 50}
        Dim Shown As String = ""
        AddHandler Browser.Tick, Sub()
                                     For Each f As Form In Application.OpenForms.OfType(Of FrmBrowser).ToList()
                                         Shown = f.Text
                                         f.Close()
                                     Next
                                 End Sub
        Browser.Start()
        Try
            OpenReport(Forms.mdiParent1, "Ravi Kumar")
        Finally
            ' Disposing in Finally stops the timer, even if opening the report throws.
            Browser.Dispose()
        End Try
        ' The browser title is the path of the HTML file written.
        Assert.Equal(iERepoFileName, Shown)
        ' Backslashes become forward slashes so the path opens on a host with Unix-style paths.
        Dim Html As String() = File.ReadAllLines(iERepoFileName.Replace("\", "/"))
        ' A test's result cell is written on the line after the line holding its name.
        Dim ResultOf = Function(Test As String) Html(Array.FindIndex(Html, Function(l) l.Contains(">" & Test & "<")) + 1)
        ' Expected marks traced from the data: Haemoglobin 11.2 is below 13, so TRDIF; WBC 7000 is
        ' inside 4000-11000, so TNAME; Neutrophils 60 is in range but has NA 'A', so TRDIF; ESR 25
        ' has no range (0-0), so TNAME.
        Assert.Contains("'TRDIF' >11.2<", ResultOf("Haemoglobin"))
        Assert.Contains("'TNAME' >7000<", ResultOf("Total WBC Count"))
        Assert.Contains("'TRDIF' >60<", ResultOf("Neutrophils"))
        Assert.Contains("'TNAME' >25<", ResultOf("ESR 1st Hour"))
        ' MPV has no result, so it has no row in the HTML.
        Assert.DoesNotContain(Html, Function(l) l.Contains(">MPV<"))
        LogOff()
    End Sub

    <Fact>
    Public Sub HtmlBillOfTheCollectionPanelListsThePatientsCharges()
        Start()
        Set_Setting("TestReport", "ReportFormat", "2", 1, 1)
        ' The collection panel is switched on so the main window has its grid after signing in
        ' again.
        Set_Setting("Collection", "IsEnabled", "1", 1)
        LogOff()
        SignIn("ADMIN", "123")
        Dim Main As mdiParent1 = Forms.mdiParent1
        Main.dgvCollection.CurrentCell = Main.dgvCollection.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("PatientName").Value) = "Ravi Kumar").Cells("PatientName")
        Dim Browser As New Timer With {.Interval = 50}
        AddHandler Browser.Tick, Sub() Application.OpenForms.OfType(Of FrmBrowser).ToList().ForEach(Sub(f) f.Close())
        Browser.Start()
        Try
            ' Ctrl+B on the selected collection row asks for the bill of that patient.
            Raise(Main, "dgvCollection_KeyDown", Main.dgvCollection, New KeyEventArgs(Keys.Control Or Keys.B))
        Finally
            Browser.Dispose()
        End Try
        Dim Html As String = File.ReadAllText(iERepoFileName.Replace("\", "/"))
        Assert.Contains("Ravi Kumar", Html)
        ' 540 is the payable amount given for lab no. 7.
        Assert.Contains("540", Html)
        LogOff()
    End Sub

    ''' <summary>A button the report window put on the viewer's tool bar.</summary>
    Private Shared Function ToolButton(ByVal Report As frmReport, ByVal Text As String) As ToolStripItem
        ' Searches every ToolStrip inside the viewer for an item with that text; First throws if
        ' the button is absent.
        Return Report.crvReport.Controls.OfType(Of ToolStrip).SelectMany(Function(t) t.Items.Cast(Of ToolStripItem)).First(Function(i) i.Text = Text)
    End Function

    ''' <summary>
    ''' Starts the SMTP stand-in (stubs/Smtp, built with the tests) on a free port of 127.0.0.1,
    ''' storing what it receives in Folder, and waits until it listens.
    ''' </summary>
    Private Shared Function StartSmtp(ByVal Folder As String, ByRef Port As Integer) As Process
        ' The server executable is found five folders above the test output folder.
        Dim Exe As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/Smtp/bin/Debug/net48/SmtpStandIn.exe"))
        ' Port 0 lets the system choose a free port, which is then released for the server to
        ' bind.
        Dim Probe As New TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        Port = CType(Probe.LocalEndpoint, IPEndPoint).Port
        Probe.Stop()
        ' The server runs under mono with two arguments: the port, and the folder in quotes.
        Dim Server As Process = Process.Start(New ProcessStartInfo("mono", """" & Exe & """ " & Port & " """ & Folder & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Polls up to 100 times, 100 ms apart, for about 10 seconds in all. A connection that
        ' opens proves the server listens, and it is closed at once.
        For i As Integer = 1 To 100
            Try
                Using c As New TcpClient("127.0.0.1", Port)
                End Using
                Return Server
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        ' The process is killed before the timeout is thrown, so no server is left running.
        Server.Kill()
        Throw New TimeoutException("The SMTP stand-in did not start.")
    End Function

End Class
