' Builds and queues a lab-result text message for one patient. SendSms reads the patient's test
' rows, either limited to the categories in SelectiveCatagory or with biochemistry results merged
' in from the MstBioChemistry layout table. It turns those rows into a pipe-separated result
' string and gathers recipient numbers from the MstSMS settings and from the patient and doctor
' records. After the user confirms, it writes one pending row per number into TrnSMS.
' SelectiveCatagory is read and then cleared, so a selection serves one call only; SqlText and
' SqlNumber prepare values that are spliced into the SQL text.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Partial Public Class frmReport
    Inherits System.Windows.Forms.Form


#Region "SendSms"

    ''' <summary>
    ''' Takes a patient id and runs three stages: collect rows into the "Test" table, fold them into
    ''' the Status text, then choose recipients, confirm and record. The shared sql, adp and rd
    ''' members are overwritten along the way. Nothing is sent here; rows are only inserted or
    ''' updated in TrnSMS with status P.
    ''' </summary>
    Sub SendSms(ByVal PtIdSMS As Integer)
        Dim chkSMSNo1 As Boolean = False, chkSMSNo2 As Boolean = False, chkSMSNo3 As Boolean = False, chkPatient As Boolean = False, chkReferenceDoctor As Boolean = False
        Dim SMSNo1 As String = "", SMSNo2 As String = "", SMSNo3 As String = "", SMSNo1Name As String = "", SMSNo2Name As String = "", SMSNo3Name As String = ""
        Dim PatientMobile As String = "", DoctorMobile As String = ""
        Dim SMSNo As String = "", SMSText As String = ""
        Dim SMSResult As String = ""
        Dim SMSStatus As String
        Dim SMSNoName As String = "", Status As String = ""
        Dim CbioChemistry As Boolean = False, Where As String = ""
        ' With no category selection, a separate biochemistry pass is needed only if the patient
        ' has a top-level category row (TestGroupId 0, CatagoryId above 0) whose category is
        ' flagged BioChemistry 1 or -1.
        If SelectiveCatagory = "" Then
            sql = "Select Top 1 A.BioChemistry From MstCatagory A Left Outer Join TrnTestSub B On A.CatagoryId=B.CatagoryId Where (A.BioChemistry = -1 Or A.BioChemistry = 1) And B.CatagoryId>0 And B.TestGroupId=0 And B.PatientId=" & PtIdSMS
            ' The same query may run up to three times; the flag is set only when it returns a
            ' non-null value equal to True.
            If ExecuteScalar(sql) IsNot Nothing AndAlso Not IsDBNull(ExecuteScalar(sql)) AndAlso ExecuteScalar(sql) = True Then
                CbioChemistry = True
            End If
        Else
            ' The selection is a comma list of category ids pasted into an IN clause; the trailing
            ' And lets it sit in front of the fixed patient condition in the main query.
            Where = " TrnTestSub.CatagoryId In (" & SelectiveCatagory & ") And "
            ' A selection whose text contains 000000 switches on the biochemistry pass, even
            ' though no ordinary category carries that id.
            If SelectiveCatagory.Contains("000000") Then CbioChemistry = True
        End If
        ' When biochemistry is handled by its own pass, those categories are removed from the main
        ' query so they are not listed twice.
        If CbioChemistry Then
            Where &= " (MstCatagory.BioChemistry <> 1 and MstCatagory.BioChemistry <> -1) and "
        End If
        ' Picks only rows marked SendSMS=-1 for the patient, ordered by Sr. The column list and
        ' its order must match the two biochemistry queries below exactly, because their rows are
        ' later added to this table by position through ItemArray.
        sql = " SELECT " _
            & " TrnTest.PatientId, " _
            & " TrnTestSub.Sr, " _
            & " TrnTestSub.CatagoryId, " _
            & " TrnTestSub.TestGroupId, " _
            & " TrnTestSub.TestId, " _
            & " MstCatagory.PrintingName As CatagoryName, " _
            & " MstTest.PrintingName As TestName, " _
            & " MstTestGroup.PrintingName As TestGroupName, " _
            & " MstPatient.EntDate, " _
            & " MstPatient.CaseNo, " _
            & " MstPatient.PatientName, " _
            & " MstPatient.MobNo As PatientMobile, " _
            & " MstPatient.Age, " _
            & " MstPatient.Gender, " _
            & " MstPatient.AgeType, " _
            & " MstDoctor.DoctorName, " _
            & " MstDoctor.MobileNo, " _
            & " MstTest.SMSText As SMSText, " _
            & " MstTest.ResultSMSText, " _
            & " MstTest.IsSubGroup, " _
            & " MstTest.TValue, " _
            & " MstTest.NORT, " _
            & " TrnTestSub.Result " _
            & " FROM (((((TrnTest TrnTest INNER JOIN TrnTestSub TrnTestSub ON TrnTest.PatientId=TrnTestSub.PatientId) LEFT OUTER JOIN MstPatient MstPatient ON TrnTest.PatientId=MstPatient.PatientId) LEFT OUTER JOIN MstTest MstTest ON TrnTestSub.TestId=MstTest.TestId) LEFT OUTER JOIN MstCatagory MstCatagory ON TrnTestSub.CatagoryId=MstCatagory.CatagoryId) LEFT OUTER JOIN MstTestGroup MstTestGroup ON (TrnTestSub.TestGroupId=MstTestGroup.TestGroupId) AND (TrnTestSub.Revision=MstTestGroup.Revision)) LEFT OUTER JOIN MstDoctor MstDoctor ON MstPatient.DoctorId=MstDoctor.DoctorId " _
            & "Where " & Where & " TrnTest.PatientId = " & PtIdSMS & " And SendSMS=-1 Order By TrnTestSub.Sr"
        Where = ""
        adp = DataAdapter(sql)
        Dim ds As New DataSet
        ' The "Test" table is the single source for everything below: header fields come from its
        ' first row, and Status is built from all its rows.
        adp.Fill(ds, "Test")
        If CbioChemistry Then
            ' Reads the patient's own biochemistry results with no SendSMS filter; these rows only
            ' supply Result values keyed by TestId.
            sql = " SELECT " _
            & " TrnTest.PatientId, " _
            & " TrnTestSub.Sr, " _
            & " TrnTestSub.CatagoryId, " _
            & " TrnTestSub.TestGroupId, " _
            & " TrnTestSub.TestId, " _
            & " MstCatagory.PrintingName As CatagoryName, " _
            & " MstTest.PrintingName As TestName, " _
            & " MstTestGroup.PrintingName As TestGroupName, " _
            & " MstPatient.EntDate, " _
            & " MstPatient.CaseNo, " _
            & " MstPatient.PatientName, " _
            & " MstPatient.MobNo As PatientMobile, " _
            & " MstPatient.Age, " _
            & " MstPatient.Gender, " _
            & " MstPatient.AgeType, " _
            & " MstDoctor.DoctorName, " _
            & " MstDoctor.MobileNo, " _
            & " MstTest.SMSText As SMSText, " _
            & " MstTest.ResultSMSText, " _
            & " MstTest.IsSubGroup, " _
            & " MstTest.TValue, " _
            & " MstTest.NORT, " _
            & " TrnTestSub.Result " _
            & " FROM (((((TrnTest TrnTest INNER JOIN TrnTestSub TrnTestSub ON TrnTest.PatientId=TrnTestSub.PatientId) LEFT OUTER JOIN MstPatient MstPatient ON TrnTest.PatientId=MstPatient.PatientId) LEFT OUTER JOIN MstTest MstTest ON TrnTestSub.TestId=MstTest.TestId) LEFT OUTER JOIN MstCatagory MstCatagory ON TrnTestSub.CatagoryId=MstCatagory.CatagoryId) LEFT OUTER JOIN MstTestGroup MstTestGroup ON (TrnTestSub.TestGroupId=MstTestGroup.TestGroupId) AND (TrnTestSub.Revision=MstTestGroup.Revision)) LEFT OUTER JOIN MstDoctor MstDoctor ON MstPatient.DoctorId=MstDoctor.DoctorId " _
            & "Where (MstCatagory.BioChemistry=1 Or MstCatagory.BioChemistry=-1)and (MstTest.TestId>0) And TrnTest.PatientId = " & PtIdSMS & " Order By TrnTestSub.Sr"
            adp = DataAdapter(sql)
            adp.Fill(ds, "BioChemistry")

            ' Stamps every row of the MstBioChemistry layout table with this patient id, so the
            ' join on PatientId below returns the whole layout for this patient. The table is
            ' shared, so the last patient's id stays in it.
            ExecuteNonQuery("Update MstBioChemistry Set PatientId=" & PtIdSMS)
            ' Reads the biochemistry layout in its own Sr order, together with the Result already
            ' stored in the layout table.
            sql = " SELECT " _
                & " TrnTest.PatientId, " _
                & " MstBioChemistry.Sr, " _
                & " MstBioChemistry.CatagoryId, " _
                & " MstBioChemistry.TestGroupId, " _
                & " MstBioChemistry.TestId, " _
                & " MstCatagory.PrintingName As CatagoryName, " _
                & " MstTest.PrintingName As TestName, " _
                & " MstTestGroup.PrintingName As TestGroupName, " _
                & " MstPatient.EntDate, " _
                & " MstPatient.CaseNo, " _
                & " MstPatient.PatientName, " _
                & " MstPatient.MobNo As PatientMobile, " _
                & " MstPatient.Age, " _
                & " MstPatient.Gender, " _
                & " MstPatient.AgeType, " _
                & " MstDoctor.DoctorName, " _
                & " MstDoctor.MobileNo, " _
                & " MstTest.SMSText As SMSText, " _
                & " MstTest.ResultSMSText, " _
                & " MstTest.IsSubGroup, " _
                & " MstTest.TValue, " _
                & " MstTest.NORT, " _
                & " MstBioChemistry.Result " _
                & " FROM (((((TrnTest TrnTest INNER JOIN MstBioChemistry MstBioChemistry ON TrnTest.PatientId=MstBioChemistry.PatientId) LEFT OUTER JOIN MstPatient MstPatient ON TrnTest.PatientId=MstPatient.PatientId) LEFT OUTER JOIN MstTest MstTest ON MstBioChemistry.TestId=MstTest.TestId) LEFT OUTER JOIN MstCatagory MstCatagory ON MstBioChemistry.CatagoryId=MstCatagory.CatagoryId) LEFT OUTER JOIN MstTestGroup MstTestGroup ON (MstBioChemistry.TestGroupId=MstTestGroup.TestGroupId) AND (MstBioChemistry.Revision=MstTestGroup.Revision)) LEFT OUTER JOIN MstDoctor MstDoctor ON MstPatient.DoctorId=MstDoctor.DoctorId " _
                & "Where MstBioChemistry.TestId>0  Order By MstBioChemistry.Sr"
            adp = DataAdapter(sql)
            adp.Fill(ds, "MstBioChemistry")

            ' For each patient result, the first layout row with the same TestId takes its Result.
            ' Layout rows with no matching result keep whatever Result the layout table held.
            For BCRow As Integer = 0 To ds.Tables("BioChemistry").Rows.Count - 1
                For RowNo As Integer = 0 To ds.Tables("MstBioChemistry").Rows.Count - 1
                    Dim BCItem = ds.Tables("MstBioChemistry").Rows(RowNo)
                    If BCItem("TestId") = ds.Tables("BioChemistry").Rows(BCRow)("TestId") Then
                        ds.Tables("MstBioChemistry").Rows(RowNo)("Result") = ds.Tables("BioChemistry").Rows(BCRow)("Result")
                        Exit For
                    End If
                Next
            Next

            ' Layout rows are appended after every main row, so biochemistry lines always come
            ' last in the message, whatever their Sr.
            For Each BCItem As DataRow In ds.Tables("MstBioChemistry").Rows
                ds.Tables("Test").Rows.Add(BCItem.ItemArray)
            Next

        End If
        ' Clears the one-shot category selection before the "content not found" exit below, so the
        ' next call starts unfiltered either way.
        SelectiveCatagory = ""

        Dim CaseNo As String = "", EntDate As String = "", PatientName As String = "", Gender As String = "", Age As Integer = 0, AgeType As String = "", CatagoryWise As Boolean = True
        ' The header fields come from the first row only; every row carries the same patient
        ' columns through the joins.
        If ds.Tables("Test").Rows.Count > 0 Then
            With ds.Tables("Test").Rows(0)
                CaseNo = .Item("CaseNo")
                EntDate = .Item("EntDate")
                PatientName = .Item("PatientName")
                Gender = .Item("Gender")
                Age = .Item("Age")
                AgeType = .Item("AgeType")
            End With
        Else
            ' With no rows there is nothing to send, so the routine stops before reading settings
            ' or touching TrnSMS.
            MsgBox("SMS Content Not Found ! ! ! ")
            Exit Sub
        End If

        Status = ""
        SMSNoName = ""
        SMSResult = ""
        Dim CatagoryId As Integer = 0
        If ds.Tables("Test").Rows.Count > 0 Then
            ' Seeds the category tracker with the first row's category, so no break marker is
            ' written before the first line.
            CatagoryId = ds.Tables("Test").Rows(0).Item("CatagoryId")
        End If
        Dim SMSNoSr As Integer = 0
        ' Status collects one entry per printable row, joined by "|". A category header adds "
        ' Name " and a group header adds " Name ". A test with a result adds "Label-Result".
        ' Chr(255) marks a category change.
        For SMSNoSr = 0 To ds.Tables("Test").Rows.Count - 1

            With ds.Tables("Test").Rows(SMSNoSr)
                If CatagoryWise Then
                    ' A category change on the last row adds no marker. The marker is appended
                    ' with no separator. Example: Status "A-1" followed by a row of a new category
                    ' named Urine gives "A-1ÿ| Urine ", where ÿ is Chr(255).
                    If Not SMSNoSr = ds.Tables("Test").Rows.Count - 1 Then
                        If CatagoryId <> ds.Tables("Test").Rows(SMSNoSr).Item("CatagoryId") Then
                            Status &= Chr(255)
                            CatagoryId = ds.Tables("Test").Rows(SMSNoSr).Item("CatagoryId")
                        End If
                    End If
                End If
                ' A row with neither a test nor a group is a category header; one with an empty
                ' name is skipped.
                If .Item("TestId") = 0 AndAlso .Item("TestGroupId") = 0 Then
                    If .Item("CatagoryName") = "" Then
                        Continue For
                    Else
                        SMSNoName = " " & .Item("CatagoryName") & " "
                        If Status = "" Then
                            Status = SMSNoName
                        Else
                            Status &= "|" & SMSNoName
                        End If
                    End If

                ' A row with a group but no test is a group header, handled like a category
                ' header.
                ElseIf .Item("TestId") = 0 Then
                    If .Item("TestGroupName") = "" Then
                        Continue For
                    Else
                        SMSNoName = " " & .Item("TestGroupName") & " "
                        If Status = "" Then
                            Status = SMSNoName
                        Else
                            Status &= "|" & SMSNoName
                        End If
                    End If

                ElseIf IsDBNull(.Item("Result")) OrElse Trim(.Item("Result")) = "" Then
                    ' Tests without a result, null or blank after trimming, are left out of the
                    ' message entirely.
                    Continue For
                ElseIf Not IsDBNull(.Item("SMSText")) AndAlso .Item("SMSText") <> "" Then
                    ' The test's SMSText is its label, and the raw Result is used unless the text
                    ' mapping below replaces it.
                    SMSNoName = .Item("SMSText")
                    SMSResult = .Item("Result")
                    Dim j As Integer = -1
                    If .Item("NORT") = "T" Then
                        Dim ResultSMSText() As String = .Item("ResultSMSText").ToString().Split(vbLf)
                        Dim ResultTValue() As String = .Item("Tvalue").ToString().Split(vbLf)
                        For TIndex As Integer = 0 To ResultTValue.Length - 1
                            ' Splitting on LF leaves a trailing CR on CRLF lines; splitting again
                            ' on CR and taking the first piece removes it before the comparison.
                            Dim Tstring() As String = ResultTValue(TIndex).Split(vbCr)
                            If Tstring(0) = SMSResult Then
                                j = TIndex
                                Exit For
                            End If
                        Next
                        ' The mapped text is used only if a line matched, the wording file has
                        ' that many lines, and the line is not blank; otherwise the raw result
                        ' stays.
                        If j > -1 AndAlso j <= ResultSMSText.Length - 1 AndAlso ResultSMSText(j).Trim.Length > 0 Then
                            SMSResult = ResultSMSText(j).ToString
                        End If
                    End If
                    ' The first entry starts Status with no leading "|", so the split logic below
                    ' never sees an empty first segment.
                    If Status = "" Then
                        Status = SMSNoName & "-" & SMSResult
                    Else
                        Status &= "|" & SMSNoName & "-" & SMSResult
                    End If
                Else
                    ' Tests whose SMSText is null or empty go through the same mapping and
                    ' appending, using SMSText as it stands for the label.
                    SMSNoName = .Item("SMSText")
                    SMSResult = .Item("Result")
                    Dim j As Integer = -1
                    If .Item("NORT") = "T" Then
                        Dim ResultSMSText() As String = .Item("ResultSMSText").ToString().Split(vbLf)
                        Dim ResultTValue() As String = .Item("Tvalue").ToString().Split(vbLf)
                        For TIndex As Integer = 0 To ResultTValue.Length - 1
                            Dim Tstring() As String = ResultTValue(TIndex).Split(vbCr)
                            If Tstring(0) = SMSResult Then
                                j = TIndex
                                Exit For
                            End If
                        Next
                        If j > -1 AndAlso j <= ResultSMSText.Length - 1 AndAlso ResultSMSText(j).Trim.Length > 0 Then
                            SMSResult = ResultSMSText(j).ToString
                        End If
                    End If
                    If Status = "" Then
                        Status = SMSNoName & "-" & SMSResult
                    Else
                        Status &= "|" & SMSNoName & "-" & SMSResult
                    End If
                End If
            End With
        Next

        ' Reads recipient settings from the first MstSMS row: three fixed numbers, each with a
        ' display name and an on/off flag, and flags for the patient and the referring doctor.
        ' With no row, all flags stay False.
        rd = ExecuteReader("Select Top 1 * From MstSMS")
        If rd.Read Then
            chkSMSNo1 = rd.Item("ChkSMSNo1")
            chkSMSNo2 = rd.Item("ChkSMSNo2")
            chkSMSNo3 = rd.Item("ChkSMSNo3")
            chkPatient = rd.Item("ChkPatient")
            chkReferenceDoctor = rd.Item("ChkReferenceDoctor")
            SMSNo1 = rd.Item("SMSNo1")
            SMSNo2 = rd.Item("SMSNo2")
            SMSNo3 = rd.Item("SMSNo3")
            SMSNo1Name = rd.Item("SMSNo1Name")
            SMSNo2Name = rd.Item("SMSNo2Name")
            SMSNo3Name = rd.Item("SMSNo3Name")
        End If

        '*****************MOBILE SECTION START**************
        SMSStatus = ""
        ' SMSNo gathers numbers joined by commas, and SMSText gathers the matching display names
        ' joined by commas; SMSText is reused here for names, not message text.
        SMSNo = ""
        SMSText = ""
        ' SendToCount counts one message per number piece and later multiplies the number of
        ' message parts shown to the user.
        Dim SendToCount As Integer = 0
        ' A source holding several numbers repeats its name once per piece. Example: SMSNo1
        ' "111,222" with name "Lab" gives SMSNo "111,222", names "Lab,Lab" and SendToCount 2.
        If chkSMSNo1 AndAlso SMSNo1 <> "" Then
            If SMSNo = "" Then
                SMSNo = SMSNo1.Trim
                If SMSNo1.Trim.Contains(",") OrElse SMSNo1.Trim.Contains(";") Then
                    Dim Temp As String = ""
                    ' Pieces are counted on tab, comma or semicolon, but the numbers are added to
                    ' SMSNo as typed, separators included.
                    For i As Integer = 0 To SMSNo1.Trim.Split(ControlChars.Tab, ","c, ";"c).Length - 1
                        If Temp = "" Then
                            Temp = SMSNo1Name.Trim
                            SendToCount += 1
                        Else
                            Temp &= "," & SMSNo1Name.Trim
                            SendToCount += 1
                        End If
                    Next
                    SMSText = SMSText.Trim & Temp
                Else
                    SMSText = SMSText.Trim & SMSNo1Name.Trim
                    SendToCount += 1
                End If
            Else
                ' When numbers are already present, each new entry is prefixed with a comma so the
                ' number list and the name list keep growing in step.
                SMSNo &= "," & SMSNo1.Trim
                If SMSNo1.Trim.Contains(",") OrElse SMSNo1.Trim.Contains(";") Then
                    Dim Temp As String = ""
                    For i As Integer = 0 To SMSNo1.Trim.Split(ControlChars.Tab, ","c, ";"c).Length - 1
                        Temp &= "," & SMSNo1Name.Trim
                        SendToCount += 1
                    Next
                    SMSText = SMSText.Trim & Temp
                Else
                    SMSText = SMSText.Trim & "," & SMSNo1Name.Trim
                    SendToCount += 1
                End If
            End If
        End If

        ' The second configured number follows the same pattern as the first.
        If chkSMSNo2 AndAlso SMSNo2 <> "" Then
            If SMSNo = "" Then
                SMSNo = SMSNo2.Trim
                If SMSNo2.Trim.Contains(",") OrElse SMSNo2.Trim.Contains(";") Then
                    Dim Temp As String = ""
                    For i As Integer = 0 To SMSNo2.Trim.Split(ControlChars.Tab, ","c, ";"c).Length - 1
                        If Temp = "" Then
                            Temp = SMSNo2Name.Trim
                            SendToCount += 1
                        Else
                            Temp &= "," & SMSNo2Name.Trim
                            SendToCount += 1
                        End If
                    Next
                    SMSText = SMSText.Trim & Temp
                Else
                    SMSText = SMSText.Trim & SMSNo2Name.Trim
                    SendToCount += 1
                End If
            Else
                SMSNo &= "," & SMSNo2.Trim
                If SMSNo2.Trim.Contains(",") OrElse SMSNo2.Trim.Contains(";") Then
                    Dim Temp As String = ""
                    For i As Integer = 0 To SMSNo2.Trim.Split(ControlChars.Tab, ","c, ";"c).Length - 1
                        Temp &= "," & SMSNo2Name.Trim
                        SendToCount += 1
                    Next
                    SMSText = SMSText.Trim & Temp
                Else
                    SMSText = SMSText.Trim & "," & SMSNo2Name.Trim
                    SendToCount += 1
                End If
            End If
        End If

        ' The third configured number follows the same pattern.
        If chkSMSNo3 AndAlso SMSNo3 <> "" Then
            If SMSNo = "" Then
                SMSNo = SMSNo3.Trim
                If SMSNo3.Trim.Contains(",") OrElse SMSNo3.Trim.Contains(";") Then
                    Dim Temp As String = ""
                    For i As Integer = 0 To SMSNo3.Trim.Split(ControlChars.Tab, ","c, ";"c).Length - 1
                        If Temp = "" Then
                            Temp = SMSNo3Name.Trim
                            SendToCount += 1
                        Else
                            Temp &= "," & SMSNo3Name.Trim
                            SendToCount += 1
                        End If
                    Next
                    SMSText = SMSText.Trim & Temp
                Else
                    SMSText = SMSText.Trim & SMSNo3Name.Trim
                    SendToCount += 1
                End If
            Else
                SMSNo &= "," & SMSNo3.Trim
                If SMSNo3.Trim.Contains(",") OrElse SMSNo3.Trim.Contains(";") Then
                    Dim Temp As String = ""
                    For i As Integer = 0 To SMSNo3.Trim.Split(ControlChars.Tab, ","c, ";"c).Length - 1
                        Temp &= "," & SMSNo3Name.Trim
                        SendToCount += 1
                    Next
                    SMSText = SMSText.Trim & Temp
                Else
                    SMSText = SMSText.Trim & "," & SMSNo3Name.Trim
                    SendToCount += 1
                End If
            End If
        End If

        ' The patient's number comes from the first row; the patient's name is repeated for each
        ' number piece.
        PatientMobile = ds.Tables("Test").Rows(0).Item("PatientMobile")
        If chkPatient AndAlso PatientMobile <> "" Then
            If SMSNo = "" Then
                SMSNo = PatientMobile.Trim
                If PatientMobile.Trim.Contains(",") OrElse PatientMobile.Trim.Contains(";") Then
                    Dim Temp As String = ""
                    For i As Integer = 0 To PatientMobile.Trim.Split(ControlChars.Tab, ","c, ";"c).Length - 1
                        If Temp = "" Then
                            Temp = ds.Tables("Test").Rows(0).Item("PatientName")
                            SendToCount += 1
                        Else
                            Temp = Temp + "," + ds.Tables("Test").Rows(0).Item("PatientName")
                            SendToCount += 1
                        End If
                    Next
                    SMSText = SMSText.Trim & Temp
                Else
                    SMSText = SMSText.Trim + ds.Tables("Test").Rows(0).Item("PatientName")
                    SendToCount += 1
                End If
            Else
                SMSNo = SMSNo + "," & PatientMobile.Trim
                If PatientMobile.Trim.Contains(",") OrElse PatientMobile.Trim.Contains(";") Then
                    Dim Temp As String = ""
                    For i As Integer = 0 To PatientMobile.Trim.Split(ControlChars.Tab, ","c, ";"c).Length - 1
                        Temp = Temp + "," + ds.Tables("Test").Rows(0).Item("PatientName")
                        SendToCount += 1
                    Next
                    SMSText = SMSText.Trim & Temp
                Else
                    SMSText = SMSText.Trim & "," & ds.Tables("Test").Rows(0).Item("PatientName")
                    SendToCount += 1
                End If
            End If
        End If

        ' The referring doctor's number and name come from the first row's MstDoctor columns, with
        ' the same splitting rules.
        DoctorMobile = ds.Tables("Test").Rows(0).Item("MobileNo")
        If chkReferenceDoctor AndAlso DoctorMobile <> "" Then
            If SMSNo = "" Then
                SMSNo = DoctorMobile.Trim
                If DoctorMobile.Trim.Contains(",") OrElse DoctorMobile.Trim.Contains(";") Then
                    Dim Temp As String = ""
                    For i As Integer = 0 To DoctorMobile.Trim.Split(ControlChars.Tab, ","c, ";"c).Length - 1
                        If Temp = "" Then
                            Temp = ds.Tables("Test").Rows(0).Item("DoctorName")
                            SendToCount += 1
                        Else
                            Temp = Temp + "," + ds.Tables("Test").Rows(0).Item("DoctorName")
                            SendToCount += 1
                        End If
                    Next
                    SMSText = SMSText.Trim & Temp
                Else
                    SMSText = SMSText.Trim + ds.Tables("Test").Rows(0).Item("DoctorName")
                    SendToCount += 1
                End If
            Else
                SMSNo = SMSNo + "," & DoctorMobile.Trim
                If DoctorMobile.Trim.Contains(",") OrElse DoctorMobile.Trim.Contains(";") Then
                    Dim Temp As String = ""
                    For i As Integer = 0 To DoctorMobile.Trim.Split(ControlChars.Tab, ","c, ";"c).Length - 1
                        Temp = Temp + "," + ds.Tables("Test").Rows(0).Item("DoctorName")
                        SendToCount += 1
                    Next
                    SMSText = SMSText.Trim & Temp
                Else
                    SMSText = SMSText.Trim & "," & ds.Tables("Test").Rows(0).Item("DoctorName")
                    SendToCount += 1
                End If
            End If
        End If
        '*****************Mobile SECTION END******************

        '******************SMS SECTION START*************
        Dim SMS As String = ""
        ' Each header field is included when its setting is missing, empty or "1"; any other value
        ' leaves it out. Included fields are joined by CR in the fixed order case number, date,
        ' name, gender, age, age type.
        Dim WhatToDo As String = Get_Setting("SMSSetting", "LabNo", "", 1, 0, 0, 0, 0)
        If WhatToDo Is Nothing OrElse WhatToDo = "" OrElse WhatToDo = "1" Then
            If SMS = "" Then
                SMS = CaseNo
            Else
                SMS &= vbCr & CaseNo
            End If
        End If
        ' The entry date text is converted with CDate under the current culture, then formatted
        ' with the configured DateFormat.
        Dim DateFormat As String = Get_Setting("SMSSetting", "DateFormat", "", 1, 0, 0, 0, 0) : WhatToDo = Get_Setting("SMSSetting", "Date", "", 1, 0, 0, 0, 0)
        If WhatToDo Is Nothing OrElse WhatToDo = "" OrElse WhatToDo = "1" Then
            If SMS = "" Then
                SMS = Format(CDate(EntDate), DateFormat)
            Else
                SMS &= vbCr & Format(CDate(EntDate), DateFormat)
            End If
        End If
        WhatToDo = Get_Setting("SMSSetting", "PatientName", "", 1, 0, 0, 0, 0)
        If WhatToDo Is Nothing OrElse WhatToDo = "" OrElse WhatToDo = "1" Then
            If SMS = "" Then
                SMS = PatientName
            Else
                SMS &= vbCr & PatientName
            End If
        End If
        WhatToDo = Get_Setting("SMSSetting", "Gender", "", 1, 0, 0, 0, 0)
        If WhatToDo Is Nothing OrElse WhatToDo = "" OrElse WhatToDo = "1" Then
            If SMS = "" Then
                SMS = Gender
            Else
                SMS &= vbCr & Gender
            End If
        End If
        WhatToDo = Get_Setting("SMSSetting", "Age", "", 1, 0, 0, 0, 0)
        If WhatToDo Is Nothing OrElse WhatToDo = "" OrElse WhatToDo = "1" Then
            If SMS = "" Then
                ' Age is an Integer here, so it is written as its digits.
                SMS = Age
            Else
                SMS &= vbCr & Age
            End If
        End If
        WhatToDo = Get_Setting("SMSSetting", "AgeType", "", 1, 0, 0, 0, 0)
        If WhatToDo Is Nothing OrElse WhatToDo = "" OrElse WhatToDo = "1" Then
            If SMS = "" Then
                SMS = AgeType
            Else
                SMS &= vbCr & AgeType
            End If
        End If

        ' Without any recipient nothing is shown or stored, apart from the clipboard being left
        ' untouched.
        If SendToCount > 0 Then
            ' SMSSize is the configured maximum length of one message part, in characters.
            Dim SMSSize As Integer = Get_Setting("SMSSetting", "SMSSize", "", 1, 0, 0, 0, 0)
            Dim TotalSMS As String = SMS & vbCr & Status
            Dim SplitSMS As String = ""
            Dim Loop_count As Integer = 0, LastIndex As Integer = 0
            Loop_count = 1
            ' Cuts the text into parts of at most SMSSize characters, repeating the header in each
            ' part, and counts them. Example: SMSSize 20 and text "H", CR, "A-1|B-2|C-3|D-4|E-5"
            ' (21 characters): the last "|" in the first 20 characters is at 17, the remainder
            ' becomes "H", CR, "E-5", and Loop_count ends at 2.
            Do While SMSSize < TotalSMS.Length
                LastIndex = TotalSMS.ToString.Substring(0, SMSSize).LastIndexOf("|") : Dim LastIndex1 As Integer = TotalSMS.ToString.Substring(0, SMSSize).IndexOf(Chr(255))
                ' If a category marker lies in the window before the last "|", and not at position
                ' 0, the cut moves to the marker so a new category starts a new part.
                If LastIndex > LastIndex1 AndAlso LastIndex1 > 0 Then LastIndex = LastIndex1
                ' The character at the cut, "|" or the marker, is dropped, and the header is put
                ' back in front of the remainder.
                SplitSMS = TotalSMS.ToString.Substring(0, LastIndex) : TotalSMS = SMS & vbCr & TotalSMS.Substring(LastIndex + 1) : Loop_count += 1
            Loop
            SplitSMS = TotalSMS
            Dim SendMessage As String = ""
            ' The total shown to the user is recipients times parts, e.g. 3 numbers and 2 parts
            ' give 6.
            Dim TotalSMSsend As Integer = SendToCount * Loop_count
            ' Copies a readable form to the clipboard: numbers, header, then each Status entry on
            ' its own line, with category breaks shown as a "***" line.
            Dim Alldata As String = SMSNo & vbCr & SMS & vbCr & Status.Replace("|", vbCr).Replace(Chr(255), vbCr & "***") & vbCr
            Clipboard.SetText(Alldata)
            ' Nothing is written to TrnSMS unless the user answers Yes to this preview.
            If MessageBox.Show(SMSNo & vbCr & SMS & vbCr & Status.Replace("|", vbCr).Replace(Chr(255), vbCr & "***") & vbCr & "Total SMS : " & TotalSMSsend, "Want to Release SMS ? ", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' Numbers and names are paired by index after splitting both lists on commas.
                Dim MobileNo() As String = SMSNo.Split(",")
                Dim SendTo() As String = SMSText.Split(",")
                For i As Integer = 0 To UBound(MobileNo)
                    ' Looks up the latest TrnSMS row for this number, case number and entry date;
                    ' the date is written as a #yyyy/MM/dd# literal, and the case number must
                    ' parse as a number.
                    SMSStatus = ExecuteScalar("Select Top 1 SMSStatus From TrnSMS Where MobNo='" & SqlText(MobileNo(i)) & "' and CaseNo=" & SqlNumber(CaseNo) & " and EntDate=#" & OurDateFormat(CDate(EntDate), "yyyy/MM/dd") & "# Order By AutoNo Desc")
                    Dim Answer As MsgBoxResult = vbNo
                    Dim Action As String = ""
                    ' P means released but not yet sent: the user may refresh it in place. S means
                    ' already sent: the user may add a new row to resend. Any other value,
                    ' including no row at all, means a first release.
                    If SMSStatus = "P" Then
                        Answer = MsgBox("SMS Released But Pending to Send Mobile No. " & MobileNo(i) & " Update It ? ", MsgBoxStyle.YesNo)
                        If Answer = vbYes Then Action = "U" Else Action = ""
                    ElseIf SMSStatus = "S" Then
                        Answer = MsgBox("SMS Sent To Mobile No. " & MobileNo(i) & " Resend Again ? ", MsgBoxStyle.YesNo)
                        If Answer = vbYes Then Action = "R" Else Action = ""
                    Else
                        Action = "I"
                    End If
                    ' A No answer skips this number only; the others are still processed.
                    If Action = "" Then
                        Continue For
                    ElseIf Action = "R" OrElse Action = "I" Then
                        ' A new row stores the raw Status, with its "|" and Chr(255) separators,
                        ' as the message text, with status P and PartSend 0.
                        sql = " Insert Into TrnSMS (MobNo,SendTo,CaseNo,EntDate,PatientName,Gender,Age,AgeType,SMSText,SMSStatus,ReleaseDateTime,PartSend) Values('" & SqlText(MobileNo(i)) & "','" & SqlText(SendTo(i)) & "','" & SqlText(CaseNo) & "','" & SqlText(EntDate) & "','" & SqlText(PatientName) & "','" & SqlText(Gender) & "'," & Age & ",'" & SqlText(AgeType) & "','" & SqlText(Status) & "','P',Now(),0); "
                        ExecuteNonQuery(sql)
                        If SendMessage = "" Then SendMessage = MobileNo(i) Else SendMessage &= "," & MobileNo(i)
                    ElseIf Action = "U" Then
                        ' The update refreshes every TrnSMS row for this number, case and date,
                        ' not only the latest one, and puts them back to pending.
                        sql = " Update TrnSMS Set SendTo ='" & SqlText(SendTo(i)) & "',PatientName='" & SqlText(PatientName) & "',Gender='" & SqlText(Gender) & "',Age=" & Age & ",AgeType='" & SqlText(AgeType) & "',SMSText='" & SqlText(Status) & "',SMSStatus='P',ReleaseDateTime=Now(),PartSend=0 Where MobNo='" & SqlText(MobileNo(i)) & "' and CaseNo=" & SqlNumber(CaseNo) & " and EntDate=#" & OurDateFormat(CDate(EntDate), "yyyy/MM/dd") & "#"
                        ExecuteNonQuery(sql)
                        If SendMessage = "" Then SendMessage = MobileNo(i) Else SendMessage &= "," & MobileNo(i)
                    End If
                Next
                ' If every number was skipped, the routine ends with no message; otherwise it
                ' lists the released numbers.
                If SendMessage = "" Then Exit Sub Else MsgBox("SMS Released to " & SendMessage)
            Else
                MsgBox("SMS Not Released ....")
            End If
        Else
            ' Reached when no enabled source gave a number, so SendToCount stayed 0.
            MsgBox("Mobile No. Not Found to Send SMS !!! ")
        End If
        '******************SMS SECTION END****************
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; for example
    ''' Lab's becomes Lab''s.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' Parses the trimmed text as a decimal with invariant culture, then writes it back in
    ''' invariant form, so " 00123 " becomes 123. Text that is not a number makes Decimal.Parse
    ''' throw a FormatException.
    ''' </summary>
    Private Function SqlNumber(ByVal Value As String) As String
        Return Decimal.Parse(Value.Trim, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

#End Region


End Class
