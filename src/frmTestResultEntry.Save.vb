Imports System.Data.OleDb
Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Writes the form's record through CmdCommit, chosen by lblmode. "DEL" removes the patient's
    ''' rows from six tables. Any other mode first creates the patient when txtId reads "New", then
    ''' writes the patient details, test results and charges as AskForPatientSave and
    ''' AskForResultSave allow. Every statement is built as text and run one at a time on the same
    ''' command, so CmdCommit must already have a usable connection. The row counts put into i are
    ''' never checked.
    ''' </summary>
    Private Sub Save()
        Dim i As Integer
        If lblmode.Text = "DEL" Then

            ' Val turns non-numeric id text into 0, so these deletes then target PatientId 0. The
            ' tables are cleared in this order: TrnTest, TrnTestSub, MstPatient, MstPrint,
            ' MstInvoice, TrnCharges.
            CmdCommit.CommandText = "Delete from TrnTest where PatientId=" & Val(txtId.Text)
            i = CmdCommit.ExecuteNonQuery
            CmdCommit.CommandText = "Delete from TrnTestSub where PatientId=" & Val(txtId.Text)
            i = CmdCommit.ExecuteNonQuery
            CmdCommit.CommandText = "Delete from MstPatient where PatientId=" & Val(txtId.Text)
            i = CmdCommit.ExecuteNonQuery
            CmdCommit.CommandText = "Delete from MstPrint where PatientId=" & Val(txtId.Text)
            i = CmdCommit.ExecuteNonQuery
            CmdCommit.CommandText = "Delete from MstInvoice where PatientId=" & Val(txtId.Text)
            i = CmdCommit.ExecuteNonQuery
            CmdCommit.CommandText = "Delete From TrnCharges Where PatientId=" & Val(txtId.Text)
            i = CmdCommit.ExecuteNonQuery

            ' The log row places txtId.Text into the SQL as written, not through Val, so the id
            ' must be plain digits for the statement to parse. Status 'D' marks the delete.
            CmdCommit.CommandText = "Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) Values ('Patient'," & txtId.Text & "," & UserCode & ",'D',NOW())"
            i = CmdCommit.ExecuteNonQuery
        Else

            ' A new entry takes its id from Get_Id on MstPatient.PatientId and writes it back into
            ' txtId, so every later statement in this call uses the new number.
            If txtId.Text = "New" Then
                txtId.Text = Get_Id("MstPatient", "PatientId")
                ' A bare MstPatient row and a bare TrnTest row are inserted first, each logged
                ' with status 'N' (as 'Patient' and then 'Report'), so the updates further down
                ' have rows to change.
                CmdCommit.CommandText = "Insert Into MstPatient (PatientId) Values (" & txtId.Text & ")"
                i = CmdCommit.ExecuteNonQuery
                CmdCommit.CommandText = "Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) Values ('Patient'," & txtId.Text & "," & UserCode & ",'N',NOW())"
                i = CmdCommit.ExecuteNonQuery

                CmdCommit.CommandText = "Insert Into TrnTest (PatientId) Values (" & txtId.Text & ")"
                i = CmdCommit.ExecuteNonQuery
                CmdCommit.CommandText = "Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) Values ('Report'," & txtId.Text & "," & UserCode & ",'N',NOW())"
                i = CmdCommit.ExecuteNonQuery
                ' Both the patient-entry and result-entry user and time are stamped at creation.
                ' Later saves refresh PUserId/PEntryTime and RUserId/REntryTime separately, each
                ' under its own flag.
                CmdCommit.CommandText = "Update MstPatient Set PUserId=" & UserCode & ",PEntryTime=Now(),RUserId=" & UserCode & ",REntryTime=Now() Where PatientId = " & txtId.Text
                i = CmdCommit.ExecuteNonQuery
            End If


            If AskForPatientSave = True Then
                ' Each combo selection maps to a one-letter code, and an item not listed keeps the
                ' default from its Dim. For example, any gender other than "Male" or "Female" is
                ' stored as "C", and an unlisted age type as "Y".
                Dim AgeType As String = "Y"
                Select Case cmbAgeType.SelectedItem
                    Case "Year"
                        AgeType = "Y"
                    Case "Month"
                        AgeType = "M"
                    Case "Day"
                        AgeType = "D"
                    Case "New Born"
                        AgeType = "N"
                End Select
                Dim Gender As String = "C"
                Select Case cmbGender.SelectedItem
                    Case "Male"
                        Gender = "M"
                    Case "Female"
                        Gender = "F"
                End Select
                Dim CollType As String = "C"
                ' Collection type is chosen by index, not text: 0 gives "C", 1 gives "R", and
                ' anything else, including -1 for no selection, stays "C".
                Select Case cmbCollectionType.SelectedIndex
                    Case 0
                        CollType = "C"
                    Case 1
                        CollType = "R"
                End Select
                ' PatientType and CostOn are never reassigned, so every save writes "O" and "I".
                Dim PatientType As String = "O"
                Dim CostOn As String = "I"
                Dim ChargeType As String = "P"
                Select Case cmbChargeType.SelectedItem
                    Case "Patient Charge"
                        ChargeType = "P"
                    Case "Lab Charge"
                        ChargeType = "L"
                    Case "F.O.C."
                        ChargeType = "F"
                    Case "Urgent Charge"
                        ChargeType = "U"
                End Select
                ' DoctorId stays 0 when the box is blank or no MstDoctor row has exactly that
                ' name. Apostrophes are doubled so they match as literals. The scalar query runs
                ' twice: once to test for Nothing and once to read the id.
                Dim DoctorId As Integer
                If txtDoctor.Text.Trim = "" Then
                Else
                    sql = "Select DoctorId From MstDoctor Where DoctorName='" & Replace(txtDoctor.Text, "'", "''") & "'"
                    If ExecuteScalar(sql) Is Nothing = False Then
                        DoctorId = ExecuteScalar(sql)
                    End If
                End If
                Dim Doctor1NewAdded As Boolean = False
                ' A typed name with no match gets a new MstDoctor row with reference type 'D',
                ' blank details, zero commission and IsActive '1'. A free-typed name therefore
                ' becomes a doctor record.
                If txtDoctor.Text.Trim = "" Or DoctorId > 0 Then
                Else
                    DoctorId = Get_Id("MstDoctor", "DoctorId")
                    Doctor1NewAdded = True
                    CmdCommit.CommandText = "Insert Into MstDoctor (DoctorId,DoctorName,ReferenceType,Degree,Speciality, Address,MobileNo,PhoneHome,ClinicName,ClinicAddress,ClinicPhone,Fax,Email, Remarks,Commission, OnlineDoctorId,IsActive)  values (" & DoctorId & ",'" & Replace(txtDoctor.Text, "'", "''") & "','D','','','','','','','','','','','',0,'','1')"
                    i = CmdCommit.ExecuteNonQuery()
                End If
                Dim DoctorId2 As Integer

                If txtDoctor2.Text.Trim = "" Then
                Else
                    ' This lookup runs after the first doctor's insert, so the same new name typed
                    ' in both boxes finds the row just added and is not inserted twice.
                    sql = "Select DoctorId From MstDoctor Where DoctorName='" & Replace(txtDoctor2.Text, "'", "''") & "'"
                    If ExecuteScalar(sql) Is Nothing = False Then
                        DoctorId2 = ExecuteScalar(sql)
                    End If
                End If
                If txtDoctor2.Text.Trim = "" Or DoctorId2 > 0 Then
                Else
                    ' If the first doctor was inserted in this call, the second takes DoctorId + 1
                    ' instead of a fresh Get_Id. For example, a new first doctor 40 gives the
                    ' second 41.
                    If Doctor1NewAdded = True Then
                        DoctorId2 = DoctorId + 1
                    Else
                        DoctorId2 = Get_Id("MstDoctor", "DoctorId")
                    End If
                    CmdCommit.CommandText = "Insert Into MstDoctor (DoctorId,DoctorName,ReferenceType,Degree,Speciality, Address,MobileNo,PhoneHome,ClinicName,ClinicAddress,ClinicPhone,Fax,Email, Remarks,Commission, OnlineDoctorId,IsActive)  values (" & DoctorId2 & ",'" & Replace(txtDoctor2.Text, "'", "''") & "','D','','','','','','','','','','','',0,'','1')"
                    i = CmdCommit.ExecuteNonQuery()
                End If

                ' One update rewrites every patient field. Numbers go through Val or Dbl, so blank
                ' boxes become 0, and the date is stored as yyyy/MM/dd text. DoctorCharge is
                ' filled from the payable-amount box, the same as PayableAmount. PageBreak is "Y"
                ' only when the selected item is exactly "YES". Only the patient-entry user and
                ' time are stamped here.
                sql = " Update MstPatient Set " & _
                       " EntDate='" & OurDateFormat(dtpDate.Value, "yyyy/MM/dd") & "'," & _
                       " PatientType='" & PatientType & "'," & _
                       " CaseNo=" & Val(cmbCaseNo.Text) & "," & _
                       " InvoiceNo=" & Val(txtInvoiceNo.Text) & "," & _
                       " PatientName='" & Replace(txtPatientName.Text, "'", "''") & "'," & _
                       " Address='" & Replace(txtAddress.Text, "'", "''") & "'," & _
                       " MobNo='" & Replace(txtMobNo.Text, "'", "''") & "'," & _
                       " Age=" & Val(txtAge.Text) & "," & _
                       " Months=" & Val(txtMonths.Text) & "," & _
                       " Days=" & Val(txtDays.Text) & "," & _
                       " AgeType='" & AgeType & "'," & _
                       " Gender='" & Gender & "'," & _
                       " CollectionType='" & CollType & "'," & _
                       " DoctorId=" & DoctorId & "," & _
                       " DoctorId2=" & DoctorId2 & "," & _
                       " CostOn='" & CostOn & "'," & _
                       " ChargeType='" & ChargeType & "'," & _
                       " Cost= " & Dbl(txtCharge.Text) & "," & _
                       " DiscPer= " & Dbl(txtDiscPer.Text) & "," & _
                       " Discount= " & Dbl(txtDiscount.Text) & "," & _
                       " ServiceChargePer= " & Dbl(txtServiceChargePer.Text) & "," & _
                       " ServiceCharge= " & Dbl(txtServiceCharge.Text) & "," & _
                       " PayableAmount= " & Dbl(txtPayableAmount.Text) & "," & _
                       " DoctorCharge= " & Dbl(txtPayableAmount.Text) & "," & _
                       " Advance= " & Dbl(txtAdvance.Text) & "," & _
                       " DueAmount= " & Dbl(txtDueAmount.Text) & "," & _
                       " Expenses= " & Dbl(txtExpenses.Text) & "," & _
                       " PUserId=" & UserCode & "," & _
                       " PEntryTime=Now()," & _
                       " PageBreak= '" & IIf(cmbPageBreak.SelectedItem = "YES", "Y", "N") & "'" & _
                       " Where PatientId = " & txtId.Text
                CmdCommit.CommandText = sql
                i = CmdCommit.ExecuteNonQuery
                ' An 'E' patient log row is added only when EntryEditing is true.
                If EntryEditing = True Then
                    CmdCommit.CommandText = "Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) Values ('Patient'," & txtId.Text & "," & UserCode & ",'E',NOW())"
                    i = CmdCommit.ExecuteNonQuery
                End If
            End If
            If AskForResultSave = True Then
                ' Results are replaced wholesale: every TrnTestSub row for the patient is deleted,
                ' then each grid row is inserted again, with Sr numbered from 1 in grid order.
                CmdCommit.CommandText = "Delete From TrnTestSub Where PatientId= " & Val(txtId.Text)
                i = CmdCommit.ExecuteNonQuery
                Dim LR As String = ""
                Dim UR As String = ""
                Dim TC As String = ""
                Dim TR As String = ""
                For r As Integer = 0 To dgvTest.RowCount - 1
                    LR = dgvTest.Rows(r).Cells("TLowerRange").Value
                    UR = dgvTest.Rows(r).Cells("TUpperRange").Value
                    TC = dgvTest.Rows(r).Cells("TestCost").Value
                    ' A result cell whose Tag is "zzzzz" stores that marker instead of the cell's
                    ' value.
                    If dgvTest.Rows(r).Cells("TestResult").Tag = "zzzzz" Then
                        TR = "zzzzz"
                    Else
                        TR = dgvTest.Rows(r).Cells("TestResult").Value
                    End If
                    ' The two inserts differ only in how Result and Result2 are quoted. With
                    ' SqlData they are single-quoted with single quotes doubled. Otherwise they
                    ' are wrapped in double quotes with inner double quotes doubled, so a result
                    ' of 5"2 is written as "5""2". In both branches the id cells go in unquoted,
                    ' so they must hold numbers. A null TValidation becomes 0, and a non-numeric
                    ' TestGroupId tag gives CatagorySetId 0.
                    If SqlData = True Then
                        sql = "Insert Into TrnTestSub " & _
                                        " (PatientId,Sr,CatagoryId,TestGroupId,Revision,TestId,UnitName,NormalRange,LowerRange,UpperRange,Result,NA,Result2,Cost,Validation,Remarks,CatagorySetId) " & _
                                        " Values(" & Val(txtId.Text) & "," & _
                                        r + 1 & "," & _
                                        dgvTest.Rows(r).Cells("CatagoryId").Value & "," & _
                                        dgvTest.Rows(r).Cells("TestGroupId").Value & "," & _
                                        dgvTest.Rows(r).Cells("Revision").Value & "," & _
                                        dgvTest.Rows(r).Cells("TestId").Value & "," & _
                                        "'" & Replace(dgvTest.Rows(r).Cells("Unit").Value & "", "'", "''") & "'," & _
                                        "'" & Replace(dgvTest.Rows(r).Cells("TestRange").Value & "", "'", "''") & "'," & _
                                        Dbl(LR) & "," & _
                                        Dbl(UR) & "," & _
                                        "'" & Replace(TR & "", "'", "''") & "'," & _
                                        "'" & Replace(dgvTest.Rows(r).Cells("NA").Value & "", "'", "''") & "'," & _
                                        "'" & Replace(dgvTest.Rows(r).Cells("TestResult2").Value & "", "'", "''") & "'," & _
                                        Dbl(TC) & "," & _
                                        IIf(IsDBNull(dgvTest.Rows(r).Cells("TValidation").Value) = True, 0, dgvTest.Rows(r).Cells("TValidation").Value) & "," & _
                                        "'" & Replace(dgvTest.Rows(r).Cells("TRemarks").Value & "", "'", "''") & "'," & Val(dgvTest.Rows(r).Cells("TestGroupId").Tag) & ")"
                    Else
                        sql = "Insert Into TrnTestSub " & _
                                      " (PatientId,Sr,CatagoryId,TestGroupId,Revision,TestId,UnitName,NormalRange,LowerRange,UpperRange,Result,NA,Result2,Cost,Validation,Remarks,CatagorySetId) " & _
                                      " Values(" & Val(txtId.Text) & "," & _
                                      r + 1 & "," & _
                                      dgvTest.Rows(r).Cells("CatagoryId").Value & "," & _
                                      dgvTest.Rows(r).Cells("TestGroupId").Value & "," & _
                                      dgvTest.Rows(r).Cells("Revision").Value & "," & _
                                      dgvTest.Rows(r).Cells("TestId").Value & "," & _
                                      "'" & Replace(dgvTest.Rows(r).Cells("Unit").Value & "", "'", "''") & "'," & _
                                      "'" & Replace(dgvTest.Rows(r).Cells("TestRange").Value & "", "'", "''") & "'," & _
                                      Dbl(LR) & "," & _
                                      Dbl(UR) & "," & _
                                      """" & Replace(TR, """", """""") & """," & _
                                      "'" & Replace(dgvTest.Rows(r).Cells("NA").Value & "", "'", "''") & "'," & _
                                      """" & Replace(dgvTest.Rows(r).Cells("TestResult2").Value & "", """", """""") & """," & _
                                      Dbl(TC) & "," & _
                                      IIf(IsDBNull(dgvTest.Rows(r).Cells("TValidation").Value) = True, 0, dgvTest.Rows(r).Cells("TValidation").Value) & "," & _
                                      "'" & Replace(dgvTest.Rows(r).Cells("TRemarks").Value & "", "'", "''") & "'," & Val(dgvTest.Rows(r).Cells("TestGroupId").Tag) & ")"
                    End If
                    CmdCommit.CommandText = sql
                    i = CmdCommit.ExecuteNonQuery
                Next
                ' After the loop, the result-entry user and time are stamped and a 'Report' 'E'
                ' log row is written, even when the grid had no rows.
                CmdCommit.CommandText = "Update MstPatient Set RUserId=" & UserCode & ",REntryTime=Now() Where PatientId= " & Val(txtId.Text)
                i = CmdCommit.ExecuteNonQuery
                CmdCommit.CommandText = "Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) Values ('Report'," & txtId.Text & "," & UserCode & ",'E',NOW())"
                i = CmdCommit.ExecuteNonQuery
            End If
            If AskForPatientSave = True Then
                ' Charges are saved under the patient flag, after the results. The patient's
                ' TrnCharges rows are deleted and one row is written per DtCharge row. Only the
                ' two commission columns have a null replaced by 0; the other values are written
                ' as they stand, unquoted.
                CmdCommit.CommandText = "Delete From TrnCharges Where PatientId=" & Val(txtId.Text)
                i = CmdCommit.ExecuteNonQuery
                For r As Integer = 0 To DtCharge.Rows.Count - 1
                    With DtCharge.Rows(r)
                        CmdCommit.CommandText = "Insert Into TrnCharges (PatientId,CatagorySetId,CatagoryId,Cost,LabCharge,UrgentCharge,Expenses,Discount,CommissionPercent,CommissionAmount) Values (" & txtId.Text & "," & _
                        .Item("CatagorySetId") & "," & _
                        .Item("CatagoryId") & "," & _
                        .Item("Cost") & "," & _
                        .Item("LabCharge") & "," & _
                        .Item("UrgentCharge") & "," & _
                        .Item("Expenses") & "," & _
                        .Item("Discount") & "," & _
                        IIf(IsDBNull(.Item("CommissionPercent")) = True, 0, .Item("CommissionPercent")) & "," & _
                        IIf(IsDBNull(.Item("CommissionAmount")) = True, 0, .Item("CommissionAmount")) & ")"
                        i = CmdCommit.ExecuteNonQuery()
                    End With
                Next
            End If
        End If
    End Sub

End Class
