' Builds the patient bill for one or more patients. It queries patient, company, charge-line and
' header/footer data into one DataSet, then picks a Crystal Reports layout by CrFormat. It adjusts
' that layout's objects, sections, margins and formulas, and binds the DataSet to crReport.
' Patient ids come from SelectivePatient or, when that is empty, from the form's Tag; the two are
' matched first, and SelectivePatient is cleared once the charge query has run. For a single
' patient it may also assign and save an invoice number before the report is built.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Text.RegularExpressions

Partial Public Class frmReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every query here places SelectivePatient verbatim inside IN (...), so it must hold a
    ''' comma-separated list of numeric ids. The first patient row, Rows(0), supplies EntDate, names
    ''' and CaseNo, so at least one matching patient must exist or the indexing throws.
    ''' </summary>
    Private Sub PatientBill()
        ' Tag and SelectivePatient are made to agree. An empty list is refilled from Tag, so a
        ' later call after the list is cleared reuses the same patients. A non-empty list
        ' overwrites Tag instead.
        If SelectivePatient = "" Then
            SelectivePatient = Me.Tag
        Else
            Me.Tag = SelectivePatient
        End If
        ' B is the main referring doctor and E the second one through DoctorId2, while D supplies
        ' the registering user's names. SWITCH maps M and F to words and yields Null for any other
        ' code. The outer joins keep the patient row when a doctor or user is missing.
        sql = " " &
                    "Select A.PatientId,A.PatientName,A.Address,A.Age,A.Months,A.Days,A.AgeType,SWITCH(A.Gender='M','Male',A.Gender='F','Female') As Gender,A.EntDate,A.CaseNo,A.InvoiceNo,A.PatientType," &
                    "RTRIM(B.DoctorName) & ' ' & B.Degree As DoctorName," &
                    "RTRIM(E.DoctorName) & ' ' & E.Degree As DoctorName2," &
                    "B.ReferenceType,B.Degree,E.ReferenceType AS ReferenceType2,E.Degree as Degree2,B.OnlineDoctorId,A.PageBreak,A.Cost,A.Discount,A.DiscPer,A.ServiceChargePer,A.ServiceCharge,A.PayableAmount,A.Advance,A.DueAmount,D.NmUser,D.FullName " &
                    "From ((MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId) " &
                    " Left Outer Join MstUser D On D.CdUser=A.RUserId) Left Outer Join MstDoctor E On A.DoctorId2 = E.DoctorId   Where A.PatientId in (" & SelectivePatient & ")"
        ' sql and AdpPatient are shared fields reused for each query. Each Fill adds a named table
        ' to this one DataSet, which is the source the report is bound to at the end.
        Dim ds As New DataSet
        AdpPatient = DataAdapter(sql)
        AdpPatient.Fill(ds, "Patient")

        ' An invoice number is assigned here only when invoices are required but not stamped on
        ' every bill. It is also done only for a single patient, decided by the comma test on Tag:
        ' '12,15' skips this block, while '12' proceeds.
        If InvoiceNoRequire = True And InvoiceNoOnEveryBill = False Then
            If Me.Tag.ToString.Contains(",") = False Then
                Dim InvoiceNo As String = ""
                InvoiceNo = ExecuteScalar("Select InvoiceNo From MstPatient Where PatientId=" & Me.Tag)
                ' A stored number that is missing, empty or gives 0 through Val counts as
                ' unassigned, so a new one is drawn using the first patient's entry date.
                If InvoiceNo Is Nothing OrElse InvoiceNo = "" OrElse Val(InvoiceNo) = 0 Then
                    InvoiceNo = New_LabNo_Or_Invoice("InvoiceNo", ds.Tables("Patient").Rows(0)("EntDate"))
                End If
                ' Both a freshly drawn number and an already stored one go through the duplicate
                ' check. On a duplicate the number is zeroed and nothing is written. Otherwise the
                ' DataSet row, the database row and the entry form's text box all get the same
                ' value, so the printed bill matches what is saved.
                If Val(InvoiceNo) > 0 Then
                    If Duplicate_Invoice("MstPatient", "InvoiceNo", InvoiceNo, Me.Tag, ds.Tables("Patient").Rows(0)("EntDate")) = True Then
                        MsgBox("Duplicate Invoice No.")
                        InvoiceNo = 0
                    Else
                        ds.Tables("Patient").Rows(0)("InvoiceNo") = InvoiceNo
                        sql = "" &
                            "Update MstPatient Set InvoiceNo=" & InvoiceNo &
                            " Where PatientId=" & Me.Tag
                        frmTestResultEntry.txtInvoiceNo.Text = InvoiceNo
                        ExecuteNonQuery(sql)
                    End If
                End If
            End If
        End If

        ' Company details go into their own LabDetail table for the report's heading.
        sql = " Select CmpNme,Add1,Add2,Add2,Phone,Mobile,Email From MstCmp"
        AdpPatient = DataAdapter(sql)
        AdpPatient.Fill(ds, "LabDetail")

        ' Every branch fills one TestGroup table whose GroupName, PatientId, CatCharge and
        ' PrintProfileSetNameInBill columns the loop below reads. In OPD mode, charges come
        ' straight from TrnCharges in entry order, with the set columns filled by constants.
        ' Otherwise, rows with TestId=0 and TestGroupId=0 are category headings, joined to their
        ' set and to that category's charge in TrnCharges.
        If ChargeOn = "Test Profile" Then
            If SoftwareType = "OPD" Then
                sql = "SELECT  0 As CatagorySetId, B.PrintingName AS GroupName, A.PatientId, A.Cost AS CatCharge, '' AS CatagorySetName, 0 AS CatSetCharge, '0' AS PrintProfileSetNameInBill, '' AS RemoveCatSet FROM TrnCharges A Left Outer Join MstCatagory B On A.CatagoryId=B.CatagoryId WHERE A.PatientId  in (" & SelectivePatient & ") Order By A.AutoNo"
            Else
                sql = "Select Distinct A.CatagorySetId,B.CatagoryName As GroupName,A.PatientId,D.Cost As CatCharge, C.CatagorySetName,C.Cost As CatSetCharge,C.PrintProfileSetNameInBill,'' As RemoveCatSet From ((TrnTestSub A Left Outer Join MstCatagory B On A.CatagoryId=B.CatagoryId) Left Outer Join MstCatagorySet C On A.CatagorySetId=C.CatagorySetId) Left Outer Join TrnCharges D On (A.PatientId=D.PatientId And A.CatagoryId=D.CatagoryId) Where A.TestId=0 And A.TestGroupId=0 And A.PatientId in (" & SelectivePatient & ")"
            End If
        ElseIf ChargeOn = "Test Group" Then
            ' Charged per group, the charge is on the group's heading row (no test); charged per test,
            ' on each test's row. The constant column lets the loop below read these rows too.
            sql = "Select Distinct B.TestGroupName As GroupName,A.PatientId,A.Cost As CatCharge,'0' As PrintProfileSetNameInBill From TrnTestSub A Left Outer Join MstTestGroup B On A.TestGroupId=B.TestGroupId Where  A.TestId=0 And A.TestGroupId>0 And A.PatientId in (" & SelectivePatient & ")"
        Else
            ' Any other ChargeOn value lists group rows whose TestId is above 10, each with its
            ' own Cost.
            sql = "Select Distinct B.TestGroupName As GroupName,A.PatientId,A.Cost As CatCharge,'0' As PrintProfileSetNameInBill From TrnTestSub A Left Outer Join MstTestGroup B On A.TestGroupId=B.TestGroupId Where  A.PatientId in (" & SelectivePatient & ") And TestId > 10"
        End If
        AdpPatient = DataAdapter(sql)
        AdpPatient.Fill(ds, "TestGroup")
        ' Cleared after the last query that uses it, so a later call falls back to Tag unless a
        ' caller sets a new list.
        SelectivePatient = ""

        ' Where a row's set is flagged for printing, the row shows the set's name and set charge
        ' instead of the category's. For example, a row with CatagorySetName 'Set A' and
        ' CatSetCharge 600 prints 'Set A' at 600. The DBNull test comes first because comparing a
        ' null field with True would throw. In branches where the flag is the constant '0', it
        ' converts to False, so those rows stay as read.
        For kk As Integer = 0 To ds.Tables("TestGroup").Rows.Count - 1
            Dim First As DataRow
            First = ds.Tables("TestGroup").Rows(kk)
            If Not IsDBNull(First.Item("PrintProfileSetNameInBill")) AndAlso First.Item("PrintProfileSetNameInBill") = True Then
                First("GroupName") = First("CatagorySetName")
                First("CatCharge") = First("CatSetCharge")
            Else
                Continue For
            End If
            First = Nothing
        Next

        ' Each format creates its report class and then loads the .rpt from the application
        ' folder. The file beside the executable is the layout actually used. A format below 1 is
        ' taken as format 1; an unknown format stops before any data is bound.
        If CrFormat < 1 Then CrFormat = 1
        Select Case CrFormat
            Case 1
                crReport = New CrPatientBill
                crReport.Load(Application.StartupPath & "\CrPatientBill.rpt")
            Case 2
                crReport = New CrPatientBill02
                crReport.Load(Application.StartupPath & "\CrPatientBill02.rpt")
            Case 3
                crReport = New CrPatientBill03
                crReport.Load(Application.StartupPath & "\CrPatientBill03.rpt")
            Case 4
                crReport = New CrPatientBill04
                crReport.Load(Application.StartupPath & "\CrPatientBill04.rpt")
            Case 5
                crReport = New CrPatientBill05
                crReport.Load(Application.StartupPath & "\CrPatientBill05.rpt")
            Case 6
                crReport = New CrPatientBill06
                crReport.Load(Application.StartupPath & "\CrPatientBill06.rpt")
            ' Exiting here skips all binding, but SelectivePatient has already been cleared and
            ' any invoice number already saved.
            Case Else
                MsgBox("Format " & CrFormat & " Not Found ! ! !")
                Exit Sub
        End Select

        ' The user name prefers the trimmed FullName and falls back to NmUser. If both are null or
        ' blank it stays empty, which later turns off placeholder replacement in headers and
        ' footers.
        Dim UserName As String = ""
        If IsDBNull(ds.Tables("Patient").Rows(0)("FullName")) = True Then
            UserName = ""
        Else
            UserName = ds.Tables("Patient").Rows(0)("FullName").trim
        End If
        If UserName = "" Then
            If IsDBNull(ds.Tables("Patient").Rows(0)("NmUser")) = True Then
                UserName = ""
            Else
                UserName = ds.Tables("Patient").Rows(0)("NmUser").trim
            End If
        End If
        Dim Section1 As ReportDefinition
        Section1 = crReport.ReportDefinition
        Dim oText1 As Object
        ' The & operator treats Null as empty, so with no second doctor DoctorName2 comes back as
        ' a lone space and trims to empty. In that case the second referrer's label, column and
        ' text objects and the Ref2 section all get zero height, collapsing the row rather than
        ' printing a blank one.
        If ds.Tables("Patient").Rows(0)("DoctorName2").ToString().Trim() = "" Then
            oText1 = Section1.ReportObjects("LblRef2")
            oText1.height = 0
            oText1 = Section1.ReportObjects("ColRef2")
            oText1.height = 0
            oText1 = Section1.ReportObjects("txtRef2")
            oText1.height = 0
            crReport.ReportDefinition.Sections("Ref2").Height = 0
        End If


        ' In OPD mode the captions for referring doctor, lab number, invoice number, title and
        ' description column are relabelled, so the same layout serves an outpatient bill.
        If SoftwareType = "OPD" Then
            oText1 = Section1.ReportObjects("txtRefBy")
            oText1.text = "Dr. Name"

            oText1 = Section1.ReportObjects("txtLabNo")
            oText1.text = "Patient Id"

            oText1 = Section1.ReportObjects("txtInvoiceNo")
            oText1.text = "Bill No."

            oText1 = Section1.ReportObjects("txtTitle")
            oText1.text = "OPD Bill"

            oText1 = Section1.ReportObjects("txtDesc")
            oText1.text = "Particulars"
        End If
        Section1 = Nothing


        ' Each of the five headers and five footers is one MstRegistry text, filtered by the
        ' current format and loaded into a table named after it. In the first row, [UserName] is
        ' replaced before the bare word UserName, because the reverse order would leave the
        ' brackets behind. For example, 'Billed by [UserName]' with user Admin becomes 'Billed by
        ' Admin'. The literal texts CHR(39) and CHR(34) then become a single and a double quote,
        ' so stored text can carry quotes.
        sql = "Select Data1 As Header1 From MstRegistry Where Key1='Header1' And [section]='PatientBill' and ReportFormat=" & CrFormat
        adp = DataAdapter(sql)
        adp.Fill(ds, "Header1")
        If ds.Tables("Header1").Rows.Count > 0 Then
            If UserName.Trim() <> "" Then
                ds.Tables("Header1").Rows(0)("Header1") = ds.Tables("Header1").Rows(0)("Header1").Replace("[UserName]", UserName).replace("UserName", UserName)
            End If
            ds.Tables("Header1").Rows(0)("Header1") = ds.Tables("Header1").Rows(0)("Header1").Replace("CHR(39)", "'").Replace("CHR(34)", """")
        End If
        sql = "Select Data1 As Header2 From MstRegistry Where Key1='Header2' And [Section]='PatientBill' and ReportFormat=" & CrFormat
        adp = DataAdapter(sql)
        adp.Fill(ds, "Header2")
        If ds.Tables("Header2").Rows.Count > 0 Then
            If UserName.Trim() <> "" Then
                ds.Tables("Header2").Rows(0)("Header2") = ds.Tables("Header2").Rows(0)("Header2").Replace("[UserName]", UserName).replace("UserName", UserName)
            End If
            ds.Tables("Header2").Rows(0)("Header2") = ds.Tables("Header2").Rows(0)("Header2").Replace("CHR(39)", "'").Replace("CHR(34)", """")
        End If
        sql = "Select Data1 As Header3 From MstRegistry Where Key1='Header3' And [Section]='PatientBill' and ReportFormat=" & CrFormat
        adp = DataAdapter(sql)
        adp.Fill(ds, "Header3")
        If ds.Tables("Header3").Rows.Count > 0 Then
            If UserName.Trim() <> "" Then
                ds.Tables("Header3").Rows(0)("Header3") = ds.Tables("Header3").Rows(0)("Header3").Replace("[UserName]", UserName).replace("UserName", UserName)
            End If
            ds.Tables("Header3").Rows(0)("Header3") = ds.Tables("Header3").Rows(0)("Header3").Replace("CHR(39)", "'").Replace("CHR(34)", """")
        End If
        sql = "Select Data1 As Header4 From MstRegistry Where Key1='Header4' And [Section]='PatientBill' and ReportFormat=" & CrFormat
        adp = DataAdapter(sql)
        adp.Fill(ds, "Header4")
        If ds.Tables("Header4").Rows.Count > 0 Then
            If UserName.Trim() <> "" Then
                ds.Tables("Header4").Rows(0)("Header4") = ds.Tables("Header4").Rows(0)("Header4").Replace("[UserName]", UserName).replace("UserName", UserName)
            End If
            ds.Tables("Header4").Rows(0)("Header4") = ds.Tables("Header4").Rows(0)("Header4").Replace("CHR(39)", "'").Replace("CHR(34)", """")
        End If
        sql = "Select Data1 As Header5 From MstRegistry Where Key1='Header5' And [Section]='PatientBill' and ReportFormat=" & CrFormat
        adp = DataAdapter(sql)
        adp.Fill(ds, "Header5")
        If ds.Tables("Header5").Rows.Count > 0 Then
            If UserName.Trim <> "" Then
                ds.Tables("Header5").Rows(0)("Header5") = ds.Tables("Header5").Rows(0)("Header5").Replace("[UserName]", UserName).replace("UserName", UserName)
            End If
            ds.Tables("Header5").Rows(0)("Header5") = ds.Tables("Header5").Rows(0)("Header5").Replace("CHR(39)", "'").Replace("CHR(34)", """")
        End If

        ' Footers follow the header pattern. A missing registry row leaves that table empty, and
        ' no substitution happens when the user name is blank.
        sql = "Select Data1 As Footer1 From MstRegistry Where Key1='Footer1' And [section]='PatientBill' and ReportFormat=" & CrFormat
        adp = DataAdapter(sql)
        adp.Fill(ds, "Footer1")
        If ds.Tables("Footer1").Rows.Count > 0 Then
            If UserName.Trim <> "" Then
                ds.Tables("Footer1").Rows(0)("Footer1") = ds.Tables("Footer1").Rows(0)("Footer1").Replace("[UserName]", UserName).replace("UserName", UserName)
            End If
            ds.Tables("Footer1").Rows(0)("Footer1") = ds.Tables("Footer1").Rows(0)("Footer1").Replace("CHR(39)", "'").Replace("CHR(34)", """")
        End If

        sql = "Select Data1 As Footer2 From MstRegistry Where Key1='Footer2' And [Section]='PatientBill' and ReportFormat=" & CrFormat
        adp = DataAdapter(sql)
        adp.Fill(ds, "Footer2")
        If ds.Tables("Footer2").Rows.Count > 0 Then
            If UserName.Trim <> "" Then
                ds.Tables("Footer2").Rows(0)("Footer2") = ds.Tables("Footer2").Rows(0)("Footer2").Replace("[UserName]", UserName).replace("UserName", UserName)
            End If
            ds.Tables("Footer2").Rows(0)("Footer2") = ds.Tables("Footer2").Rows(0)("Footer2").Replace("CHR(39)", "'").Replace("CHR(34)", """")
        End If

        sql = "Select Data1 As Footer3 From MstRegistry Where Key1='Footer3' And [Section]='PatientBill' and ReportFormat=" & CrFormat
        adp = DataAdapter(sql)
        adp.Fill(ds, "Footer3")
        If ds.Tables("Footer3").Rows.Count > 0 Then
            If UserName.Trim <> "" Then
                ds.Tables("Footer3").Rows(0)("Footer3") = ds.Tables("Footer3").Rows(0)("Footer3").Replace("[UserName]", UserName).replace("UserName", UserName)
            End If
            ds.Tables("Footer3").Rows(0)("Footer3") = ds.Tables("Footer3").Rows(0)("Footer3").Replace("CHR(39)", "'").Replace("CHR(34)", """")
        End If

        sql = "Select Data1 As Footer4 From MstRegistry Where Key1='Footer4' And [Section]='PatientBill' and ReportFormat=" & CrFormat
        adp = DataAdapter(sql)
        adp.Fill(ds, "Footer4")
        If ds.Tables("Footer4").Rows.Count > 0 Then
            If UserName.Trim <> "" Then
                ds.Tables("Footer4").Rows(0)("Footer4") = ds.Tables("Footer4").Rows(0)("Footer4").Replace("[UserName]", UserName).replace("UserName", UserName)
            End If
            ds.Tables("Footer4").Rows(0)("Footer4") = ds.Tables("Footer4").Rows(0)("Footer4").Replace("CHR(39)", "'").Replace("CHR(34)", """")
        End If

        sql = "Select Data1 As Footer5 From MstRegistry Where Key1='Footer5' And [Section]='PatientBill' and ReportFormat=" & CrFormat
        adp = DataAdapter(sql)
        adp.Fill(ds, "Footer5")
        If ds.Tables("Footer5").Rows.Count > 0 Then
            If UserName.Trim <> "" Then
                ds.Tables("Footer5").Rows(0)("Footer5") = ds.Tables("Footer5").Rows(0)("Footer5").Replace("[UserName]", UserName).replace("UserName", UserName)
            End If
            ds.Tables("Footer5").Rows(0)("Footer5") = ds.Tables("Footer5").Rows(0)("Footer5").Replace("CHR(39)", "'").Replace("CHR(34)", """")
        End If

        Dim mrPageMargins As CrystalDecisions.Shared.PageMargins = New CrystalDecisions.Shared.PageMargins()
        Dim mrPaperSize As CrystalDecisions.Shared.PaperSize = Nothing
        ' PgSetting holds colon-separated Key|Value pairs. Top, Left, Right and Bottom values are
        ' multiplied by 10, so format 1's default Top|140 gives a top margin of 1400. Formats
        ' other than 1 and 2 with no stored setting keep an empty string, which matches no key, so
        ' all margins stay 0 from the new PageMargins. Each matched pair needs a value after the
        ' bar, since index 1 is read without a check.
        Dim PgSetting As String = Get_Setting("PatientBill", "PageSetting", "", 1, CrFormat, 0, 0, 0)
        If PgSetting = "" Then
            Select Case CrFormat
                Case 1 : PgSetting = "Top|140:Left|150:Right|150:Bottom|140"
                Case 2 : PgSetting = "Top|140:Left|50:Right|0:Bottom|50"
            End Select
        End If
        Dim Setting_Arr As String() = PgSetting.Split(":")
        Dim SettingValue_Arr As String()
        Dim SettingValue As String
        For i As Integer = 0 To Setting_Arr.Length - 1
            SettingValue_Arr = Setting_Arr(i).Split("|")
            SettingValue = SettingValue_Arr(0)
            If SettingValue = "Top" Then
                mrPageMargins.topMargin = Val(SettingValue_Arr(1)) * 10
            ElseIf SettingValue = "Left" Then
                mrPageMargins.leftMargin = Val(SettingValue_Arr(1)) * 10
            ElseIf SettingValue = "Right" Then
                mrPageMargins.rightMargin = Val(SettingValue_Arr(1)) * 10
            ElseIf SettingValue = "Bottom" Then
                mrPageMargins.bottomMargin = Val(SettingValue_Arr(1)) * 10
            ElseIf SettingValue = "Size" Then
                ' Size must be numeric; it is cast to the PaperSize enumeration member with that
                ' number. A non-numeric size is ignored.
                If IsNumeric(SettingValue_Arr(1)) Then
                    crReport.PrintOptions.PaperSize = CType(SettingValue_Arr(1), PaperSize)
                End If
            ElseIf SettingValue = "Orientation" Then
                ' Any orientation text other than Landscape or Portrait resets to the printer
                ' default.
                If SettingValue_Arr(1) = "Landscape" Then
                    crReport.PrintOptions.PaperOrientation = PaperOrientation.Landscape
                ElseIf SettingValue_Arr(1) = "Portrait" Then
                    crReport.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                Else
                    crReport.PrintOptions.PaperOrientation = PaperOrientation.DefaultPaperOrientation
                End If
            End If
        Next
        ' Margins are applied once, after all pairs are read, so the order of pairs in the setting
        ' does not matter.
        crReport.PrintOptions.ApplyPageMargins(mrPageMargins)

        ' Only the exact value 0 hides the three page-header sections; any other value, or no
        ' value, leaves them visible.
        Dim EnableSuppress As String = Get_Setting("PatientBill", "HeaderEnabled", "", 1, CrFormat, 0, 0, 0)
        If EnableSuppress = "0" Then
            crReport.ReportDefinition.Sections("Section2").SectionFormat.EnableSuppress = True
            crReport.ReportDefinition.Sections("PageHeaderSection1").SectionFormat.EnableSuppress = True
            crReport.ReportDefinition.Sections("PageHeaderSection2").SectionFormat.EnableSuppress = True
        End If
        ' These per-band switches work the other way: anything but 1, including no setting at all,
        ' suppresses the band. Headers 1 to 5 map to PageHeaderSection11 to 15, and footers 1 to 5
        ' map to DetailSection2 to 6.
        If Get_Setting("PatientBIll", "Header1Enabled", "", 1, CrFormat, 0, 0, 0) <> "1" Then crReport.ReportDefinition.Sections("PageHeaderSection11").SectionFormat.EnableSuppress = True
        If Get_Setting("PatientBIll", "Header2Enabled", "", 1, CrFormat, 0, 0, 0) <> "1" Then crReport.ReportDefinition.Sections("PageHeaderSection12").SectionFormat.EnableSuppress = True
        If Get_Setting("PatientBIll", "Header3Enabled", "", 1, CrFormat, 0, 0, 0) <> "1" Then crReport.ReportDefinition.Sections("PageHeaderSection13").SectionFormat.EnableSuppress = True
        If Get_Setting("PatientBIll", "Header4Enabled", "", 1, CrFormat, 0, 0, 0) <> "1" Then crReport.ReportDefinition.Sections("PageHeaderSection14").SectionFormat.EnableSuppress = True
        If Get_Setting("PatientBIll", "Header5Enabled", "", 1, CrFormat, 0, 0, 0) <> "1" Then crReport.ReportDefinition.Sections("PageHeaderSection15").SectionFormat.EnableSuppress = True
        If Get_Setting("PatientBIll", "Footer1Enabled", "", 1, CrFormat, 0, 0, 0) <> "1" Then crReport.ReportDefinition.Sections("DetailSection2").SectionFormat.EnableSuppress = True
        If Get_Setting("PatientBIll", "Footer2Enabled", "", 1, CrFormat, 0, 0, 0) <> "1" Then crReport.ReportDefinition.Sections("DetailSection3").SectionFormat.EnableSuppress = True
        If Get_Setting("PatientBIll", "Footer3Enabled", "", 1, CrFormat, 0, 0, 0) <> "1" Then crReport.ReportDefinition.Sections("DetailSection4").SectionFormat.EnableSuppress = True
        If Get_Setting("PatientBIll", "Footer4Enabled", "", 1, CrFormat, 0, 0, 0) <> "1" Then crReport.ReportDefinition.Sections("DetailSection5").SectionFormat.EnableSuppress = True
        If Get_Setting("PatientBIll", "Footer5Enabled", "", 1, CrFormat, 0, 0, 0) <> "1" Then crReport.ReportDefinition.Sections("DetailSection6").SectionFormat.EnableSuppress = True

        Dim sqlrptLabNo As String = Get_Setting("PatientBill", "PrefixLabNo", "", 1, CrFormat, 0, 0, 0)
        Dim Prefix = GetPrefix(sqlrptLabNo)
        Dim sqlLabNoSeries = IIf(Prefix.Length <= 0, "", Format(ds.Tables("Patient").Rows(0)("EntDate"), Prefix)) & GetSeprator(sqlrptLabNo) & Format(ds.Tables("Patient").Rows(0)("CaseNo"), GetLabNo(sqlrptLabNo))
        ' Formula fields receive the setting text wrapped in single quotes, so the report
        ' evaluates each one as a string constant.
        crReport.DataDefinition.FormulaFields("LabNoSeries").Text = "'" & Get_Setting("PatientBill", "PrefixLabNo", "", 1, CrFormat, 0, 0, 0) & "'"
        crReport.DataDefinition.FormulaFields("InvoiceNoSeries").Text = "'" & Get_Setting("Application", "InvoiceFormat", "", 1, 0, 0, 0, 0) & "'"
        crReport.DataDefinition.FormulaFields("PrintInvoice").Text = "'" & Get_Setting("Application", "InvoiceNo", "", 1, 0, 0, 0, 0) & "'"
        ' Binding comes last, after every table (Patient, LabDetail, TestGroup, Header1 to 5,
        ' Footer1 to 5) has been filled and edited, so the report sees the adjusted rows. crReport
        ' is left loaded and bound for the caller.
        crReport.SetDataSource(ds)

    End Sub

End Class
