Imports System.Runtime
Imports System.Runtime.InteropServices.Marshal
'Imports System.Data.OleDb.OleDbDataReader
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Management

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Microsoft.Reporting.WinForms

Partial Public Class frmReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one patient's lab report from the form's Tag (a patient id put straight into the
    ''' SQL). It picks a layout, connects it, and shows the header and footer images. It fills
    ''' dtsPatient, rewrites heading rows, and applies the registry's sections, fonts and margins.
    ''' Then it binds the data and may print. State shared with the rest of the form includes
    ''' CrFormat, crReport, sql, rd, adp and SelectiveCatagory, plus PatientName, DoctorName and
    ''' ReportName, which are written here.
    ''' </summary>
    Sub PatientReport()

        ' Every setting lookup below is keyed by ReportFormat=CrFormat, so a format of 0 or less
        ' is lifted to 1 (for example 0 becomes 1) before any of them run.
        If CrFormat < 1 Then
            CrFormat = 1
        End If

        ' The BoxLine setting picks the layout class: "B" and "L" pick their own classes, and any
        ' other value, including the empty default, falls through to CrTestReportUma.
        Dim RegValue As String = Get_Setting("TestReport", "BoxLine", "", 1, CrFormat, 0, 0, 0)

        If RegValue = "B" Then
            crReport = New Copy_of_CrTestReportPerfect
        ElseIf RegValue = "L" Then
            crReport = New CrTestReport2
        Else
            crReport = New CrTestReportUma
        End If

        ' Each layout loads its own .rpt from beside the program, as each bill format does.
        crReport.Load(Application.StartupPath & "\" & CType(crReport, ReportClass).ResourceName)

        With crReport
            ' The log-on info taken from each matching table is reused with only its
            ' ConnectionInfo replaced, so the rest of that table's design-time log-on is kept.
            Dim iTable As CrystalDecisions.CrystalReports.Engine.Table

            Dim tldsMe As TableLogOnInfo = New TableLogOnInfo
            Dim conMe As ConnectionInfo = New ConnectionInfo

            ' Only the server name and password are set; the other connection fields stay as each
            ' table already has them.
            With conMe
                .ServerName = OledbName
                .Password = Oledb_Password
            End With

            ' Only tables named "command" or "command_1" are pointed at OledbName; any other table
            ' in the layout keeps the connection stored in the .rpt file.
            For Each iTable In crReport.Database.Tables
                If iTable.Name = "command" OrElse iTable.Name = "command_1" Then
                    tldsMe = iTable.LogOnInfo
                    tldsMe.ConnectionInfo = conMe
                    iTable.ApplyLogOnInfo(tldsMe)
                End If
            Next
        End With

        ' The header image is placed only when a MstRegistry row for ImageH01 in this format
        ' exists with a non-null Image. Without it, the ImageH011 object and the PageHeaderImage
        ' section keep whatever suppression the layout was saved with.
        sql = "select Image From MstRegistry Where [Section]='PatientReport' and Key1='ImageH01' And Host ='-\NoHost/-' and ReportFormat=" & CrFormat
        rd = ExecuteReader(sql)
        If rd.Read Then
            If IsDBNull(rd("Image")) Then
            Else
                Dim HeaderImageH01 As String = Get_Setting("PatientReport", "ImageH01", "", 1, CrFormat, 0, 0, 0)
                ' The placement setting reads "Top|Left|Height|Width". Fewer than four parts skips
                ' placement, and extra parts are ignored. Each part goes through Val, so text that
                ' is not a number counts as 0.
                Dim IH01 As String() = HeaderImageH01.Split("|")
                If IH01.Length > 3 Then
                    ' The object is held as Object so Top, Left, Height and Width are set
                    ' late-bound. Every layout chosen at the top must contain an object named
                    ' ImageH011, or this lookup fails.
                    Dim obj As Object = crReport.ReportDefinition.ReportObjects("ImageH011")
                    ' Each value is multiplied by 16, and negatives are clamped to 0. For example,
                    ' "10|5|40|-3" gives Top 160, Left 80, Height 640 and Width 0.
                    If Val(IH01(0)) < 0 Then
                        obj.Top = 0
                    Else
                        obj.Top = (Val(IH01(0)) * 16)
                    End If
                    If Val(IH01(1)) < 0 Then
                        obj.Left = 0
                    Else
                        obj.Left = (Val(IH01(1)) * 16)
                    End If
                    If Val(IH01(2)) < 0 Then
                        obj.Height = 0
                    Else
                        obj.Height = (Val(IH01(2)) * 16)
                    End If
                    If Val(IH01(3)) < 0 Then
                        obj.Width = 0
                    Else
                        obj.Width = (Val(IH01(3)) * 16)
                    End If

                    ' Both the object and its section must be unsuppressed, since a suppressed
                    ' section hides the object even when the object itself is shown.
                    obj.ObjectFormat.EnableSuppress = False

                    crReport.ReportDefinition.Sections("PageHeaderImage").SectionFormat.EnableSuppress = False
                End If
            End If
        End If
        ' The reader is closed before rd is reused for the footer query; ExecuteReader is given a
        ' new command each time.
        rd.Close()

        ' The footer image follows the same rules as the header, using the ImageF01 key, the
        ' ImageF011 object and the PageFooterImage section.
        sql = "select Image From MstRegistry Where [Section]='PatientReport' and Key1='ImageF01' And Host ='-\NoHost/-' and ReportFormat=" & CrFormat
        rd = ExecuteReader(sql)
        If rd.Read Then
            If IsDBNull(rd("Image")) Then
            Else
                Dim FooterImageF01 As String = Get_Setting("PatientReport", "ImageF01", "", 1, CrFormat, 0, 0, 0)
                ' The setting uses the same "Top|Left|Height|Width" format with the same times-16
                ' scaling; for example, "0|2|30|90" gives Top 0, Left 32, Height 480 and Width
                ' 1440.
                Dim IF01 As String() = FooterImageF01.Split("|")
                If IF01.Length > 3 Then
                    Dim obj As Object = crReport.ReportDefinition.ReportObjects("ImageF011")
                    If Val(IF01(0)) < 0 Then
                        obj.Top = 0
                    Else
                        obj.Top = (Val(IF01(0)) * 16)
                    End If
                    If Val(IF01(1)) < 0 Then
                        obj.LEFT = 0
                    Else
                        obj.LEFT = (Val(IF01(1)) * 16)
                    End If
                    If Val(IF01(2)) < 0 Then
                        obj.Height = 0
                    Else
                        obj.Height = (Val(IF01(2)) * 16)
                    End If
                    If Val(IF01(3)) < 0 Then
                        obj.Width = 0
                    Else
                        obj.Width = (Val(IF01(3)) * 16)
                    End If

                    obj.ObjectFormat.EnableSuppress = False

                    crReport.ReportDefinition.Sections("PageFooterImage").SectionFormat.EnableSuppress = False
                End If
            End If
        End If
        rd.Close()

        ' A new DataSet is used on each call. The layout reads it by table name, so the names
        ' Patient and Test must stay as they are.
        dtsPatient = New DataSet

        ' SWITCH yields Male or Female, and gives null for any other gender code. The Header and
        ' Footer columns start empty and are filled from registry text further down. DrName keeps
        ' the first doctor's name without the degree.
        sql = " Select A.PatientName,A.MobNo As PatientMobile,A.Age,A.Months,A.Days,A.AgeType,SWITCH(A.Gender='M','Male',A.Gender='F','Female') As Gender," & _
              "A.EntDate,A.CaseNo,A.InvoiceNo,RTRIM(B.DoctorName) & ' ' & B.Degree As DoctorName,RTRIM(E.DoctorName) & ' ' & E.Degree As DoctorName2,B.ReferenceType,E.ReferenceType AS ReferenceType2," & _
              "A.PageBreak,D.NmUser,D.FullName,A.CollectionType, " & _
              " '' As Header1,'' As Header2,'' As Header3,'' As Header4,'' As Header5,'' As Header6,'' As Header7, " & _
              " '' As Footer1,'' As Footer2,'' As Footer3,'' As Footer4,'' As Footer5, RTRIM(B.DoctorName) As DrName " & _
              " From ((MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId) " & _
              " Left Outer Join MstUser D On D.CdUser=A.RUserId) Left Outer Join MstDoctor E On A.DoctorId2 = E.DoctorId  " & _
              " Where A.PatientId=" & Tag

        adp = DataAdapter(sql)
        ' The Patient table gets one row per matching MstPatient row; the code below always reads
        ' only Rows(0).
        adp.Fill(dtsPatient, "Patient")

        ' Catagory is built as a WHERE prefix that ends in "And", so it can go straight in front
        ' of the PatientId condition in the Test query.
        Dim Catagory As String = ""
        Dim bCatagory As Boolean = False
        ' With no category selection, bCatagory becomes true when the patient has a category-level
        ' row (TestGroupId 0) whose category is marked BioChemistry 1 or -1. The same scalar query
        ' runs up to three times to check for Nothing, null and True.
        If SelectiveCatagory = "" Then
            sql = "Select Top 1 A.BioChemistry From MstCatagory A Left Outer Join TrnTestSub B On A.CatagoryId=B.CatagoryId " & _
                  "Where (A.BioChemistry = -1 Or A.BioChemistry = 1) And (B.CatagoryId>0 And B.TestGroupId=0) And B.PatientId=" & Tag
            If ExecuteScalar(sql) IsNot Nothing Then
                If Not IsDBNull(ExecuteScalar(sql)) Then
                    If ExecuteScalar(sql) = True Then
                        bCatagory = True
                    End If
                End If
            End If
        Else
            ' SelectiveCatagory is a comma-separated list of category ids, for example "3,7". A
            ' list that contains "000000" also switches on the biochemistry handling.
            Catagory = " TrnTestSub.CatagoryId In (" & SelectiveCatagory & ") And "
            If SelectiveCatagory.Contains("000000") Then
                bCatagory = True
            End If
        End If

        ' When biochemistry handling is on, those categories are left out of the Test query and
        ' added back afterwards from the MstBioChemistry template.
        If bCatagory Then
            Catagory &= " (MstCatagory.BioChemistry <> 1 and MstCatagory.BioChemistry <> -1) and "
        End If

        ' Rows are ordered by TrnTestSub.Sr. Test groups are joined on both id and Revision, so
        ' each row shows the group name of the revision it was saved with. The column order must
        ' match the template query, because template rows are later copied into Test by position.
        sql = " SELECT  TrnTest.PatientId,  TrnTestSub.TestGroupId,  TrnTestSub.TestId,  TrnTestSub.UnitName,  TrnTestSub.NormalRange,  MstCatagory.PrintingName As CatagoryName,  MstTest.PrintingName As TestName,  MstTestGroup.PrintingName As TestGroupName,  MstCatagory.ExistNote,  TrnTestSub.LowerRange,  TrnTestSub.UpperRange,  TrnTestSub.NA,  MstTest.IsSubGroup,  MstTest.PrintInReport,  MstCatagory.CatagoryNote,  MstCatagory.NoPrintUnit,  MstCatagory.NoPrintNormalRange,  MstCatagory.PrintTestHeading,  MstTest.PrintFullLength,  TrnTestSub.Result, MstCatagory.BioChemistry, MstTest.NORT FROM (((TrnTest TrnTest INNER JOIN TrnTestSub TrnTestSub ON TrnTest.PatientId=TrnTestSub.PatientId) LEFT OUTER JOIN MstTest MstTest ON TrnTestSub.TestId=MstTest.TestId)" & _
              " LEFT OUTER JOIN MstCatagory MstCatagory ON TrnTestSub.CatagoryId=MstCatagory.CatagoryId) LEFT OUTER JOIN MstTestGroup MstTestGroup ON " & _
              "(TrnTestSub.TestGroupId=MstTestGroup.TestGroupId) AND (TrnTestSub.Revision=MstTestGroup.Revision)" & _
              "  Where " & Catagory & " TrnTest.PatientId = " & Tag & " Order By TrnTestSub.Sr"
        ' The filter is cleared once the Test query has been built, so it cannot leak into later
        ' SQL.
        Catagory = ""

        adp = DataAdapter(sql)
        adp.Fill(dtsPatient, "Test")


        If bCatagory Then
            ' These are the patient's actual biochemistry results (TestId above 0). They are not
            ' limited by the category selection.
            sql = " SELECT  TrnTest.PatientId,  TrnTestSub.TestGroupId,  TrnTestSub.TestId,  TrnTestSub.UnitName,  TrnTestSub.NormalRange," & _
                  "  MstCatagory.PrintingName As CatagoryName,  MstTest.PrintingName As TestName,  MstTestGroup.PrintingName As TestGroupName," & _
                  "  MstCatagory.ExistNote,  TrnTestSub.LowerRange,  TrnTestSub.UpperRange,  TrnTestSub.NA,  MstTest.IsSubGroup,  MstTest.PrintInReport," & _
                  "  MstCatagory.CatagoryNote,  MstCatagory.NoPrintUnit,  MstCatagory.NoPrintNormalRange,  MstCatagory.PrintTestHeading," & _
                  "  MstTest.PrintFullLength,  TrnTestSub.Result, MstCatagory.BioChemistry, MstTest.NORT" & _
                  " FROM (((TrnTest TrnTest INNER JOIN TrnTestSub TrnTestSub ON TrnTest.PatientId=TrnTestSub.PatientId) LEFT OUTER JOIN" & _
                  " MstTest MstTest ON TrnTestSub.TestId=MstTest.TestId) LEFT OUTER JOIN MstCatagory MstCatagory ON" & _
                  " TrnTestSub.CatagoryId=MstCatagory.CatagoryId) LEFT OUTER JOIN MstTestGroup MstTestGroup ON" & _
                  " (TrnTestSub.TestGroupId=MstTestGroup.TestGroupId) AND (TrnTestSub.Revision=MstTestGroup.Revision)" & _
                  " Where (MstCatagory.BioChemistry=1 Or MstCatagory.BioChemistry=-1 )and (MstTest.TestId>0)" & _
                  " And TrnTest.PatientId = " & Tag & " Order By TrnTestSub.Sr"
            adp = DataAdapter(sql)
            adp.Fill(dtsPatient, "BioChemistry")

            ' This update has no WHERE clause, so it stamps every MstBioChemistry row with this
            ' patient id. The template query below then returns the whole template for this
            ' patient through its PatientId join.
            ExecuteNonQuery("Update MstBioChemistry Set PatientId=" & Tag)
            ' The template gives the fixed biochemistry layout, ordered by MstBioChemistry.Sr, and
            ' includes tests the patient has no result for.
            sql = " SELECT  TrnTest.PatientId,  MstBioChemistry.TestGroupId,  MstBioChemistry.TestId,  MstBioChemistry.UnitName," & _
                  "  MstBioChemistry.NormalRange,  MstCatagory.PrintingName As CatagoryName,  MstTest.PrintingName As TestName," & _
                  "  MstTestGroup.PrintingName As TestGroupName,  MstCatagory.ExistNote,  MstBioChemistry.LowerRange,  MstBioChemistry.UpperRange," & _
                  "  MstBioChemistry.NA,  MstTest.IsSubGroup,  MstTest.PrintInReport,  MstCatagory.CatagoryNote,  MstCatagory.NoPrintUnit," & _
                  "  MstCatagory.NoPrintNormalRange,  MstCatagory.PrintTestHeading,  MstTest.PrintFullLength,  MstBioChemistry.Result, MstBioChemistry.BioChemistry, MstTest.NORT" & _
                  " FROM (((TrnTest TrnTest INNER JOIN MstBioChemistry MstBioChemistry ON TrnTest.PatientId=MstBioChemistry.PatientId) LEFT OUTER JOIN" & _
                  " MstTest MstTest ON MstBioChemistry.TestId=MstTest.TestId) LEFT OUTER JOIN MstCatagory MstCatagory ON" & _
                  " MstBioChemistry.CatagoryId=MstCatagory.CatagoryId) LEFT OUTER JOIN MstTestGroup MstTestGroup ON (MstBioChemistry.TestGroupId=MstTestGroup.TestGroupId) AND (MstBioChemistry.Revision=MstTestGroup.Revision) Order By MstBioChemistry.Sr"
            adp = DataAdapter(sql)
            adp.Fill(dtsPatient, "MstBioChemistry")

            ' For each actual result, the first template row with the same TestId takes its
            ' Result, UnitName, ranges and NA. Exit For stops there, so a TestId listed twice in
            ' the template is filled only once. Unmatched template rows keep their own values.
            For I As Integer = 0 To dtsPatient.Tables("BioChemistry").Rows.Count - 1
                For K As Integer = 0 To dtsPatient.Tables("MstBioChemistry").Rows.Count - 1
                    With dtsPatient.Tables("MstBioChemistry").Rows(K)
                        If .Item("TestId") = dtsPatient.Tables("BioChemistry").Rows(I).Item("TestId") Then
                            .Item("Result") = dtsPatient.Tables("BioChemistry").Rows(I).Item("Result")
                            .Item("UnitName") = dtsPatient.Tables("BioChemistry").Rows(I).Item("UnitName")
                            .Item("NormalRange") = dtsPatient.Tables("BioChemistry").Rows(I).Item("NormalRange")
                            .Item("LowerRange") = dtsPatient.Tables("BioChemistry").Rows(I).Item("LowerRange")
                            .Item("UpperRange") = dtsPatient.Tables("BioChemistry").Rows(I).Item("UpperRange")
                            .Item("NA") = dtsPatient.Tables("BioChemistry").Rows(I).Item("NA")
                            Exit For
                        End If
                    End With
                Next
            Next

            ' Template rows are appended after the non-biochemistry rows. ItemArray copies values
            ' by column position, so both queries must keep the same columns in the same order.
            For Each iDataRow As DataRow In dtsPatient.Tables("MstBioChemistry").Rows
                dtsPatient.Tables("Test").Rows.Add(iDataRow.ItemArray)
            Next
        End If

        ' Only the first Patient row is used. Its name and plain doctor name go into the form's
        ' PatientName and DoctorName fields.
        PatientName = dtsPatient.Tables("Patient").Rows(0).Item("PatientName")
        DoctorName = dtsPatient.Tables("Patient").Rows(0).Item("DrName")
        Dim ProfNot As String = Get_Setting("ProfileNote", "CellCounter", "", 1, 0, 0, 0, 0)
        Dim BeneficialUser As String = Get_Setting("ProfileNote", "Analyzer", "", 1, 0, 0, 0, 0)

        If dtsPatient.Tables("Patient").Rows.Count > 0 Then
            ' ReportName is the entry date as yyyyMMdd followed by the trimmed CaseNo; for
            ' example, a case number of " 42 " adds "42" after the eight date digits.
            ReportName = OurDateFormat(dtsPatient.Tables("Patient").Rows(0).Item("EntDate"), "yyyyMMdd") + Trim(dtsPatient.Tables("Patient").Rows(0).Item("CaseNo"))
        End If

        ' These flags carry what was seen below the current row during the bottom-up walk. A flag
        ' is set when a test with a result is met, and cleared when the heading it belongs to
        ' takes it.
        Dim IsAfterRHide As Boolean = False
        Dim IsTSGHide As Boolean = False
        Dim IsTGHide As Boolean = False
        Dim IsCatHide As Boolean = False
        Dim IsTSGHideWithValue As Boolean = False
        Dim IsTGHidePrev As Boolean = False

        ' The walk runs from the last row to the first. When a heading row is reached, the flags
        ' already say whether any test under it has a result. Each heading row's Result is then
        ' replaced with "zzzzz" (tests with results below) or "" (none).
        For K As Integer = dtsPatient.Tables("Test").Rows.Count - 1 To 0 Step -1
            IsTGHidePrev = False
            With dtsPatient.Tables("Test").Rows(K)

                ' The classification order matters: a null or "0" IsSubGroup counts as a test (N).
                ' TestId 0 makes the row a group heading (G). TestGroupId 0 then overrides that to
                ' a category heading (C), so a row with both ids 0 is C.
                If IsDBNull(.Item("IsSubGroup")) OrElse .Item("IsSubGroup") = "0" Then : .Item("IsSubGroup") = "N" : End If
                If .Item("TestId") = 0 Then : .Item("IsSubGroup") = "G" : End If
                If .Item("TestGroupId") = 0 Then : .Item("IsSubGroup") = "C" : End If

                ' For example, take rows C, G, N "5", N "" walked upward. The blank test changes
                ' nothing. The "5" sets all four flags. G finds IsTGHide set, gets "zzzzz" and
                ' clears it. C finds IsCatHide set, gets "zzzzz" and clears it.
                Select Case .Item("IsSubGroup")
                    Case "C"
                        If IsCatHide Then : IsTGHidePrev = True : IsCatHide = False : End If
                        IsTSGHideWithValue = False
                    Case "G"
                        If IsTGHide Then : IsTGHidePrev = True : IsTGHide = False : End If
                        IsTSGHideWithValue = False
                    ' A subgroup row directly above another subgroup row checks IsAfterRHide
                    ' rather than IsTSGHide. IsTSGHide was already cleared by the lower subgroup,
                    ' so a result under a stack of subgroups still marks each of them.
                    Case "Y"
                        If IsTSGHideWithValue Then
                            If IsAfterRHide Then : IsTGHidePrev = True : IsAfterRHide = False : End If
                        Else
                            If IsTSGHide Then : IsTGHidePrev = True : IsTSGHide = False : End If
                        End If
                        IsTSGHideWithValue = True
                    ' A test row with a non-blank result sets every flag. GoTo skips the overwrite
                    ' below, so test rows keep their own Result whether it is blank or not.
                    Case "N"
                        If Not IsDBNull(.Item("Result")) AndAlso Trim(.Item("Result")) <> "" Then
                            IsAfterRHide = True
                            IsTSGHide = True
                            IsTGHide = True
                            IsCatHide = True
                        End If
                        IsTSGHideWithValue = False
                        GoTo nextKk
                End Select

                ' Only heading rows reach this point. Their stored Result is replaced, so the
                ' layout sees "zzzzz" or "" in that column for every heading row.
                If IsTGHidePrev Then
                    .Item("Result") = "zzzzz"
                Else
                    .Item("Result") = ""
                End If
                ' IsTSGHide is cleared after every heading row, so a subgroup row is marked only
                ' for results between it and the heading below it.
                IsTSGHide = False
            End With
nextKk:
        Next

        sql = "Select CmpNme,Add1,Add2,Add3,Phone,Mobile,EMail From MstCmp"
        adp = DataAdapter(sql)
        ' Every MstCmp row is loaded as LabDetail; the layout decides which of those rows it
        ' shows.
        adp.Fill(dtsPatient, "LabDetail")

        '----------------------------------LabDetail-------------------------------------------
        Dim dtsMe As DataSet = New DataSet
        ' The first registry pass reads the on/off keys. Rows whose Key1 contains "Change" are
        ' loaded too, but none of the cases below match them.
        sql = "Select Data1,Key1 From MstRegistry Where (Key1 Like '%Enabled%' OR Key1 = 'BlankSpace' or (Key1 Like '%Change%' And Data1='N')) And [Section]='TestReport' and ReportFormat=" & CrFormat
        adp = DataAdapter(sql)
        adp.Fill(dtsMe, "Registry")

        ' These flags control the font handling further down. All start True, while LabDtl starts
        ' False and is set when any lab-detail line is enabled.
        Dim CmpNme As Boolean = True
        Dim Add1 As Boolean = True
        Dim Phone As Boolean = True
        Dim LabProf As Boolean = True
        Dim LabTGrp As Boolean = True
        Dim LabTSGrp As Boolean = True
        Dim LabTestHead As Boolean = True
        Dim LabTest As Boolean = True
        Dim AbNor As Boolean = True
        Dim LabDtl As Boolean = False

        ' Header sections stay visible only when Data1 is exactly "1". Footer, BlankSpace and
        ' lab-detail sections are hidden only when Data1 is exactly "0". So "Y" hides a header but
        ' shows a footer, and a missing key leaves the section as designed.
        For I As Integer = 0 To dtsMe.Tables("Registry").Rows.Count - 1
            With dtsMe.Tables("Registry").Rows(I)
                Select Case .Item("Key1")
                    Case "Header1Enabled"
                        If .Item("Data1") = "1" Then

                        Else
                            crReport.ReportDefinition.Sections("PageHeaderSection7").SectionFormat.EnableSuppress = True
                        End If
                    Case "Header2Enabled"
                        If .Item("Data1") = "1" Then

                        Else
                            crReport.ReportDefinition.Sections("PageHeaderSection8").SectionFormat.EnableSuppress = True
                        End If
                    Case "Header3Enabled"
                        If .Item("Data1") = "1" Then

                        Else
                            crReport.ReportDefinition.Sections("PageHeaderSection9").SectionFormat.EnableSuppress = True
                        End If
                    Case "Header4Enabled"
                        If .Item("Data1") = "1" Then

                        Else
                            crReport.ReportDefinition.Sections("PageHeaderSection10").SectionFormat.EnableSuppress = True
                        End If
                    Case "Header5Enabled"
                        If .Item("Data1") = "1" Then

                        Else
                            crReport.ReportDefinition.Sections("PageHeaderSection11").SectionFormat.EnableSuppress = True
                        End If
                    Case "Header6Enabled"
                        If .Item("Data1") = "1" Then

                        Else
                            crReport.ReportDefinition.Sections("PageHeaderSection12").SectionFormat.EnableSuppress = True
                        End If
                    Case "Header7Enabled"
                        If .Item("Data1") = "1" Then

                        Else
                            crReport.ReportDefinition.Sections("PageHeaderSection13").SectionFormat.EnableSuppress = True
                        End If

                    Case "Footer1Enabled"
                        If .Item("Data1") <> "0" Then

                        Else
                            crReport.ReportDefinition.Sections("PageFooterSection1").SectionFormat.EnableSuppress = True
                        End If
                    Case "Footer2Enabled"
                        If .Item("Data1") <> "0" Then

                        Else
                            crReport.ReportDefinition.Sections("PageFooterSection2").SectionFormat.EnableSuppress = True
                        End If
                    Case "Footer3Enabled"
                        If .Item("Data1") <> "0" Then

                        Else
                            crReport.ReportDefinition.Sections("PageFooterSection3").SectionFormat.EnableSuppress = True
                        End If
                    Case "Footer4Enabled"
                        If .Item("Data1") <> "0" Then

                        Else
                            crReport.ReportDefinition.Sections("PageFooterSection4").SectionFormat.EnableSuppress = True
                        End If
                    Case "Footer5Enabled"
                        If .Item("Data1") <> "0" Then

                        Else
                            crReport.ReportDefinition.Sections("PageFooterSection5").SectionFormat.EnableSuppress = True
                        End If

                    Case "BlankSpace"
                        If .Item("Data1") <> "0" Then

                        Else
                            crReport.ReportDefinition.Sections("PageFooter1").SectionFormat.EnableSuppress = True
                        End If

                    Case "LabNameEnabled"
                        If .Item("Data1") <> "0" Then
                            LabDtl = True
                        Else
                            crReport.ReportDefinition.Sections("CmpName").SectionFormat.EnableSuppress = True
                        End If
                    Case "AddressEnabled"
                        If .Item("Data1") <> "0" Then
                            LabDtl = True
                        Else
                            crReport.ReportDefinition.Sections("CmpAddress").SectionFormat.EnableSuppress = True
                        End If
                    Case "PhoneEnabled"
                        If .Item("Data1") <> "0" Then
                            LabDtl = True
                        Else
                            crReport.ReportDefinition.Sections("CmpPhone").SectionFormat.EnableSuppress = True
                        End If
                End Select
            End With
        Next

        ' The CmpLine section is hidden unless at least one of LabNameEnabled, AddressEnabled or
        ' PhoneEnabled was present with a value other than "0".
        If LabDtl = False Then
            crReport.ReportDefinition.Sections("CmpLine").SectionFormat.EnableSuppress = True
        End If
        '---------------Footer & Header-----------------------------------------
        sql = "Select Data1,Key1 From MstRegistry Where Key1 Not Like '%Enabled%' And [Section]='TestReport' and ReportFormat=" & CrFormat
        ' Fill adds to the Registry table that already holds the first pass's rows. The loop below
        ' therefore also passes over those rows, which match none of its cases.
        adp = DataAdapter(sql)
        adp.Fill(dtsMe, "Registry")

        Dim Footer1 As String = ""
        Dim Footer2 As String = ""
        Dim Footer5 As String

        Dim LabNameFont As usrFont
        Dim AddressFont As usrFont
        Dim PhoneFont As usrFont
        Dim CatagoryFont As usrFont
        Dim TGroupFont As usrFont
        Dim TSGfont As usrFont
        Dim TestHeadFont As usrFont
        Dim TestFont As usrFont
        Dim AbnormFont As usrFont
        Dim PageSettingN As String = ""

        For I As Integer = 0 To dtsMe.Tables("Registry").Rows.Count - 1
            With dtsMe.Tables("Registry").Rows(I)
                Select Case .Item("Key1")
                    Case "Header1", "Header2", "Header3", "Header4", "Header5", "Header6", "Header7", "Footer1", "Footer2", "Footer3", "Footer4", "Footer5"
                        Dim UN As String
                        ' The user name for placeholders is the trimmed FullName of the user
                        ' linked to the patient, or NmUser when FullName is null or blank.
                        If IsDBNull(dtsPatient.Tables("Patient").Rows(0).Item("FullName")) Then : UN = "" : Else : UN = dtsPatient.Tables("Patient").Rows(0).Item("FullName").trim : End If
                        If UN = "" Then
                            If IsDBNull(dtsPatient.Tables("Patient").Rows(0).Item("NmUser")) Then : UN = "" : Else : UN = dtsPatient.Tables("Patient").Rows(0).Item("NmUser").trim : End If
                        End If

                        ' The registry text is stored in the Patient column named by Key1. The
                        ' order of the replacements matters: "[UserName]" is replaced before
                        ' "UserName", so no brackets are left behind. For example, "By [UserName]
                        ' [Date]" becomes the user's name and today's date as dd/MM/yyyy.
                        dtsPatient.Tables("Patient").Rows(0).Item( _
                            .Item("Key1") _
                        ) = dtsMe.Tables("Registry").Rows(I).Item("Data1").Replace("CHR(39)", "'"c).Replace("CHR(34)", """"c).Replace("[UserName]", UN).Replace("UserName", UN) _
                        .Replace("[Date]", Format(DateTime.Today, "dd/MM/yyyy")).Replace("[Time]", Format(Now, "HH:mm")) _
                        .Replace("[DATE]", Format(DateTime.Today, "dd/MM/yyyy")).Replace("[TIME]", Format(Now, "HH:mm"))

                        ' Footer5 is read back from the patient row each time any header or footer
                        ' key is processed, so it ends up holding Footer5's final text.
                        Footer5 = dtsPatient.Tables("Patient").Rows(0).Item("Footer5")


                    ' Fnt writes into the shared Usf, so each font is copied to its own local
                    ' straight away; the next Fnt call replaces Usf.
                    Case "LabName"
                        If CmpNme OrElse Not crReport.ReportDefinition.Sections("CmpName").SectionFormat.EnableSuppress Then
                            Fnt(.Item("Data1"))
                            LabNameFont = Usf
                        End If

                    Case "Address"
                        If Add1 OrElse Not crReport.ReportDefinition.Sections("CmpAddress").SectionFormat.EnableSuppress Then
                            Fnt(.Item("Data1"))
                            AddressFont = Usf
                        End If

                    Case "Phone"
                        If Phone OrElse Not crReport.ReportDefinition.Sections("CmpPhone").SectionFormat.EnableSuppress Then
                            Fnt(.Item("Data1")) : PhoneFont = Usf
                        End If

                    Case "Profile"
                        If LabProf Then
                            Fnt(.Item("Data1"))
                            CatagoryFont = Usf
                        End If
                    Case "TestGroup"
                        If LabTGrp Then
                            Fnt(.Item("Data1")) : TGroupFont = Usf
                        End If
                    Case "TestSubGroup"
                        If LabTSGrp Then
                            Fnt(.Item("Data1")) : TSGfont = Usf
                        End If
                    Case "TestHeading"
                        If LabTestHead Then
                            Fnt(.Item("Data1")) : TestHeadFont = Usf
                        End If
                    Case "TestName"
                        If LabTest Then
                            Fnt(.Item("Data1")) : TestFont = Usf
                        End If
                    Case "AbnormalValue"
                        If AbNor Then
                            Fnt(.Item("Data1")) : AbnormFont = Usf
                        End If
                    Case "PageSetting"
                        ' The raw PageSetting string is kept and parsed into margins, paper size
                        ' and orientation after the loop.
                        PageSettingN = .Item("Data1")

                End Select
            End With
        Next

        ' Any margin that PageSetting does not name stays 0.
        Dim PgMargin As PageMargins
        Dim PaperSet As PaperSize

        ' PageSetting holds "Key|Value" pairs joined by ":", and margins are scaled by 10. For
        ' example, "Top|5:Left|10:Orientation|Portrait" gives topMargin 50 and leftMargin 100 with
        ' portrait orientation. Keys that are not listed, including the empty key from an empty
        ' setting, are ignored. A listed key must be followed by "|" and a value.
        For Each StrMargin As String In PageSettingN.Split(":")
            Dim PageSetArr As String() = StrMargin.Split("|")
            Select Case PageSetArr(0)
                Case "Top" : PgMargin.topMargin = Val(PageSetArr(1)) * 10
                Case "Left" : PgMargin.leftMargin = Val(PageSetArr(1)) * 10
                Case "Right" : PgMargin.rightMargin = Val(PageSetArr(1)) * 10
                Case "Bottom" : PgMargin.bottomMargin = Val(PageSetArr(1)) * 10
                Case "Size"
                    ' Size is used only when it is numeric, and is then converted to the PaperSize
                    ' enum by its number.
                    If IsNumeric(PageSetArr(1)) Then
                        crReport.PrintOptions.PaperSize = PageSetArr(1)
                    End If

                Case "Orientation"
                    If PageSetArr(1) = "Landscape" Then : crReport.PrintOptions.PaperOrientation = PaperOrientation.Landscape
                    ElseIf PageSetArr(1) = "Portrait" Then : crReport.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                    Else : crReport.PrintOptions.PaperOrientation = PaperOrientation.DefaultPaperOrientation
                    End If
            End Select
        Next

        ' The margins are applied even when PageSetting named none, so in that case all four are
        ' set to 0.
        crReport.PrintOptions.ApplyPageMargins(PgMargin)

        '++++++++++++++++++++++++++++++++++++++++
        Dim LabPrefix As String = Get_Setting("TestReport", "PrefixLabNo", "", 1, CrFormat, 0, 0, 0)

        ' GetPrefix, GetSeprator and GetLabNo all read the PrefixLabNo setting. The lab number is
        ' the entry date in the prefix pattern (left out when the pattern is empty), then the
        ' separator, then CaseNo in the GetLabNo pattern.
        Dim Pre As String = GetPrefix(LabPrefix)

        Dim LNo As String
        LNo = IIf(Pre.Length <= 0, "", Format(dtsPatient.Tables("Patient").Rows(0).Item("EntDate"), Pre)) & GetSeprator(LabPrefix) & Format(dtsPatient.Tables("Patient").Rows(0).Item("CaseNo"), GetLabNo(LabPrefix))

        ' Formula texts are wrapped in single quotes so the report treats each value as a string
        ' literal.
        crReport.DataDefinition.FormulaFields("CaseNo").Text = "'" & LNo & "'"
        crReport.DataDefinition.FormulaFields("LabNoSeries").Text = "'" & LabPrefix & "'"

        Dim vvLabNo As String = Get_Setting("TestReport", "PrefixLabNo", "", 1, CrFormat, 0, 0, 0)

        crReport.DataDefinition.FormulaFields("PrintHighLow").Text = "'" & Get_Setting("TestReport", "PrintHighLow", "", 1, CrFormat, 0, 0, 0) & "'"
        '++++++++++++++++++++++++++++++++++++++++
        Dim IsAllTrue As Boolean = True
        ' AndAlso binds tighter than OrElse, so this reads as (CmpNme and Add1 both False) or any
        ' other flag False. With all flags True, IsAllTrue stays True.
        If CmpNme = False AndAlso Add1 = False OrElse Phone = False OrElse _
             LabProf = False OrElse LabTGrp = False OrElse LabTSGrp = False OrElse LabTestHead = False OrElse _
                LabTest = False OrElse AbNor = False Then
            IsAllTrue = False
        End If

        If IsAllTrue = True Then
            With crReport.ReportDefinition
                ' When there is no second doctor, the three Ref2 objects get zero height and the
                ' Ref2 section is shrunk to 1, so no blank line is left.
                If dtsPatient.Tables("Patient").Rows(0).Item("DoctorName2").ToString.Trim = "" Then
                    Dim Obj As Object = .ReportObjects("LblRef2")
                    Obj.height = 0
                    Obj = .ReportObjects("ColRef2")
                    Obj.height = 0
                    Obj = .ReportObjects("txtRef2")
                    Obj.height = 0
                    crReport.ReportDefinition.Sections("Ref2").Height = 1
                End If

                ' Each shown element gets its saved font and a height of font size plus 275 report
                ' units; for example, size 12 gives 287. The size is read after SetFont, so an
                ' element with no saved font is sized from the font in its design.
                If CmpNme And crReport.ReportDefinition.Sections("CmpName").SectionFormat.EnableSuppress = False Then
                    Dim Obj As Object = .ReportObjects("LABNAME")
                    SetFont(Obj, LabNameFont)
                    Obj.Height = Obj.Font.Size + 275
                End If

                If Add1 And crReport.ReportDefinition.Sections("CmpAddress").SectionFormat.EnableSuppress = False Then
                    Dim Obj As Object = .ReportObjects("ADDRESS")
                    SetFont(Obj, AddressFont)
                    Obj.Height = Obj.Font.Size + 275
                End If

                If Phone And crReport.ReportDefinition.Sections("CmpPhone").SectionFormat.EnableSuppress = False Then
                    Dim Obj As Object = .ReportObjects("PHONE")
                    SetFont(Obj, PhoneFont)
                    Obj.Height = Obj.Font.Size + 275
                End If

                If LabProf Then
                    Dim Obj As Object = .ReportObjects("CATAGORYNAME")
                    SetFont(Obj, CatagoryFont)
                    Obj.Height = Obj.Font.Size + 275
                End If

                If LabTGrp Then
                    Dim Obj As Object = .ReportObjects("GROUPNAME")
                    SetFont(Obj, TGroupFont)
                    Obj.Height = Obj.Font.Size + 275
                End If

                If LabTestHead Then
                    Dim Obj As Object = .ReportObjects("HEADERTESTNAME")
                    SetFont(Obj, TestHeadFont)
                    Obj.Height = Obj.Font.Size + 275

                    Obj = .ReportObjects("HEADERRESULT")
                    SetFont(Obj, TestHeadFont)
                    Obj.Height = Obj.Font.Size + 275

                    Obj = .ReportObjects("HEADERUNIT")
                    SetFont(Obj, TestHeadFont)
                    Obj.Height = Obj.Font.Size + 275

                    Obj = .ReportObjects("HEADERNORMALRANGE")
                    SetFont(Obj, TestHeadFont)
                    Obj.Height = Obj.Font.Size + 275
                End If

                If LabTest Then
                    Dim Obj As Object = .ReportObjects("TESTNAME")
                    SetFont(Obj, TestFont)
                    Obj.Height = Obj.Font.Size + 275

                    Obj = .ReportObjects("TESTNAME1")
                    SetFont(Obj, TestFont)
                    Obj.Height = Obj.Font.Size + 275

                    Obj = .ReportObjects("TESTNAME2")
                    SetFont(Obj, TestFont)
                    Obj.Height = Obj.Font.Size + 275

                    Obj = .ReportObjects("RESULT")
                    SetFont(Obj, TestFont)
                    Obj.Height = Obj.Font.Size + 275

                    Obj = .ReportObjects("RESULT1")
                    SetFont(Obj, TestFont)
                    Obj.Height = Obj.Font.Size + 275

                    Obj = .ReportObjects("RESULT2")
                    SetFont(Obj, TestFont)
                    Obj.Height = Obj.Font.Size + 275

                    Obj = .ReportObjects("UNITNAME")
                    SetFont(Obj, TestFont)
                    Obj.Height = Obj.Font.Size + 275

                    Obj = .ReportObjects("NORMALRANGE")
                    SetFont(Obj, TestFont)
                    Obj.Height = Obj.Font.Size + 275
                End If
            End With

            ' The abnormal-value font is passed to the report as string formulas (AF*). The layout
            ' reads these values instead of using a font object.
            If AbNor Then
                With crReport
                    .DataDefinition.FormulaFields("AFName").Text = "'" & AbnormFont.fName & "'"
                    .DataDefinition.FormulaFields("AFSize").Text = "'" & AbnormFont.fSize & "'"

                    ' Style mapping matches only the exact values listed. Fnt only adds the Bold
                    ' and Italic bits, so a font read by Fnt gives BOLDITALIC, BOLD, ITALIC or
                    ' REGULAR, with underline sent separately as AFUline.
                    Select Case AbnormFont.fStyle
                        Case FontStyle.Bold + FontStyle.Italic : .DataDefinition.FormulaFields("AFStyle").Text = "'BOLDITALIC'"
                        Case FontStyle.Bold : .DataDefinition.FormulaFields("AFStyle").Text = "'BOLD'"
                        Case FontStyle.Italic : .DataDefinition.FormulaFields("AFStyle").Text = "'ITALIC'"
                        Case FontStyle.Strikeout : .DataDefinition.FormulaFields("AFStyle").Text = "'STRIKEOUT'"
                        Case FontStyle.Underline : .DataDefinition.FormulaFields("AFStyle").Text = "'UNDERLINE'"
                        Case Else : .DataDefinition.FormulaFields("AFStyle").Text = "'REGULAR'"
                    End Select

                    Select Case AbnormFont.fAlign
                        Case Alignment.LeftAlign : .DataDefinition.FormulaFields("AFAlign").Text = "'LEFT'"
                        Case Alignment.RightAlign : .DataDefinition.FormulaFields("AFAlign").Text = "'RIGHT'"
                        Case Alignment.HorizontalCenterAlign : .DataDefinition.FormulaFields("AFAlign").Text = "'CENTER'"
                        Case Else : .DataDefinition.FormulaFields("AFAlign").Text = "'DEFAULT'"
                    End Select

                    If AbnormFont.fULine Then : .DataDefinition.FormulaFields("AFUline").Text = "'Y'"
                    Else : .DataDefinition.FormulaFields("AFUline").Text = "'N'"
                    End If

                    ' The colour is sent as three formulas, one per channel, each holding its 0 to
                    ' 255 value as text.
                    .DataDefinition.FormulaFields("AFColorR").Text = "'" & AbnormFont.fColor.R & "'"
                    .DataDefinition.FormulaFields("AFColorG").Text = "'" & AbnormFont.fColor.G & "'"
                    .DataDefinition.FormulaFields("AFColorB").Text = "'" & AbnormFont.fColor.B & "'"
                End With
            End If
        End If

        ' The test-name font formulas (TF*) are set whatever the flags say, using the same
        ' mappings as the abnormal-value font.
        With crReport
            .DataDefinition.FormulaFields("TFName").Text = "'" & TestFont.fName & "'"
            .DataDefinition.FormulaFields("TFSize").Text = "'" & TestFont.fSize & "'"

            Select Case TestFont.fStyle
                Case FontStyle.Bold + FontStyle.Italic : .DataDefinition.FormulaFields("TFStyle").Text = "'BOLDITALIC'"
                Case FontStyle.Bold : .DataDefinition.FormulaFields("TFStyle").Text = "'BOLD'"
                Case FontStyle.Italic : .DataDefinition.FormulaFields("TFStyle").Text = "'ITALIC'"
                Case FontStyle.Strikeout : .DataDefinition.FormulaFields("TFStyle").Text = "'STRIKEOUT'"
                Case FontStyle.Underline : .DataDefinition.FormulaFields("TFStyle").Text = "'UNDERLINE'"
                Case Else : .DataDefinition.FormulaFields("TFStyle").Text = "'REGULAR'"
            End Select

            Select Case TestFont.fAlign
                Case Alignment.LeftAlign : .DataDefinition.FormulaFields("TFAlign").Text = "'LEFT'"
                Case Alignment.RightAlign : .DataDefinition.FormulaFields("TFAlign").Text = "'RIGHT'"
                Case Alignment.HorizontalCenterAlign : .DataDefinition.FormulaFields("TFAlign").Text = "'CENTER'"
                Case Else : .DataDefinition.FormulaFields("TFAlign").Text = "'DEFAULT'"
            End Select

            If TestFont.fULine Then : .DataDefinition.FormulaFields("TFUline").Text = "'Y'"
            Else : .DataDefinition.FormulaFields("TFUline").Text = "'N'"
            End If

            .DataDefinition.FormulaFields("TFColorR").Text = "'" & TestFont.fColor.R & "'"
            .DataDefinition.FormulaFields("TFColorG").Text = "'" & TestFont.fColor.G & "'"
            .DataDefinition.FormulaFields("TFColorB").Text = "'" & TestFont.fColor.B & "'"
        End With

        ' The test-subgroup font goes out through SF* formulas with the same style, alignment,
        ' underline and colour mappings.
        If LabTSGrp Then
            With crReport
                .DataDefinition.FormulaFields("SFName").Text = "'" & TSGfont.fName & "'"
                .DataDefinition.FormulaFields("SFSize").Text = "'" & TSGfont.fSize & "'"

                Select Case TSGfont.fStyle
                    Case FontStyle.Bold + FontStyle.Italic : .DataDefinition.FormulaFields("SFStyle").Text = "'BOLDITALIC'"
                    Case FontStyle.Bold : .DataDefinition.FormulaFields("SFStyle").Text = "'BOLD'"
                    Case FontStyle.Italic : .DataDefinition.FormulaFields("SFStyle").Text = "'ITALIC'"
                    Case FontStyle.Strikeout : .DataDefinition.FormulaFields("SFStyle").Text = "'STRIKEOUT'"
                    Case FontStyle.Underline : .DataDefinition.FormulaFields("SFStyle").Text = "'UNDERLINE'"
                    Case Else : .DataDefinition.FormulaFields("SFStyle").Text = "'REGULAR'"
                End Select

                Select Case TSGfont.fAlign
                    Case Alignment.LeftAlign : .DataDefinition.FormulaFields("SFAlign").Text = "'LEFT'"
                    Case Alignment.RightAlign : .DataDefinition.FormulaFields("SFAlign").Text = "'RIGHT'"
                    Case Alignment.HorizontalCenterAlign : .DataDefinition.FormulaFields("SFAlign").Text = "'CENTER'"
                    Case Else : .DataDefinition.FormulaFields("SFAlign").Text = "'DEFAULT'"
                End Select

                If TSGfont.fULine Then : .DataDefinition.FormulaFields("SFUline").Text = "'Y'"
                Else : .DataDefinition.FormulaFields("SFUline").Text = "'N'"
                End If

                .DataDefinition.FormulaFields("SFColorR").Text = "'" & TSGfont.fColor.R & "'"
                .DataDefinition.FormulaFields("SFColorG").Text = "'" & TSGfont.fColor.G & "'"
                .DataDefinition.FormulaFields("SFColorB").Text = "'" & TSGfont.fColor.B & "'"
            End With
        End If
        '------------------------------------------------------------------------------

        crReport.SetDataSource(dtsPatient)
        '-----------------------------------------------------------------------------------------------------------------------


        If Not (Get_Setting("ShowPreview", "IsEnabled", "", 1, 0, 0, 0, 0) = "1") Then
            ' With no selection, every category the patient has test rows in is collected into a
            ' comma list, for example "3,7,9". This list drives the printed check and the MstPrint
            ' records below.
            If SelectiveCatagory = "" Then
                sql = "Select Distinct CatagoryId From TrnTestSub Where PatientId=" & Tag
                rd = ExecuteReader(sql)
                While rd.Read
                    If SelectiveCatagory = "" Then : SelectiveCatagory = rd("CatagoryId") : Else : SelectiveCatagory &= "," & rd("CatagoryId") : End If
                End While
            End If
            ' When the AskDuePrint setting is "1" and DueAmount is above 0, declining the prompt
            ' clears the selection and leaves without printing or marking anything printed.
            Dim AskDueForPrint As String = Get_Setting("AskDuePrint", "IsEnabled", "", 1, 0, 0, 0, 0)
            If AskDueForPrint = "1" Then
                sql = "Select DueAmount From MstPatient Where PatientId=" & Tag
                If ExecuteScalar(sql) IsNot Nothing Then
                    If Val(ExecuteScalar(sql)) > 0 Then
                        If MsgBox("Amount Due ! Want to Print Report ? ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            SelectiveCatagory = ""
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' With a selection, Repo is "Y" if any chosen category already has a MstPrint row for
            ' this patient. Otherwise it comes from MstPatient.ReportPrinted. Any value other than
            ' "Y" is treated as "N".
            Dim Repo As String = "N"
            If SelectiveCatagory <> "" Then
                sql = "Select Top 1 CatagoryId From MstPrint Where CatagoryId In (" & SelectiveCatagory & ") And PatientId=" & Tag
                Repo = IIf(IsDBNull(ExecuteScalar(sql)), "N", IIf(ExecuteScalar(sql) Is Nothing, "N", "Y"))
            Else
                sql = "Select ReportPrinted From MstPatient Where PatientId=" & Tag
                Repo = IIf(IsDBNull(ExecuteScalar(sql)), "N", ExecuteScalar(sql))
            End If
            If Repo IsNot Nothing AndAlso Repo <> "Y" Then : Repo = "N" : End If

            ' An earlier print asks for confirmation. Declining clears the selection and ends the
            ' method, so nothing is printed or recorded.
            If Repo = "Y" Then
                If MsgBox("Report Already Printed ! Want to Print Report Again ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then : Repo = "N" : End If
            End If
            If Repo = "Y" Then : SelectiveCatagory = "" : Exit Sub : End If

            If True Then
                ' Prints one uncollated copy; a start and end page of 0 prints all pages.
                crReport.PrintToPrinter(1, False, 0, 0)
            Else
                Dim FolSaveRes As String = Application.StartupPath & "\TestReport"
                If Not My.Computer.FileSystem.DirectoryExists(FolSaveRes) Then
                    My.Computer.FileSystem.CreateDirectory(FolSaveRes)
                End If

                Dim FileSaveRes As String = FolSaveRes & "\"
                Dim FileName As String = Trim(OnlineLabId)

                FileName &= "_" & ReportName & ".Pdf"
                FileSaveRes = FileSaveRes & FileName

                Dim m_objExportOptions As ExportOptions
                Dim m_objDiskOpts As New DiskFileDestinationOptions
                Dim m_objPdfOpts As New PdfRtfWordFormatOptions

                m_objDiskOpts.DiskFileName = FileSaveRes
                m_objExportOptions = crReport.ExportOptions
                With m_objExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.PortableDocFormat
                    .DestinationOptions = m_objDiskOpts
                    .FormatOptions = m_objPdfOpts
                End With

                crReport.Export()

                crReport.Dispose()

                System.Diagnostics.Process.Start(FileSaveRes)

            End If

            ' Each printed category gets one MstPrint row. The existence check first means
            ' reprinting does not add duplicates. Empty parts of the list are skipped.
            For Each Str As String In SelectiveCatagory.Split(",")
                If Str.ToString <> "" Then
                    sql = "Select CatagoryId  From MstPrint Where PatientId =" & Tag & " And CatagoryId=" & Str
                    If ExecuteScalar(sql) Is Nothing Then
                        ExecuteNonQuery("Insert Into MstPrint (PatientId,CatagoryId,ReportPrinted) Values (" & Tag & "," & Str & ",'Y')")
                    End If
                End If
            Next
            ' The patient is marked printed as a whole. The selection is then cleared so the next
            ' call starts from all categories.
            ExecuteNonQuery("Update MstPatient Set ReportPrinted='Y' Where PatientId=" & Tag)
            SelectiveCatagory = ""
        End If
    End Sub

    ''' <summary>
    ''' Reads a font as the settings forms store it ("text-align:Center; font-family:Arial;
    ''' font-size:15pt; font-weight:bold; text-decoration:underline; font-style:italic;
    ''' color:#000000") into Usf. A part that is not there stays empty.
    ''' </summary>
    Private Sub Fnt(ByVal FontString As String)
        ' Usf is replaced at the start, so no part of a previously read font carries over into
        ' this one.
        Usf = New Module1.usrFont
        For Each Part As String In FontString.Split(";")
            If Not Part.Contains(":") Then Continue For
            ' The value is the text between the first and second colon, trimmed, which keeps
            ' values such as "#000000" whole. The key is compared in upper case, so "Font-Size"
            ' and "font-size" match alike.
            Dim Value As String = Part.Split(":")(1).Trim
            Select Case Part.Split(":")(0).Trim.ToUpper
                Case "TEXT-ALIGN"
                    Select Case Value.ToUpper
                        Case "LEFT" : Usf.fAlign = Alignment.LeftAlign
                        Case "RIGHT" : Usf.fAlign = Alignment.RightAlign
                        Case "CENTER" : Usf.fAlign = Alignment.HorizontalCenterAlign
                    End Select
                Case "FONT-FAMILY" : Usf.fName = Value
                ' "15pt" becomes 15. A size without a number gives 0, which SetFont treats as no
                ' saved font.
                Case "FONT-SIZE" : Usf.fSize = Val(Value.ToUpper.Replace("PT", ""))
                ' Bold and italic are added with Or, so both can be present in either order of
                ' parts.
                Case "FONT-WEIGHT" : If Value.ToUpper = "BOLD" Then Usf.fStyle = Usf.fStyle Or FontStyle.Bold
                Case "FONT-STYLE" : If Value.ToUpper = "ITALIC" Then Usf.fStyle = Usf.fStyle Or FontStyle.Italic
                ' Underline is kept apart from fStyle; a later text-decoration part overwrites an
                ' earlier one.
                Case "TEXT-DECORATION" : Usf.fULine = (Value.ToUpper = "UNDERLINE")
                ' ColorTranslator.FromHtml takes "#RRGGBB" or a known colour name.
                Case "COLOR" : Usf.fColor = ColorTranslator.FromHtml(Value)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Puts a font read by Fnt on a report object. A font that was never saved (no name or size)
    ''' leaves the report's own.
    ''' </summary>
    Private Sub SetFont(ByVal Obj As Object, ByVal F As Module1.usrFont)
        ' A font missing its name or size is skipped entirely, so the object keeps its design
        ' font, colour and alignment.
        If F.fName = "" OrElse F.fSize <= 0 Then Exit Sub
        ' Underline from fULine is added to the style only here, when the font is built.
        Obj.ApplyFont(New Font(F.fName, F.fSize, If(F.fULine, F.fStyle Or FontStyle.Underline, F.fStyle)))
        Obj.Color = F.fColor
        Obj.ObjectFormat.HorizontalAlignment = F.fAlign
    End Sub

End Class
