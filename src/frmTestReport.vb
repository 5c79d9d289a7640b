' Lists the patients entered in a chosen date range and, when one is picked with Enter or a
' double-click, opens that patient's bill or test report. Bills and Crystal-format reports go
' through frmReport in a mode set by its AccessibleName, and only when the user's rights string
' allows it. Otherwise PrintReport first rewrites the Result of heading rows in TrnTestSub, then
' writes an HTML report to the TestReport folder under the startup path and shows it in
' FrmBrowser. PrintReport, PageHeader, ProfileTitle, GroupTitle, ItemHeading, PrintEndOfReprot and
' PageFooter all write to one StreamWriter, and their table tags are opened and closed across
' calls. PrintReport and PageFooter share the ReportLineHeight estimate, which decides page
' breaks, and PrintReport can queue the finished file for upload.
Imports System.Drawing.Imaging

Public Class frmTestReport
    ''' <summary>
    ''' Both adapters are assigned only in PrintReport. AdpResult fills the pass that rewrites
    ''' heading rows, and DtsAdap fills the rows that are printed.
    ''' </summary>
    Dim AdpResult, DtsAdap As System.Data.Common.DbDataAdapter
    ' The patient whose report was opened last, for View Last Report.
    Dim id As Integer

    ''' <summary>
    ''' Only Enter acts. The branch below is the same one the double-click handler uses, but here an
    ''' empty grid gives a message instead of reading CurrentRow.
    ''' </summary>
    Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If dgv1.RowCount > 0 Then
            ' PatientId is hidden in the grid by ShowData, but it stays in the bound table, so it
            ' can still be read from the current row.
            Dim PId As Integer = dgv1.CurrentRow.Cells("PatientId").Value
            ' A Tag of "Bill" switches the form into bill mode. frmReport gets the patient through
            ' its Tag and the user's rights for item 1302, and it opens only when that rights
            ' string holds "F" or "S".
            If Me.Tag = "Bill" Then
                frmReport.AccessibleName = "PatientBill"
                frmReport.AccessibleDescription = Get_Right(UserCode, 1302)
                frmReport.Tag = PId
                frmReport.MdiParent = mdiParent1
                If frmReport.AccessibleDescription.Contains("F") = True OrElse frmReport.AccessibleDescription.Contains("S") = True Then
                    frmReport.Show()
                Else
                    Deny()
                End If
            Else
                ' With ReportFormat 1, frmReport is opened only if the patient has at least one
                ' real test row with a result. TestId > 0 leaves out the TestId 0 rows that
                ' PrintReport treats as group headings. Any other format builds the HTML report.
                If ReportFormat = 1 Then
                    sql = "Select Top 1 PatientId From TrnTestSub Where TestId > 0 And Result <> '' and  PatientId=" & PId
                    If ExecuteScalar(sql) Is Nothing Then
                        MsgBox("Record Not Found ! ! ! ")
                    Else
                        CrystalReport(PId)
                    End If
                Else
                    PrintReport(PId, "V")
                End If
            End If
        Else
            MsgBox("No Record Selected ! ! ! ")
        End If
    End Sub
    ''' <summary>
    ''' Builds PatientBill.html, overwriting the previous bill, from three tables of one DataSet:
    ''' the patient with doctor and lab, the company row, and the distinct group names of the tests.
    ''' It shows the file modally in FrmBrowser.
    ''' </summary>
    Public Sub PatientBill(ByVal Id As Integer)
        Dim profilename As String = Application.StartupPath & "\TestReport"
        If My.Computer.FileSystem.DirectoryExists(profilename) = False Then
            My.Computer.FileSystem.CreateDirectory(profilename)
        End If
        Dim FileName As String = profilename & "\PatientBill.html"
        ' SqlData chooses the SQL dialect. The SQL Server text converts EntDate with
        ' Convert(...,103), while the Access text formats it as dd/MM/yyyy.
        If SqlData = True Then
            sql = " Select A.PatientName,A.Address,A.Age,A.AgeType,SWITCH(A.Gender='M','Male','Female') As Gender,Convert(DateTime,A.EntDate,103) as EntDate,A.CaseNo,A.PatientType,B.DoctorName,B.ReferenceType,B.Degree,C.LabName,B.OnlineDoctorId,A.PageBreak,A.Cost,A.Discount,A.DiscPer,A.PayableAmount,A.Advance,A.DueAmount From (MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId)  Left Outer Join MstLab C on A.LabId=C.LabId  Where A.PatientId=" & Id
        Else
            sql = " Select A.PatientName,A.Address,A.Age,A.AgeType,SWITCH(A.Gender='M','Male','Female') As Gender,FORMAT(A.EntDate,'dd/MM/yyyy') as EntDate,A.CaseNo,A.PatientType,B.DoctorName,B.ReferenceType,B.Degree,C.LabName,B.OnlineDoctorId,A.PageBreak,A.Cost,A.Discount,A.DiscPer,A.PayableAmount,A.Advance,A.DueAmount From (MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId)  Left Outer Join MstLab C on A.LabId=C.LabId  Where A.PatientId=" & Id
        End If
        Dim DtsPatient As New DataSet
        AdpPatient = DataAdapter(sql)
        AdpPatient.Fill(DtsPatient, "Patient")
        sql = " Select * From MstCmp"
        AdpPatient = DataAdapter(sql)
        AdpPatient.Fill(DtsPatient, "Company")
        ' ChargeOn decides what each line of the bill lists. "Test Profile" lists category names,
        ' and every other value lists test group names. Rows with TestId of 10 or less are left
        ' out in both cases.
        If ChargeOn = "Test Profile" Then
            sql = "Select Distinct B.CatagoryName As GroupName From TrnTestSub A Left Outer Join MstCatagory B On A.CatagoryId=B.CatagoryId Where A.PatientId=" & Id & " And TestId > 10"
        ElseIf ChargeOn = "Test Group" Then
            sql = "Select Distinct B.TestGroupName As GroupName From TrnTestSub A Left Outer Join MstTestGroup B On A.TestGroupId=B.TestGroupId Where A.PatientId=" & Id & " And TestId > 10"
        Else
            sql = "Select Distinct B.TestGroupName As GroupName From TrnTestSub A Left Outer Join MstTestGroup B On A.TestGroupId=B.TestGroupId Where A.PatientId=" & Id & " And TestId > 10"
        End If
        AdpPatient = DataAdapter(sql)
        AdpPatient.Fill(DtsPatient, "Test")
        Dim AdmissionDate As String = ""
        If IsDBNull(DtsPatient.Tables("Patient").Rows(0).Item("EntDate")) Then
            AdmissionDate = "Null"
        Else
            AdmissionDate = "'" & OurDateFormat(DtsPatient.Tables("Patient").Rows(0).Item("EntDate").ToString, "yyyy/MM/dd") & "'"
        End If
        Dim sw As New System.IO.StreamWriter(FileName)
        Dim rowPatient As DataRow
        Dim Prefix As String
        sw.WriteLine("<html>")
        sw.WriteLine("<head>")
        sw.WriteLine("<style>")
        sw.WriteLine(".PRFNM {font-size: 14pt; font-family:Courier New; font-weight:bold;  margin-top=0;margin-bottom=0;}")
        sw.WriteLine(".GRPNM {text-align:Left; font-family:Courier New; font-size:9.75pt; font-weight:bold; color:#000000}")
        sw.WriteLine(".SGRNM {text-align:Left; font-family:Arial narrow; font-size:9pt; font-weight:bold; text-decoration:underline; color:#000000}")
        sw.WriteLine(".THEAD {text-align:Left; font-family:Arial narrow; font-size:9pt; font-weight:bold; text-decoration:underline; color:#000000}")
        sw.WriteLine(".TNAME {text-align:Left; font-family:Arial narrow; font-size:9pt; color:#000000}")
        sw.WriteLine(".TRDIF {text-align:Left; font-family:Arial Narrow; font-size:9pt; font-weight:bold; color:#0000FF}")
        sw.WriteLine(".A10L {font-size: 9pt; font-family:Arial narrow; Text-Align:left;margin-top=0;margin-bottom=0;}")
        sw.WriteLine(".H14R {font-size: 5pt; margin-top=0;margin-bottom=0;}")
        sw.WriteLine(".pb {page-break-before: always;}")
        sw.WriteLine("</style>")
        sw.WriteLine("<meta http-equiv=""Content-Language"" content=en-us>")
        sw.WriteLine("<meta http-equiv=Content-Type content=text/html; charset=windows-1252>")
        sw.WriteLine("<title>Patient Bill</title>")
        sw.WriteLine("</head>")
        sw.WriteLine("<body  topmargin=60 leftmargin=75>")
        ' Rows(0) of Company and Patient is read without a count check, so an empty MstCmp, or a
        ' PatientId with no MstPatient row, throws here or below.
        rowPatient = DtsPatient.Tables("Company").Rows(0)
        sw.WriteLine("<div align=left>")
        sw.WriteLine(vbTab & "<table border=0 width=500px id=table2 height=70 style=padding-left: 4px; padding-right: 4px; padding-top: 1px; padding-bottom: 1px bordercolor=#FFFFFF>")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td align=center style=""font-family: Courier New; font-size: 18pt; font-weight: bold"" >" & rowPatient.Item("CmpNmE") & "</td>")
        sw.WriteLine("</tr>")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td align=center style=font-size:10pt>" & rowPatient("Add1") & "</td>")
        sw.WriteLine("</tr>")
        sw.WriteLine("<tr>")
        If rowPatient("Phone").ToString.Trim.Length > 0 Then
            sw.WriteLine("<td align=center style=font-size:10pt>PHONE : " & rowPatient("Phone") & "</td>")
        Else
            sw.WriteLine("<td align=center style=font-size:10pt>&nbsp</td>")
        End If
        sw.WriteLine("</tr>")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td align=center style=""font-size:12pt; font-weight:bold; Text-decoration:underline"" >CASH MEMO CUM RECEIPT</td>")
        sw.WriteLine("</tr>")
        sw.WriteLine("</table>")
        sw.WriteLine("</div>")
        rowPatient = Nothing
        rowPatient = DtsPatient.Tables("Patient").Rows(0)
        sw.WriteLine("<hr width=500px style=border-style:solid; border-width:1px color=#000000  align=left >")
        sw.WriteLine("<table border=0 width=500px id=table2 height=70 style=border-style: solid; padding-left: 4px; padding-right: 4px; padding-top: 1px; padding-bottom: 1px bordercolor=#FFFFFF>")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td width=105>Patient's Name </td>")
        sw.WriteLine("<td width=3>:</td>")
        sw.WriteLine("<td width=525 style=font-weight:bold >" & rowPatient.Item("PatientName").ToString & "</td>")
        sw.WriteLine("<td width=70>Date</td>")
        sw.WriteLine("<td width=3>:</td>")
        sw.WriteLine("<td>" & OurDateFormat(rowPatient("EntDate"), "dd/MM/yyyy") & "</td>")
        sw.WriteLine("</tr>")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td width=105>Age</td>")
        sw.WriteLine("<td width=3>:</td>")
        ' The AgeType letter picks the unit word. An unknown letter leaves it empty.
        Prefix = ""
        Select Case rowPatient("AgeType").ToString
            Case "Y"
                Prefix = "Year"
            Case "M"
                Prefix = "Month"
            Case "D"
                Prefix = "Day"
            Case "N"
                Prefix = "New Born"
        End Select
        ' The unit is made plural only when Age is above 1 and the type is not new born. For
        ' example, Age 3 with "M" prints "3 / Months / Male", while Age 1 with "Y" prints "1 /
        ' Year / Male". The age is shown with no decimals.
        If rowPatient("AgeType").ToString <> "N" AndAlso CDbl(rowPatient("Age")) > 1 Then
            Prefix = Prefix & "s"
        End If
        sw.WriteLine("<td width=""525"">" & CDbl(rowPatient("Age")).ToString("N0", info) & "&nbsp/&nbsp" & Prefix & "&nbsp/&nbsp" & rowPatient("Gender") & "</td>")
        sw.WriteLine("<td width=70>Lab No.</td>")
        sw.WriteLine("<td width=3>:</td>")
        ' In the Datewise series the lab number is the entry date as yyyyMMdd followed directly by
        ' CaseNo. Case 17 therefore prints the eight date digits and then 17.
        If LabNoSeries = "Datewise" Then
            sw.WriteLine("<td>" & OurDateFormat(rowPatient("EntDate"), "yyyyMMdd") & rowPatient("CaseNo") & "</td>")
        Else
            sw.WriteLine("<td>" & rowPatient("CaseNo") & "</td>")
        End If
        sw.WriteLine("</tr>")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td width=105>Ref. By</td>")
        sw.WriteLine("<td width=3>:</td>")
        Prefix = ""
        ' "Dr. " is added only when ReferenceType is "D". The degree follows in brackets only when
        ' it is non-empty.
        If Not IsDBNull(rowPatient("ReferenceType")) AndAlso rowPatient("ReferenceType") = "D" Then
            Prefix = "Dr. "
        End If
        If Len(rowPatient("Degree")) > 0 Then
            sw.WriteLine("<td width=525 style=font-weight:bold>" & Prefix & rowPatient("DoctorName") & "&nbsp(" & rowPatient("degree") & ")" & "</td>")
        Else
            sw.WriteLine("<td width=525 style=font-weight:bold>" & Prefix & rowPatient("DoctorName") & "&nbsp" & "</td>")
        End If
        sw.WriteLine("</tr>")
        sw.WriteLine("</table>")
        rowPatient = Nothing
        sw.WriteLine("<hr width=500px style=border-style:solid; border-width:1px color=#000000  align=left >")
        sw.WriteLine("<table border=0 width=500px id=table2 height=20 style=padding-left: 4px; padding-right: 4px; padding-top: 1px; padding-bottom: 1px bordercolor=#FFFFFF>")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td width=78%>&nbsp;&nbsp;&nbsp;&nbsp; Investigations </td>")
        sw.WriteLine("<td width=20%>&nbsp;</td>")
        sw.WriteLine("</tr>")
        sw.WriteLine("</table>")
        sw.WriteLine("<hr width=500px style=border-style:solid; border-width:1px color=#000000  align=left >")
        sw.WriteLine("<table border=0 width=500px id=table2 height=70 style=padding-left: 4px; padding-right: 4px; padding-top: 1px; padding-bottom: 1px bordercolor=#FFFFFF>")
        ' The loop runs from 0 to EndRow inclusive, so at least 10 rows are written and the
        ' summary in rows 0 to 8 always fits. With 3 groups, rows 3 to 9 get a blank first cell.
        ' With 12 groups, EndRow is 12 and 13 rows are written, the last one blank.
        Dim EndRow As Integer = 9
        If DtsPatient.Tables("Test").Rows.Count > 9 Then
            EndRow = DtsPatient.Tables("Test").Rows.Count
        End If
        Dim rowP As DataRow = DtsPatient.Tables("Patient").Rows(0)
        For r As Integer = 0 To EndRow
            sw.WriteLine("<tr>")
            If r > DtsPatient.Tables("Test").Rows.Count - 1 Then
                sw.WriteLine("<td>" & "&nbsp;" & "</td>")
            Else
                sw.WriteLine("<td>" & DtsPatient.Tables("Test").Rows(r).Item("GroupName") & "</td>")
            End If
            ' The row index fixes where each figure sits beside the group names. Row 0 holds the
            ' charge, 1 the discount with its percent, 3 the payable total, 5 the amount paid (the
            ' Advance column) and 7 the amount due. Rows 2, 4, 6 and 8 are dashed rules, and later
            ' rows are blank.
            Select Case r
                Case 0
                    sw.WriteLine("<td width=99>Charge</td>")
                    sw.WriteLine("<td width=5>:</td>")
                    sw.WriteLine("<td width=86 align=right>" & rowP("Cost") & "</td>")
                Case 1
                    sw.WriteLine("<td width=99>Discount " & rowP("DiscPer") & "&nbsp%</td>")
                    sw.WriteLine("<td width=5>:</td>")
                    sw.WriteLine("<td width=86 align=right>" & rowP("Discount") & "</td>")
                Case 2
                    sw.WriteLine("<td width=99>" & "&nbsp;" & "</td>")
                    sw.WriteLine("<td width=5>" & "&nbsp;" & "</td>")
                    sw.WriteLine("<td width=86 align=right>" & "--------------" & "</td>")
                Case 3
                    sw.WriteLine("<td width=99>" & "Total " & "</td>")
                    sw.WriteLine("<td width=5>" & ":" & "</td>")
                    sw.WriteLine("<td width=86 align=right style=font-weight:bold>" & rowP("PayableAmount") & "</td>")
                Case 4
                    sw.WriteLine("<td width=99>" & "&nbsp;" & "</td>")
                    sw.WriteLine("<td width=5>" & "&nbsp;" & "</td>")
                    sw.WriteLine("<td width=86 align=right>" & "--------------" & "</td>")
                Case 5
                    sw.WriteLine("<td width=99>Paid Amount</td>")
                    sw.WriteLine("<td width=5>:</td>")
                    sw.WriteLine("<td width=86 align=right>" & rowP("Advance") & "</td>")
                Case 6
                    sw.WriteLine("<td width=99>" & "&nbsp;" & "</td>")
                    sw.WriteLine("<td width=5>" & "&nbsp;" & "</td>")
                    sw.WriteLine("<td width=86 align=right>" & "--------------" & "</td>")
                Case 7
                    sw.WriteLine("<td width=99>" & "Due Amount" & "</td>")
                    sw.WriteLine("<td width=5>" & ":" & "</td>")
                    sw.WriteLine("<td width=86 align=right style=font-weight:bold>" & rowP("DueAmount") & "</td>")
                Case 8
                    sw.WriteLine("<td width=99>" & "&nbsp;" & "</td>")
                    sw.WriteLine("<td width=5>" & "&nbsp;" & "</td>")
                    sw.WriteLine("<td width=86 align=right>" & "--------------" & "</td>")
                Case Else
                    sw.WriteLine("<td width=99>" & "&nbsp;" & "</td>")
                    sw.WriteLine("<td width=5>" & "&nbsp;" & "</td>")
                    sw.WriteLine("<td width=86 align=right>" & "&nbsp;" & "</td>")
            End Select
            sw.WriteLine("</tr>")
        Next
        rowP = Nothing
        sw.WriteLine("</table>")
        sw.WriteLine("<hr width=500px style=border-style:solid; border-width:1px color=#000000  align=left >")
        sw.WriteLine("<table border=0 width=500px id=table2 height=36 style=padding-left: 4px; padding-right: 4px; padding-top: 1px; padding-bottom: 1px bordercolor=#FFFFFF>")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td align=right>For " & DtsPatient.Tables("Company").Rows(0).Item("CmpNmE") & "</td>")
        sw.WriteLine("</tr>")
        sw.WriteLine("</table>")
        sw.WriteLine("</body>")
        sw.WriteLine("</html>")
        sw.Close()
        ' The file path is passed through iERepoFileName before FrmBrowser is shown modally, so
        ' this method returns only after the browser closes.
        iERepoFileName = FileName
        FrmBrowser.ShowDialog()
    End Sub
    ''' <summary>
    ''' Builds the patient's HTML test report. It first rewrites the Result of heading rows so that
    ''' the printing query keeps only headings with resulted tests under them. It then walks the
    ''' printable rows and estimates page height in points to place page headers, category notes,
    ''' end markers, padding and page breaks. Afterwards it may queue the file for upload.
    ''' </summary>
    Public Sub PrintReport(ByVal Id As Integer, ByVal ViewOrPrint As String)
        ' UploadReport controls the upload step after viewing. "A" queues without asking, "E" asks
        ' first, and any other value skips it.
        Dim FullReportUpload As String = Get_Setting("TestReport", "UploadReport", "", 1, 0, 0, 0, 0)
        Dim UploadMessage As String = Get_Setting("TestReport", "UploadMessage", "", 1, 0, 0, 0, 0)

        ' An empty setting counts as 0. The setting is read a second time to get the value itself.
        Dim MarginLeft As Double = IIf(Get_Setting("TestReport", "MarginLeft", "", 1, 0, 0, 0, 0) = "", 0, Get_Setting("TestReport", "MarginLeft", "", 1, 0, 0, 0, 0))
        Dim MarginTop As Double = IIf(Get_Setting("TestReport", "MarginTop", "", 1, 0, 0, 0, 0) = "", 0, Get_Setting("TestReport", "MarginTop", "", 1, 0, 0, 0, 0))
        Dim MarginHeight As Double = IIf(Get_Setting("TestReport", "MarginHeight", "", 1, 0, 0, 0, 0) = "", 0, Get_Setting("TestReport", "MarginHeight", "", 1, 0, 0, 0, 0))
        Dim MarginWidth As Double = IIf(Get_Setting("TestReport", "MarginWidth", "", 1, 0, 0, 0, 0) = "", 0, Get_Setting("TestReport", "MarginWidth", "", 1, 0, 0, 0, 0))
        ' Multiplying by 72 (points per inch) puts the margins in points, the unit Get_lineheight
        ' returns from the pt sizes in the styles. A MarginHeight setting of 10 gives a page
        ' budget of 720.
        MarginLeft = MarginLeft * 72
        MarginTop = MarginTop * 72
        MarginHeight = MarginHeight * 72
        MarginWidth = MarginWidth * 72

        Dim RegistrationId As Integer = 0
        Dim AdmissionDate As String = ""
        Dim OnlineDoctorId As String = ""
        Dim PatientName As String = ""
        ' OnLabId starts as the trimmed online lab id and is later extended into the HTML file
        ' name that is stored with the upload record.
        Dim OnLabId As String = Trim(OnlineLabId)
        Dim isprint As Boolean = True
        ' Spaces become &nbsp so repeated spaces in the footer text are kept in the HTML.
        Dim FooterHtml1 As String = Replace(Get_Setting("TestReport", "Footer1", "", 1, 0, 0, 0, 0), " ", "&nbsp")
        Dim FooterHtml2 As String = Replace(Get_Setting("TestReport", "Footer2", "", 1, 0, 0, 0, 0), " ", "&nbsp")
        Dim Qry As String

        Dim Profilename As String = Application.StartupPath & "\TestReport"
        If My.Computer.FileSystem.DirectoryExists(Profilename) = False Then
            My.Computer.FileSystem.CreateDirectory(Profilename)
        End If

        Dim ReportName As String = Profilename & "\"
        RegistrationId = Id
        ' Remembered so that View Last Report can reopen this patient.
        Me.id = Id
        ' Loads every row of the patient in Sr order, with the test's IsSubGroup flag, for the
        ' heading rewrite below.
        sql = " Select A.CatagoryId,A.TestGroupId,A.TestId,A.Result,B.IsSubGroup From TrnTestSub A Left Outer Join MstTest B on A.TestId=B.TestId Where  A.PatientId = " & RegistrationId & " Order By A.Sr"
        Dim DtsPatient As New DataSet
        AdpResult = DataAdapter(sql)
        AdpResult.Fill(DtsPatient)
        Dim UpFlag As Boolean = False
        Dim LowFlag As Boolean = False
        Dim GpFlag As Boolean = False
        Dim CateFlag As Boolean = False
        Dim SbgrpFlag As Boolean = False
        Dim HeadingNoResult As Boolean = False
        ' The walk goes backwards, so when a heading row is reached the flags already tell whether
        ' any test after it, up to the next heading of that kind, has a result. Headings with
        ' results get Result 'zzzzz', and headings without get ''. The printing query keeps only
        ' non-blank results, so empty headings drop out. For the rows C, G, test A "5", test B "":
        ' B sets nothing, A sets every flag, then G and C each consume their flag and get 'zzzzz'.
        ' If A were blank, both headings would get ''.
        For r As Integer = DtsPatient.Tables(0).Rows.Count - 1 To 0 Step -1
            HeadingNoResult = False
            Dim rowPatient As DataRow = DtsPatient.Tables(0).Rows(r)
            ' The order of these three checks matters. A TestGroupId of 0 turns a row into a
            ' category heading "C" even when its TestId is 0 as well.
            If IsDBNull(rowPatient("IsSubGroup")) OrElse rowPatient("IsSubGroup") = "0" Then
                rowPatient.Item("IsSubGroup") = "N"
            End If
            If rowPatient.Item("TestId") = 0 Then
                rowPatient.Item("IsSubGroup") = "G"
            End If
            If rowPatient.Item("TestGroupId") = 0 Then
                rowPatient.Item("IsSubGroup") = "C"
            End If
            ' The Select works on the rewritten kind: "C" category, "G" group, "Y" subgroup, "N"
            ' ordinary test.
            Select Case rowPatient.Item("IsSubGroup")
                Case "C"
                    If CateFlag = True Then
                        HeadingNoResult = True
                        CateFlag = False
                    End If
                    SbgrpFlag = False
                Case "G"
                    If GpFlag = True Then
                        HeadingNoResult = True
                        GpFlag = False
                    End If
                    SbgrpFlag = False
                ' SbgrpFlag is True when the row just handled, which is the next one in Sr order,
                ' was a subgroup heading. In that case the longer-lived UpFlag is used. Otherwise
                ' LowFlag is used, and it only stays set until the next heading row is handled.
                Case "Y"
                    If SbgrpFlag = True Then
                        If UpFlag = True Then
                            HeadingNoResult = True
                            UpFlag = False
                        End If
                    Else
                        If LowFlag = True Then
                            HeadingNoResult = True
                            LowFlag = False
                        End If
                    End If
                    SbgrpFlag = True
                ' Only a test with a non-blank result raises the flags. Continue For skips the
                ' update and the LowFlag reset, so test rows themselves are never rewritten.
                Case "N"
                    If Trim(rowPatient("Result")) <> "" Then
                        UpFlag = True
                        LowFlag = True
                        GpFlag = True
                        CateFlag = True
                    End If
                    SbgrpFlag = False
                    Continue For
            End Select
            ' The update matches on patient, category, group and test id together, so rows that
            ' share all four keys get the same value.
            If HeadingNoResult = True Then
                sql = " Update TrnTestSub Set Result ='zzzzz' Where PatientId = " & RegistrationId & " and CatagoryId = " & rowPatient("CatagoryId") & " and TestGroupId = " & rowPatient("TestGroupId") & " And TestId = " & rowPatient("TestId")
            Else
                sql = " Update TrnTestSub Set Result ='' Where PatientId = " & RegistrationId & " and CatagoryId = " & rowPatient("CatagoryId") & " and TestGroupId = " & rowPatient("TestGroupId") & " And TestId = " & rowPatient("TestId")
            End If
            ' Clearing LowFlag after every heading row limits it to results found since the last
            ' heading handled.
            LowFlag = False
            ExecuteNonQuery(sql)
            rowPatient = Nothing
        Next
        ' Loads the patient header used by PageHeader, together with the PageBreak flag and the
        ' online doctor id that the upload needs.
        If SqlData = True Then
            sql = " Select A.PatientName,A.Address,A.Age,A.AgeType,A.Gender,Convert(DateTime,A.EntDate,103) as EntDate,A.CaseNo,A.PatientType,B.DoctorName,B.ReferenceType,B.Degree,C.LabName,B.OnlineDoctorId,A.PageBreak From (MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId)  Left Outer Join MstLab C on A.LabId=C.LabId  Where A.PatientId=" & RegistrationId
        Else
            sql = " Select A.PatientName,A.Address,A.Age,A.AgeType,A.Gender,FORMAT(A.EntDate,'dd/MM/yyyy') as EntDate,A.CaseNo,A.PatientType,B.DoctorName,B.ReferenceType,B.Degree,C.LabName,B.OnlineDoctorId,A.PageBreak From (MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId)  Left Outer Join MstLab C on A.LabId=C.LabId  Where A.PatientId=" & RegistrationId
        End If
        Dim DtsPatient2 As New DataSet
        AdpPatient = DataAdapter(sql)
        AdpPatient.Fill(DtsPatient2, "Patient")
        cn.Close()
        If IsDBNull(DtsPatient2.Tables("Patient").Rows(0).Item("EntDate")) Then
            AdmissionDate = "Null"
        Else
            AdmissionDate = "'" & OurDateFormat(DtsPatient2.Tables("Patient").Rows(0).Item("EntDate").ToString, "yyyy/MM/dd") & "'"
        End If
        OnlineDoctorId = DtsPatient2.Tables("Patient").Rows(0).Item("OnlineDoctorId").ToString
        PatientName = DtsPatient2.Tables("Patient").Rows(0).Item("PatientName").ToString
        ' PageBreak "N" keeps categories on one running page. A null or any other value makes
        ' every category start with a new page header and end with the end marker and page
        ' padding.
        If IsDBNull(DtsPatient2.Tables("Patient").Rows(0).Item("PageBreak")) Then
            isprint = True
        Else
            If DtsPatient2.Tables("Patient").Rows(0).Item("PageBreak") = "N" Then
                isprint = False
            Else
                isprint = True
            End If
        End If

        ' Head is always True, so only rows with a non-blank Result and a non-zero PrintInReport
        ' are printed. A row with no matching MstTest row is dropped too, because its null
        ' PrintInReport does not satisfy <>0.
        Dim Head As Boolean = True
        Qry = " A.PatientId = " & RegistrationId
        If Head = True Then Qry = Qry & " AND (Len(Ltrim(Rtrim(A.Result)))>0) And C.PrintInReport<>0 "
        ' The heading and page logic below compares each row's CatagoryId and TestGroupId with the
        ' next row's. It therefore relies on rows of one category and group arriving together.
        sql = " Select A.*, D.PrintingName As CatagoryName,B.PrintingName As TestGroupName,D.CatagoryNotehtml,D.ExistNote,C.PrintingName As TestName,C.IsSubGroup, '' As Remove From ((TrnTestSub A Left Outer Join MstTestGroup B On A.TestGroupId=B.TestGroupId And A.Revision=B.Revision)  Left Outer Join MstTest C on A.TestId=C.TestId) Left Outer Join MstCatagory D On A.CatagoryId=D.CatagoryId  Where " & Qry
        Dim DtsREsult As New DataSet
        DtsAdap = DataAdapter(sql)
        DtsAdap.Fill(DtsREsult, "Test")
        ' When nothing is printable, no file is written and no upload happens, but the heading
        ' rewrite above has already been saved.
        If DtsREsult.Tables("Test").Rows.Count <= 0 Then
            MsgBox("Record Not Found ! ! !")
            Exit Sub
        End If
        ' The file name is the online lab id, "_", the entry date as yyyyMMdd and the trimmed
        ' CaseNo, plus ".html". Reopening the same patient overwrites the same file.
        OnLabId = OnLabId & "_" & OurDateFormat(DtsPatient2.Tables("Patient").Rows(0).Item("EntDate").ToString, "yyyyMMdd") & Trim(DtsPatient2.Tables("Patient").Rows(0).Item("CaseNo")) & ".html"
        ReportName = ReportName & OnLabId
        Dim sw As New System.IO.StreamWriter(ReportName)
        sw.WriteLine("<html>")
        sw.WriteLine("<head>")
        Dim TableStyle As String = ""
        Dim BlankStyle As String = ""
        Dim ProfileStyle As String = ""
        Dim GroupStyle As String = ""
        Dim SubGroupStyle As String = ""
        Dim HeadingStyle As String = ""
        Dim TestStyle As String = ""
        Dim AbnormalStyle As String = ""
        Dim ProfileHeight As Double = 0
        Dim GroupLineHeight As Double = 0
        Dim SubGroupLineHeight As Double = 0
        Dim HeadingLineHeight As Double = 0
        Dim TestLineHeight As Double = 0
        Dim ResultLineHeight As Double = 0
        Dim TableLineHeight As Double = 0
        Dim BlankLineHeight As Double = 0
        TableStyle = "font-size: 9pt; font-family:Arial narrow; Text-Align:left;margin-top=0;margin-bottom=0;"
        BlankStyle = "font-size: 5pt; margin-top=0;margin-bottom=0;"
        ' Each style can be overridden in the settings. An empty setting falls back to the default
        ' below, and the font size in pt is what drives the height estimate.
        ProfileStyle = Get_Setting("TestReport", "Profile", "", 1, 0, 0, 0, 0)
        GroupStyle = Get_Setting("TestReport", "TestGroup", "", 1, 0, 0, 0, 0)
        SubGroupStyle = Get_Setting("TestReport", "TestSubGroup", "", 1, 0, 0, 0, 0)
        HeadingStyle = Get_Setting("TestReport", "TestHeading", "", 1, 0, 0, 0, 0)
        TestStyle = Get_Setting("TestReport", "TestName", "", 1, 0, 0, 0, 0)
        AbnormalStyle = Get_Setting("TestReport", "AbnormalValue", "", 1, 0, 0, 0, 0)
        If ProfileStyle = "" Then ProfileStyle = "font-size: 14pt; font-family:Arial narrow; font-weight:bold; Text-Align:center; margin-top=0;margin-bottom=0;"
        If GroupStyle = "" Then GroupStyle = "font-size: 9pt; font-family:Arial narrow; font-weight:bold; Text-Align:center; margin-top=0;margin-bottom=0;"
        If SubGroupStyle = "" Then SubGroupStyle = "font-size: 9pt; font-family:Arial narrow;  font-weight:bold; Text-Align:left; Text-decoration:underline;margin-top=0;margin-bottom=0;"
        If HeadingStyle = "" Then HeadingStyle = "font-size: 9pt; font-family:Arial narrow;  font-weight:bold; Text-Align:left; text-decoration:underline; margin-top=0;margin-bottom=0;"
        If TestStyle = "" Then TestStyle = "font-size: 9pt; font-family:Arial narrow; Text-Align:left;margin-top=0;margin-bottom=0;"
        If AbnormalStyle = "" Then AbnormalStyle = "font-size: 9pt; font-family:Arial narrow;  font-weight:bold; Text-Align:left;margin-top=0;margin-bottom=0;"
        ' Each height is the pt size read from its style. The default profile style "font-size:
        ' 14pt;..." gives 14, and the blank style gives 5.
        ProfileHeight = Get_lineheight(ProfileStyle)
        GroupLineHeight = Get_lineheight(GroupStyle)
        SubGroupLineHeight = Get_lineheight(SubGroupStyle)
        HeadingLineHeight = Get_lineheight(HeadingStyle)
        TestLineHeight = Get_lineheight(TestStyle)
        ResultLineHeight = Get_lineheight(AbnormalStyle)
        TableLineHeight = Get_lineheight(TableStyle)
        BlankLineHeight = Get_lineheight(BlankStyle)
        sw.WriteLine("<style>")
        sw.WriteLine(".PRFNM {" & ProfileStyle & "}")
        sw.WriteLine(".GRPNM {" & GroupStyle & "}")
        sw.WriteLine(".SGRNM {" & SubGroupStyle & "}")
        sw.WriteLine(".THEAD {" & HeadingStyle & "}")
        sw.WriteLine(".TNAME {" & TestStyle & "}")
        sw.WriteLine(".TRDIF {" & AbnormalStyle & "}")
        sw.WriteLine(".A10L {" & TableStyle & "}")
        sw.WriteLine(".H14R {" & BlankStyle & "}")
        sw.WriteLine(".pb {page-break-before: always;}")
        sw.WriteLine("</style>")
        sw.WriteLine("<meta http-equiv=""Content-Language""content=""en-us"">")
        sw.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=windows-1252"">")
        sw.WriteLine("<title>Test Report</title>")
        sw.WriteLine("</head>")
        ' The top margin goes into the body tag in points, as a bare number.
        sw.WriteLine("<body topmargin=" & MarginTop & ">")
        Dim PrintCatagoryHeading As Boolean
        Dim PrintGroupHeading As Boolean
        Dim PrintReportEnd As Boolean
        Dim PrintCatagoryNote As Boolean
        PrintCatagoryHeading = True
        PrintGroupHeading = True
        PrintReportEnd = True
        PrintCatagoryNote = False
        Dim CatagoryId As Integer = 0
        Dim GroupId As Integer = 0
        Dim TestGrName As String = ""
        Dim ColorRed As Boolean = False
        Dim PrintPageBreak As Boolean = False
        Dim CatagoryName As String = ""
        Dim PrintPageHeader As Boolean = True
        ' ReportLineHeight is the running height of the current page in points. PageFooter also
        ' adds to it and resets it.
        ReportLineHeight = 0
        For r As Integer = 0 To DtsREsult.Tables("Test").Rows.Count - 1
            Dim RowTest As DataRow = DtsREsult.Tables("Test").Rows(r)
            CatagoryName = IIf(IsDBNull(RowTest.Item("CatagoryName")), "", RowTest.Item("CatagoryName"))
            ' A category heading is due on the first row, after a category change and after a page
            ' overflow. The category note is prepared here so that PageFooter can print it when
            ' the category ends.
            If PrintCatagoryHeading = True Then
                If IsDBNull(RowTest.Item("ExistNote")) OrElse RowTest.Item("ExistNote").ToString = "N" Then
                    PrintCatagoryNote = False
                Else
                    PrintCatagoryNote = True
                End If
                If PrintCatagoryNote = True Then
                    ' Literal "CHR(34)" and "CHR(39)" markers in the stored note are turned back
                    ' into double and single quotes.
                    TestGrName = IIf(IsDBNull(RowTest.Item("CatagoryNotehtml")), "", RowTest.Item("CatagoryNotehtml"))
                    TestGrName = TestGrName.Replace(Chr(194), "")
                    TestGrName = TestGrName.Replace("CHR(34)", """")
                    TestGrName = TestGrName.Replace("CHR(39)", "'")
                End If
                ' A new page starts at three quarters of MarginTop and adds three table lines for
                ' the header rows. With MarginTop 36 and the 9pt table style, the page starts at
                ' 27 + 27 = 54.
                If PrintPageHeader = True OrElse isprint = True Then
                    ReportLineHeight = MarginTop * 0.75
                    PageHeader(DtsPatient2, sw, MarginWidth)
                    ReportLineHeight = ReportLineHeight + TableLineHeight
                    ReportLineHeight = ReportLineHeight + TableLineHeight
                    ReportLineHeight = ReportLineHeight + TableLineHeight
                    PrintPageHeader = False
                End If
                CatagoryId = RowTest("CatagoryId")
                ' ProfileTitle first writes the closing tag for the table that PageHeader or the
                ' previous category left open.
                ProfileTitle(IIf(IsDBNull(RowTest.Item("CatagoryName")), "", RowTest.Item("CatagoryName")), sw, MarginWidth)
                ReportLineHeight = ReportLineHeight + ProfileHeight
                ' ItemHeading opens the table that the test rows go into. It is counted as two
                ' heading lines: the column titles and the blank row.
                ItemHeading(sw, MarginWidth)
                ReportLineHeight = ReportLineHeight + HeadingLineHeight
                ReportLineHeight = ReportLineHeight + HeadingLineHeight
                PrintCatagoryHeading = False
            End If
            If PrintGroupHeading = True Then
                GroupId = RowTest("TestGroupId")
                GroupTitle(IIf(IsDBNull(RowTest.Item("TestGroupName")), "", RowTest.Item("TestGroupName")), sw, MarginWidth)
                ReportLineHeight = ReportLineHeight + GroupLineHeight
                PrintGroupHeading = False
            End If
            Dim tSubGroup As String = ""
            tSubGroup = IIf(IsDBNull(RowTest.Item("IsSubGroup")), "N", RowTest.Item("IsSubGroup"))
            ' Group-heading rows (TestId 0) print nothing of their own. Their title comes from
            ' GroupTitle when the group changes.
            If RowTest.Item("TestId") = 0 Then
            Else
                sw.WriteLine("<tr>")
                If tSubGroup = "Y" Then
                    sw.WriteLine("<td class='SGRNM'  colspan=4 >" & RowTest.Item("TestName") & "</td>")
                    ReportLineHeight = ReportLineHeight + SubGroupLineHeight
                Else
                    sw.WriteLine("<td class='TNAME' >" & RowTest.Item("TestName") & "</td>")
                    ReportLineHeight = ReportLineHeight + TestLineHeight
                End If
                ColorRed = False
                Dim tResult As String
                Dim tLower As String
                Dim tUpper As String
                ' A result is flagged only when the lower and upper range texts differ. It is
                ' flagged when it falls below the lower or above the upper value after Dbl
                ' conversion. With 4 and 10, a result of 11.2 is written in the TRDIF style. Equal
                ' limits, such as two empty ones, skip the check.
                tResult = RowTest.Item("Result")
                tLower = RowTest.Item("LowerRange")
                tUpper = RowTest.Item("UpperRange")
                If tLower <> tUpper Then
                    If Dbl(tResult) < Dbl(tLower) OrElse Dbl(tResult) > Dbl(tUpper) Then
                        ColorRed = True
                    End If
                End If
                ' An NA value of "A" marks the result abnormal whatever the range says.
                If RowTest.Item("NA") = "A" Then
                    ColorRed = True
                End If
                ' Subgroup headings span four columns with their name and get no result cell.
                If tSubGroup = "Y" Then
                Else
                    If ColorRed = True Then
                        sw.WriteLine("<td class='TRDIF' >" & tResult & "</td>")
                    Else
                        sw.WriteLine("<td class='TNAME' >" & tResult & "</td>")
                    End If
                End If
                Dim tStr As String
                ' Chr(194) is removed and Chr(181) is written as the entity &#181, so the unit
                ' shows correctly on the windows-1252 page.
                tStr = RowTest.Item("UnitName").ToString.Replace(Chr(194), "")
                tStr = tStr.Replace(Chr(181), "&#181")
                sw.WriteLine("<td class='TNAME' >" & tStr & "</td>")
                ' The text inside the first [ ] is printed as a superscript, so "10[3]/uL" becomes
                ' "10<sup>3</sup>/uL". A ']' must follow the first '[' for the Substring length to
                ' be valid.
                If RowTest.Item("NormalRange").ToString.Contains("[") Then
                    Dim str1 As String = RowTest.Item("NormalRange").ToString
                    Dim indopen As Integer = RowTest.Item("NormalRange").ToString.IndexOf("[")
                    Dim indclose As Integer = RowTest.Item("NormalRange").ToString.IndexOf("]")
                    Dim superscript As String = RowTest.Item("NormalRange").ToString.Substring(indopen + 1, indclose - indopen - 1)
                    sw.WriteLine("<td class='TNAME' >" & Replace(RowTest.Item("NormalRange"), "[" & superscript & "]", "<sup>" & superscript & "</sup>") & "</td>")
                Else
                    sw.WriteLine("<td class='TNAME' >" & RowTest.Item("NormalRange") & "</td>")
                End If
                sw.WriteLine("</tr>")
            End If
            PrintPageBreak = False
            PrintReportEnd = True
            ' The next row is looked at only while two more rows follow this one. The last
            ' category is closed after the loop instead.
            If r < DtsREsult.Tables("Test").Rows.Count - 2 Then
                ' When the next row starts a new category, the category note is printed and, in
                ' page-per-category mode, so is the end marker. Blank 5pt paragraphs then fill the
                ' page up to MarginHeight. At 700 of 720 with 5-point blanks, four are added.
                If CatagoryId = DtsREsult.Tables("Test").Rows(r + 1).Item("CatagoryId") Then
                Else
                    If PrintCatagoryNote = True Then PageFooter(DtsPatient2, sw, MarginWidth, TestGrName, CatagoryName, TableLineHeight, ProfileHeight, HeadingLineHeight, PrintCatagoryHeading, MarginTop, MarginHeight, FooterHtml1, FooterHtml2)
                    If isprint = False Then
                    Else
                        PrintEndOfReprot(sw, MarginWidth)
                        ReportLineHeight = ReportLineHeight + SubGroupLineHeight
                        While ReportLineHeight < MarginHeight
                            sw.WriteLine("<p class='H14R' >" & "&nbsp" & "</p>")
                            ReportLineHeight = ReportLineHeight + BlankLineHeight
                        End While
                    End If
                    PrintCatagoryHeading = True
                    PrintReportEnd = False
                End If
                ' When the group changes, the next row writes a new group title inside the same
                ' test table.
                If GroupId = DtsREsult.Tables("Test").Rows(r + 1).Item("TestGroupId") Then
                Else
                    PrintGroupHeading = True
                End If
            End If
            ' Once the estimate passes the page budget, the next row starts again with the page
            ' header and the category heading.
            If ReportLineHeight > MarginHeight Then
                PrintCatagoryHeading = True
                PrintPageHeader = True
            End If
            ' A break is written only when a heading is due, this is not the last row, and the
            ' page is strictly over MarginHeight. Padding that lands exactly on MarginHeight
            ' writes no break.
            If r = DtsREsult.Tables("Test").Rows.Count - 1 Then
                If PrintCatagoryHeading = True Then PrintPageBreak = False
            Else
                If PrintCatagoryHeading = True Then PrintPageBreak = True
            End If
            If ReportLineHeight <= MarginHeight Then PrintPageBreak = False
            ' A break closes the open table and writes both footer lines. It then adds a paragraph
            ' styled page-break-before, so the next page header starts on a new printed page.
            If PrintPageBreak = True Then
                sw.WriteLine("</table>")
                sw.WriteLine("<p style=font-weight:bold; font-size: 14pt >" & FooterHtml1 & "</p>")
                sw.WriteLine("<p style=font-weight:bold; font-size: 14pt >" & FooterHtml2 & "</p>")
                sw.WriteLine("<p class = 'pb'>&nbsp;</p>")
            End If
            RowTest = Nothing
        Next
        ' Closes the report with the last category's note, the end marker, padding to the page
        ' budget and the two footer lines.
        If PrintReportEnd = True Then
            If PrintCatagoryNote = True Then PageFooter(DtsPatient2, sw, MarginWidth, TestGrName, CatagoryName, TableLineHeight, ProfileHeight, HeadingLineHeight, PrintCatagoryHeading, MarginTop, MarginHeight, FooterHtml1, FooterHtml2)
            PrintEndOfReprot(sw, MarginWidth)
            ReportLineHeight = ReportLineHeight + SubGroupLineHeight
            While ReportLineHeight < MarginHeight
                sw.WriteLine("<p class='H14R' >" & "&nbsp" & "</p>")
                ReportLineHeight = ReportLineHeight + BlankLineHeight
            End While
            sw.WriteLine("<p style=font-weight:bold; font-size: 14pt >" & FooterHtml1 & "</p>")
            sw.WriteLine("<p style=font-weight:bold; font-size: 14pt >" & FooterHtml2 & "</p>")
        End If
        sw.WriteLine("</body>")
        sw.WriteLine("</html>")
        sw.Close()
        ' The upload question comes only after the modal browser window is closed.
        iERepoFileName = ReportName
        FrmBrowser.ShowDialog()
        If FullReportUpload = "A" OrElse FullReportUpload = "E" Then
            ' Uploading needs at least one of the lab, pathologist or doctor online ids.
            If OnlineLabId = "" AndAlso OnlinePathologistId = "" AndAlso OnlineDoctorId = "" Then
                MsgBox("No Online Id Found ! ! ! ")
            Else
                Dim UploadStatus As MsgBoxResult = MsgBoxResult.Yes
                If FullReportUpload = "E" Then
                    UploadStatus = MsgBox("Upload File to Web ? ", MsgBoxStyle.YesNo)
                End If
                If UploadStatus = MsgBoxResult.Yes Then
                    ' If the lookup returns no row, the Integer becomes 0 and an empty
                    ' MstUploadReport row is inserted, so the update below always has a row to
                    ' fill.
                    sql = "Select PatientId From MstUploadReport Where PatientId=" & Id
                    Dim i As Integer = ExecuteScalar(sql)
                    If IsDBNull(i) OrElse i = 0 Then
                        sql = "Insert Into MstUploadReport (PatientId)  Values (" & Id & ")"
                        ExecuteNonQuery(sql)
                    End If
                    ' Quotes are doubled inside every text literal. ReportDate is either the
                    ' quoted yyyy/MM/dd entry date or SQL Null, and UploadStatus 'P' leaves the
                    ' row pending for the upload timer.
                    sql = "Update MstUploadReport Set PatientName='" & PatientName.Replace("'", "''") & "',OnlineLabId='" & OnlineLabId.Replace("'", "''") & "',BranchId=" & branch & ",OnlinePathologistId='" & OnlinePathologistId.Replace("'", "''") & "',OnlineDoctorId='" & OnlineDoctorId.Replace("'", "''") & "',ReportDate=" & AdmissionDate & ",ReportFileName='" & ReportName.Replace("'", "''") & "',HtmlFileName='" & OnLabId.Replace("'", "''") & "',  ReportGeneratedDate='" & OurDateFormat(Now, "yyyy/MM/dd hh:mm:ss") & "',UploadStatus='P' Where PatientId=" & Id
                    ' The timer starts only when the update reports at least one changed row.
                    If ExecuteNonQuery(sql) <> 0 Then
                        mdiParent1.TimerUploadReport.Start()
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes only the page header, with the width passed through.
    ''' </summary>
    Private Sub NewPage(ByVal Dts As DataSet, ByVal Sw As System.IO.StreamWriter, ByVal ReportWidth As Integer)
        PageHeader(Dts, Sw, ReportWidth)
    End Sub
    ''' <summary>
    ''' Writes the bordered patient block and leaves the outer table open, so the next ProfileTitle
    ''' closes it. The MarginWidth value that callers pass is converted to Integer on the way in.
    ''' </summary>
    Private Sub PageHeader(ByVal DtsPatient As DataSet, ByVal sw As IO.StreamWriter, ByVal ReportWidth As Integer)
        ' HEADER OF REPORT
        Dim rowPatient As DataRow = DtsPatient.Tables("Patient").Rows(0)
        sw.WriteLine("<table border=""1"" width=" & ReportWidth & "px id=""table2"" height=""109"" style=""border-style: solid; padding-left: 4px; padding-right: 4px; padding-top: 1px; padding-bottom: 1px"" bordercolor=""#000000"">")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td>")
        sw.WriteLine("<table border=""0"" width=""100%"" id=""table3""class='a10l'>")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td width=""95"">Patient's Name </td>")
        sw.WriteLine("<td width=""3"">:</td>")
        sw.WriteLine("<td width=""525"" style=font-weight:bold >" & rowPatient("PatientName") & "</td>")
        sw.WriteLine("<td width=""70"">Date</td>")
        sw.WriteLine("<td width=""3"">:</td>")
        sw.WriteLine("<td>" & OurDateFormat(rowPatient("EntDate"), "dd/MM/yyyy") & "</td>")
        sw.WriteLine("</tr>")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td width=""95"">Age</td>")
        sw.WriteLine("<td width=""3"">:</td>")
        Dim Prefix As String = ""
        Select Case rowPatient("AgeType").ToString
            Case "Y"
                Prefix = "Year"
            Case "M"
                Prefix = "Month"
            Case "D"
                Prefix = "Day"
            Case "N"
                Prefix = "New Born"
        End Select
        ' The plural rule and age format match PatientBill: plural above 1, none for new born, no
        ' decimals.
        If rowPatient("AgeType").ToString <> "N" AndAlso CDbl(rowPatient("Age")) > 1 Then
            Prefix = Prefix & "s"
        End If
        sw.WriteLine("<td width=""525"">" & CDbl(rowPatient("Age")).ToString("N0", info) & "&nbsp/&nbsp" & Prefix & "&nbsp/&nbsp" & rowPatient("Gender") & "</td>")
        If MultiLab = True Then
            sw.WriteLine("<td width=""70"">Case No.</td>")
        Else
            sw.WriteLine("<td width=""70"">Lab No.</td>")
        End If
        sw.WriteLine("<td width=""3"">:</td>")
        ' The lab number is built the same way as in PatientBill. The label switches to "Case No."
        ' when MultiLab is set.
        If LabNoSeries = "Datewise" Then
            sw.WriteLine("<td>" & OurDateFormat(rowPatient("EntDate"), "yyyyMMdd") & rowPatient("CaseNo") & "</td>")
        Else
            sw.WriteLine("<td>" & rowPatient("CaseNo") & "</td>")
        End If
        sw.WriteLine("</tr>")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td width=""95"">Ref. By</td>")
        sw.WriteLine("<td width=""3"">:</td>")
        Dim Prefix1 As String = ""
        If Not IsDBNull(rowPatient("ReferenceType")) AndAlso rowPatient("ReferenceType") = "D" Then
            Prefix1 = "Dr. "
        End If
        If Len(rowPatient("Degree")) > 0 Then
            sw.WriteLine("<td width=525 style=font-weight:bold>" & Prefix1 & rowPatient("DoctorName") & "&nbsp(" & rowPatient("degree") & ")" & "</td>")
        Else
            sw.WriteLine("<td width=525 style=font-weight:bold>" & Prefix1 & rowPatient("DoctorName") & "&nbsp" & "</td>")
        End If
        ' The patient type column is left out for a "LAB" install. "O" and "I" print as OPD and
        ' IPD, and any other value is printed as stored.
        If LabType.ToUpper = "LAB" Then
        Else
            sw.WriteLine("<td width=""70"">Patient Type</td>")
            sw.WriteLine("<td width=""3"">:</td>")
            If rowPatient("PatientType") = "O" Then
                sw.WriteLine("<td>" & "OPD" & "</td>")
            ElseIf rowPatient("PatientType") = "I" Then
                sw.WriteLine("<td>" & "IPD" & "</td>")
            Else
                sw.WriteLine("<td>" & rowPatient("PatientType") & "</td>")
            End If
        End If
        sw.WriteLine("</tr>")
        sw.WriteLine("</table>")
        sw.WriteLine("</td>")
        sw.WriteLine("</tr>")
        rowPatient = Nothing
    End Sub
    ''' <summary>
    ''' Closes whatever table is open, then writes the category title as its own one-cell table at a
    ''' fixed 675 width.
    ''' </summary>
    Private Sub ProfileTitle(ByVal PfNm As String, ByVal sw As System.IO.StreamWriter, ByVal ReportWidth As Integer)
        sw.WriteLine("</table>")
        sw.WriteLine("<table width=675 id=table9 style=padding-left: 4px; padding-right: 4px; padding-top: 1px; padding-bottom: 1px class=PRFNM border=1 bordercolor=#000000>")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td style=text-align:center >" & PfNm & "&nbsp</td>")
        sw.WriteLine("</tr>")
        sw.WriteLine("</table>")
    End Sub
    ''' <summary>
    ''' Adds a row to the test table that ItemHeading opened, spanning its four columns.
    ''' </summary>
    Private Sub GroupTitle(ByVal GrNm As String, ByVal sw As System.IO.StreamWriter, ByVal ReportWidth As Integer)
        sw.WriteLine("<tr>")
        sw.WriteLine("<td class='GRPNM' colspan=4 >" & "&nbsp" & GrNm & "&nbsp" & "</td>")
        sw.WriteLine("</tr>")
    End Sub
    ''' <summary>
    ''' Opens the four-column test table and leaves it open for the test rows. It writes two rows,
    ''' which is why callers add the heading height twice.
    ''' </summary>
    Private Sub ItemHeading(ByVal sw As System.IO.StreamWriter, ByVal ReportWidth As Integer)
        sw.WriteLine("<table border=""0"" width=" & ReportWidth & "px id=""table6"" height=""34""class='a10l'>")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td class='THEAD' >Test</td>")
        sw.WriteLine("<td class='THEAD' >Result</td>")
        sw.WriteLine("<td class='THEAD' >Unit</td>")
        sw.WriteLine("<td class='THEAD' >Normal Values</td>")
        sw.WriteLine("</tr>")
        sw.WriteLine("<tr><td>&nbsp</td></tr>")
    End Sub
    ''' <summary>
    ''' Writes a rule and the end-of-report line as a standalone block. Callers count it as one
    ''' subgroup line.
    ''' </summary>
    Private Sub PrintEndOfReprot(ByVal sw As System.IO.StreamWriter, ByVal ReportWidth As Integer)
        sw.WriteLine("<div align=left>")
        sw.WriteLine("<table border=0 width=" & ReportWidth & "px id=table8 class='A10L'>")
        sw.WriteLine("<hr width=" & ReportWidth & "px style=border-style:solid; border-width:1px color=#000000  align=left >")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td align=center>")
        sw.WriteLine(" *** End Of Report ***")
        sw.WriteLine("</td>")
        sw.WriteLine("</tr>")
        sw.WriteLine("</table>")
        sw.WriteLine("</div>")
    End Sub
    ''' <summary>
    ''' Prints a category note that may span several paragraphs, one paragraph at a time, so that a
    ''' long note can overflow onto a fresh page. On overflow it repeats the page header, the
    ''' category title and the column heading, using the heights passed in. ReportLineHeight is
    ''' shared with PrintReport and carries on from here.
    ''' </summary>
    Private Sub PageFooter(ByVal Dts As DataSet, ByVal sw As System.IO.StreamWriter, ByVal ReportWidth As Integer, ByVal GrpFooter As String, ByVal CatagoryName As String, ByVal HeadLength As Double, ByVal ProfLength As Double, ByVal TitLength As Double, ByVal PrintHead As Boolean, ByVal TopMargin As Integer, ByVal reportheight As Integer, ByVal Footer1 As String, ByVal Footer2 As String)
        sw.WriteLine("<table border=""0"" width=" & ReportWidth & "px id=""table7"" height=""30""class='a10l'>")
        sw.WriteLine("<hr width=" & ReportWidth & "px style=border-style:solid; border-width:1px color=#000000  align=left >")
        ReportLineHeight = ReportLineHeight + 1
        sw.WriteLine("<tr>")
        Dim Footer(0) As String
        Dim tstr As String = GrpFooter
        Dim FooterHtml1 As String
        ' Text before the first "<p" is written as it is. A note that starts with "<p" has no such
        ' prefix and is split as below.
        Dim ind1 As Integer = GrpFooter.IndexOf("<p")
        FooterHtml1 = ""
        If ind1 > 0 Then FooterHtml1 = GrpFooter.Substring(0, ind1)
        ' tstr starts one character before the first "<p". The loop then finds each paragraph at
        ' index 1, and a length of endindex + 3 ends exactly after its "</p>". For
        ' "x<p>A</p>y<p>B</p>", the pieces are "<p>A</p>" and "<p>B</p>".
        If ind1 > 0 Then tstr = GrpFooter.Substring(ind1 - 1, GrpFooter.Length - ind1 - 1)
        Dim count As Integer = 0
        Dim index As Integer
        Dim endindex As Integer
        ' At most 101 paragraphs are split off. When the loop ends with Exit For, count equals the
        ' number found.
        For count = 0 To 100
            index = tstr.IndexOf("<p")
            endindex = tstr.IndexOf("</p>")
            ' index must be above 0. A tstr that starts directly with "<p" stops the split, and
            ' the whole text is then written at the end as one piece that adds no height.
            If index > 0 AndAlso endindex >= index Then
                ReDim Preserve Footer(count)
                Footer(count) = tstr.Substring(index, endindex + 3)
            Else
                Exit For
            End If
            ' Cutting just past "</p>" keeps the separator character, so the next "<p" again sits
            ' at index 1.
            If endindex > 0 Then tstr = tstr.Substring(endindex + 4, tstr.Length - endindex - 4)
        Next
        sw.WriteLine(FooterHtml1)
        For r As Integer = 0 To count - 1
            ' A trailing empty Word paragraph (MsoNormal with only &nbsp;) is dropped when it is
            ' the last one, so it adds no height.
            If r = count - 1 AndAlso Footer(r).Trim = "<p class=MsoNormal><o:p>&nbsp;</o:p></p>" Then
            Else
                sw.WriteLine(Footer(r))
                ReportLineHeight = ReportLineHeight + Get_lineheight(Footer(r))
            End If
            ' Overflow closes the page as PrintReport does: footer lines, then a page break. It
            ' then rebuilds the header from a restart height of three quarters of the top margin.
            If ReportLineHeight > (reportheight) Then
                sw.WriteLine("</table>")
                sw.WriteLine("<p style=font-weight:bold; font-size: 14pt >" & Footer1 & "</p>")
                sw.WriteLine("<p style=font-weight:bold; font-size: 14pt >" & Footer2 & "</p>")
                sw.WriteLine("<p class = 'pb'>&nbsp;</p>")
                ReportLineHeight = TopMargin * 0.75
                PageHeader(Dts, sw, ReportWidth)
                ReportLineHeight = ReportLineHeight + HeadLength
                ReportLineHeight = ReportLineHeight + HeadLength
                ReportLineHeight = ReportLineHeight + HeadLength
                ProfileTitle(IIf(IsDBNull(CatagoryName), "", CatagoryName), sw, ReportWidth)
                ReportLineHeight = ReportLineHeight + ProfLength
                ItemHeading(sw, ReportWidth)
                ReportLineHeight = ReportLineHeight + TitLength
                ReportLineHeight = ReportLineHeight + TitLength
                sw.WriteLine("</table>")
                PrintHead = False
            End If
        Next
        ' Whatever follows the last paragraph is written without being counted.
        sw.WriteLine(tstr)
        sw.WriteLine("</tr>")
        sw.WriteLine("</table>")
    End Sub
    ''' <summary>
    ''' Both pickers start at today, so the first list shows the patients entered today.
    ''' </summary>
    Private Sub frmTestReport_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        dtpFrom.Value = Today
        dtpTo.Value = Today
        ShowData()
        dtpFrom.Focus()
    End Sub
    ''' <summary>
    ''' Lists patients with an entry date from dtpFrom to dtpTo inclusive, ordered by date and case
    ''' number. Dates are sent as yyyy/MM/dd, quoted for SQL Server or between # for Access. The
    ''' result replaces the shared adp and ds and is bound to the grid.
    ''' </summary>
    Private Sub ShowData()
        If SqlData = True Then
            sql = "Select PatientId,Convert(DateTime,EntDate,103) As EntDate,CaseNo,Case When PatientType='O' Then 'OPD' When PatientType='I' Then 'IPD' End As PatientType,PatientName,Address,Age,AgeType,Gender From MstPatient  Where EntDate >='" & OurDateFormat(dtpFrom.Value, "yyyy/MM/dd") & "' AND ENTDATE<='" & OurDateFormat(dtpTo.Value, "yyyy/MM/dd") & "'  Order By EntDate,CaseNo"
        Else
            sql = "Select PatientId,Format(EntDate,'dd/MM/yyyy') As EntDate,CaseNo,SWITCH(PatientType='O','OPD',PatientType='I','IPD') As PatientType,PatientName,Address,Age,AgeType,Gender From MstPatient  Where EntDate >=#" & OurDateFormat(dtpFrom.Value, "yyyy/MM/dd") & "# AND ENTDATE<=#" & OurDateFormat(dtpTo.Value, "yyyy/MM/dd") & "#  Order By EntDate,CaseNo"
        End If
        adp = DataAdapter(sql)
        ds = New DataSet
        adp.Fill(ds, "MstPatient")
        ' The DataGridView creates its columns from the table when it is bound, so the column
        ' names below match the query aliases.
        dgv1.DataSource = ds.Tables(0)
        dgvControl(dgv1)
        dgv1.Columns("PatientId").Visible = False
        dgv1.Columns("EntDate").HeaderText = "Date"
        If MultiLab = True Then
            dgv1.Columns("CaseNo").HeaderText = "Case No."
        Else
            dgv1.Columns("CaseNo").HeaderText = "Lab No."
        End If
        dgv1.Columns("PatientType").HeaderText = "Patient Type"
        dgv1.Columns("PatientName").HeaderText = "Patient Name"
        dgv1.Columns("EntDate").Width = 65
        dgv1.Columns("CaseNo").Width = 70
        dgv1.Columns("PatientType").Width = 50
        dgv1.Columns("PatientName").Width = 280
        dgv1.Columns("Address").Width = 270
        dgv1.Columns("Age").Width = 35
        dgv1.Columns("Age").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Age").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("AgeType").Width = 20
        dgv1.Columns("AgeType").HeaderText = ""
        dgv1.Columns("Gender").Width = 50
        dgv1.Focus()
        dgv1.Columns("PatientName").Width = 380
        dgv1.Columns("Address").Visible = False
        If LabType = "LAB" Then dgv1.Columns("PatientType").Visible = False
        ' An empty range shows a message and returns focus to the From date so that a new range
        ' can be entered.
        If dgv1.RowCount <= 0 Then
            MsgBox("No Record Found ! ! ! ")
            dtpFrom.Focus()
        End If
        dgv1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub
    ''' <summary>
    ''' Enter moves focus from the From date to the To date, and the next handler moves it on to
    ''' Show.
    ''' </summary>
    Private Sub dtpFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpFrom.KeyPress
        If e.KeyChar = Chr(13) Then dtpTo.Focus()
    End Sub
    Private Sub dtpTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpTo.KeyPress
        If e.KeyChar = Chr(13) Then btnShow.Focus()
    End Sub
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ShowData()
        dgv1.Focus()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Performs the same bill-or-report branch as pressing Enter on the grid.
    ''' </summary>
    Private Sub dgv1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv1.MouseDoubleClick
        Dim PId As Integer = dgv1.CurrentRow.Cells("PatientId").Value
        If Me.Tag = "Bill" Then
            frmReport.AccessibleName = "PatientBill"
            frmReport.AccessibleDescription = Get_Right(UserCode, 1302)
            frmReport.Tag = PId
            frmReport.MdiParent = mdiParent1
            If frmReport.AccessibleDescription.Contains("F") = True OrElse frmReport.AccessibleDescription.Contains("S") = True Then
                frmReport.Show()
            Else
                Deny()
            End If
        Else
            If ReportFormat = 1 Then
                sql = "Select Top 1 PatientId From TrnTestSub Where TestId > 0 And Result <> '' and  PatientId=" & PId
                If ExecuteScalar(sql) Is Nothing Then
                    MsgBox("Record Not Found ! ! ! ")
                Else
                    CrystalReport(PId)
                End If
            Else
                PrintReport(PId, "V")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens frmReport in patient-report mode for one patient. SelectiveCatagory is cleared so that
    ''' all categories are included, and the form opens only when the user's rights for item 1301
    ''' contain "F" or "S".
    ''' </summary>
    Private Sub CrystalReport(ByVal id As Integer)
        Me.id = id
        SelectiveCatagory = ""
        frmReport.AccessibleName = "PatientReport"
        frmReport.AccessibleDescription = Get_Right(UserCode, 1301)
        frmReport.Tag = id
        frmReport.MdiParent = mdiParent1
        If frmReport.AccessibleDescription.Contains("F") = True OrElse frmReport.AccessibleDescription.Contains("S") = True Then
            frmReport.Show()
        Else
            Deny()
        End If
    End Sub
    ''' <summary>
    ''' Reuses the patient id that the last PrintReport or CrystalReport call saved. Before any
    ''' report has been opened, that id is 0.
    ''' </summary>
    Private Sub btnViewLastReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewLastReport.Click
        If ReportFormat = 1 Then
            sql = "Select Top 1 PatientId From TrnTestSub Where TestId > 0 And Result <> '' and  PatientId=" & id
            If ExecuteScalar(sql) Is Nothing Then
                MsgBox("Record Not Found ! ! ! ")
            Else
                CrystalReport(id)
            End If
        Else
            PrintReport(id, "V")
        End If

    End Sub
    ''' <summary>
    ''' Reads the pt font size out of a style or HTML fragment to estimate line height. From the
    ''' first "SIZE" (any case) it takes the text up to the next "pt" and keeps what follows the
    ''' first colon. "font-size: 14pt;" gives " 14", which is 14. Text without "SIZE" leaves the
    ''' result at its default of 0.
    ''' </summary>
    Private Function Get_lineheight(ByVal C As String) As Double
        Dim strsize As Integer
        Dim result As String
        strsize = C.ToUpper.IndexOf("SIZE")
        If strsize < 0 Then
        Else
            Dim lenth As Integer
            Dim ss As String = C.Substring(strsize)
            lenth = ss.IndexOf("pt")
            result = "0"
            If lenth > 0 Then result = ss.Substring(0, lenth)
            If result.Length > 0 Then result = result.Substring(result.IndexOf(":") + 1)
            Get_lineheight = Dbl(result)
            Get_lineheight = Get_lineheight

        End If
    End Function
    ''' <summary>
    ''' Measures the text with GDI+ on a 1x1 bitmap. Width and height come back through the ByRef
    ''' arguments, and the height is also returned.
    ''' </summary>
    Private Function Measure(ByVal BannerText As String, ByVal FontName As String, ByVal FontSize As Single, ByRef Width As Single, ByRef Height As Single) As Single
        Dim aBannerFont As New Font(FontName, FontSize)
        Dim tempBitmap As New Bitmap(1, 1, PixelFormat.Format32bppArgb)
        Dim tempGraphics As Graphics = Graphics.FromImage(tempBitmap)
        Dim tempSize As SizeF = tempGraphics.MeasureString(BannerText, aBannerFont)
        Width = tempSize.Width
        Height = tempSize.Height
        tempGraphics.Dispose()
        tempBitmap.Dispose()
        Return Height
    End Function
End Class
