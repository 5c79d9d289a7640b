Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SavePatient writes the current entry according to lblmode. "DEL" removes the patient's rows
    ''' from six tables and logs a 'D'. Any other mode first creates the patient when the id reads
    ''' "New". It then rewrites patient details and charges only when AskForPatientSave is set, and
    ''' test results only when AskForResultSave is set. Each statement runs on its own through
    ''' ExecuteNonQuery.
    ''' </summary>
    Private Sub SavePatient()

        Dim i As Integer = 0
        Dim AgeType As String
        Dim Gender As String
        Dim CollectionType As String
        Dim CostOn As String
        Dim ChargeType As String
        Dim PatientType As String
        Dim PgBreak As String
        Dim DctId As Integer
        Dim DctId2 As Integer
        Dim PatntId As String
        Dim CasNo As String
        Dim InvNo As String
        Dim NatRang As String
        Dim TstRate As String
        Dim LowrRnge As String
        Dim UpprRnge As String
        Dim TstCost As String
        Dim TstResult As String

        Dim cnt As Integer
        Dim j As Integer
        Dim ChargesRow As DataRow

        ' A State of 0 is ConnectionState.Closed, so the connection is opened only when closed and
        ' an open one is reused.
        If cn.State = 0 Then
            cn.Open()
        End If

        ' Each delete keys on Val of the id, so non-numeric text targets PatientId 0. Test and
        ' result rows go first, then the patient, print, invoice and charge rows.
        If lblmode.Text = "DEL" Then
            sql = "Delete from TrnTest where PatientId=" & Val(txtId.Text)
            ExecuteNonQuery(sql)

            sql = "Delete from TrnTestSub where PatientId=" & Val(txtId.Text)
            ExecuteNonQuery(sql)

            sql = "Delete from MstPatient where PatientId=" & Val(txtId.Text)
            ExecuteNonQuery(sql)

            sql = "Delete from MstPrint where PatientId=" & Val(txtId.Text)
            ExecuteNonQuery(sql)

            sql = "Delete from MstInvoice where PatientId=" & Val(txtId.Text)
            ExecuteNonQuery(sql)

            sql = "Delete From TrnCharges Where PatientId=" & Val(txtId.Text)
            ExecuteNonQuery(sql)

            ' The log insert uses the raw id text rather than Val, and it is written only after
            ' all the deletes have run.
            sql = "Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) Values ('Patient'," & txtId.Text & "," & UserCode & ",'D',NOW())"
            ExecuteNonQuery(sql)
        Else
            ' The test here is case-sensitive and matches only the exact text "New". btnSave_Click
            ' and btnDelete_Click compare with UCase instead.
            If txtId.Text = "New" Then
                ' The id from Get_Id replaces "New" in txtId. Every later statement in this call,
                ' and any later save, therefore targets this row.
                txtId.Text = Get_Id("MstPatient", "PatientId")
                ' Only the key is inserted here. Names, amounts and codes reach MstPatient later
                ' through the Update below, and only when AskForPatientSave is set.
                sql = "Insert Into MstPatient (PatientId) Values (" & txtId.Text & ")"
                ExecuteNonQuery(sql)

                sql = "Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) Values ('Patient'," & txtId.Text & "," & UserCode & ",'N',NOW())"
                ExecuteNonQuery(sql)

                ' A new patient also gets an empty TrnTest row and two 'N' log rows, one for
                ' 'Patient' and one for 'Report'. Both its patient and report user/time stamps are
                ' set now.
                sql = "Insert Into TrnTest (PatientId) Values (" & txtId.Text & ")"
                ExecuteNonQuery(sql)

                sql = "Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) Values ('Report'," & txtId.Text & "," & UserCode & ",'N',NOW())"
                ExecuteNonQuery(sql)

                sql = "Update MstPatient Set PUserId=" & UserCode & ",PEntryTime=Now(),RUserId=" & UserCode & ",REntryTime=Now() Where PatientId = " & txtId.Text
                ExecuteNonQuery(sql)
            End If

            If AskForPatientSave = True Then
                'Agetype to char
                AgeType = "Y"
                ' Combo text is stored as a one-letter code, with the default kept when nothing
                ' matches. For example, "Month" gives "M" and no selection gives "Y".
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

                'gender to Char
                Gender = "C"
                Select Case cmbGender.SelectedItem
                    Case "Male"
                        Gender = "M"
                    Case "Female"
                        Gender = "F"
                End Select

                'collectiontype to char
                CollectionType = "C"
                ' Collection type goes by position rather than text: index 0 gives "C", index 1
                ' gives "R", and no selection (-1) keeps "C".
                Select Case cmbCollectionType.SelectedIndex
                    Case 0
                        CollectionType = "C"
                    Case 1
                        CollectionType = "R"
                End Select

                ' PatientType and CostOn are fixed values. They are not read from any control.
                PatientType = "O"
                CostOn = "I"

                ChargeType = "P"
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


                ' A blank name leaves DctId at 0. Otherwise the doctor is matched by exact name
                ' with single quotes doubled. ExecuteScalar runs twice: once to test for Nothing
                ' and once to read the id.
                DctId = 0
                If txtDoctor.Text.Trim = "" Then
                Else
                    sql = "Select DoctorId From MstDoctor Where DoctorName='" & Replace(txtDoctor.Text, "'", "''") & "'"
                    If ExecuteScalar(sql) Is Nothing = False Then
                        DctId = ExecuteScalar(sql)
                    End If
                End If

                ' A name with no match gets a new MstDoctor row holding only the name,
                ' ReferenceType 'D', commission 0 and IsActive '1'. DctId1Added records this for
                ' the second doctor.
                Dim DctId1Added As Boolean = False
                If txtDoctor.Text.Trim = "" Or DctId > 0 Then
                Else
                    DctId = Get_Id("MstDoctor", "DoctorId")
                    DctId1Added = True
                    sql = "Insert Into MstDoctor (DoctorId,DoctorName,ReferenceType,Degree,Speciality, Address,MobileNo,PhoneHome,ClinicName,ClinicAddress,ClinicPhone,Fax,Email, Remarks,Commission, OnlineDoctorId,IsActive) " & _
                    " values (" & DctId & ",'" & Replace(txtDoctor.Text, "'", "''") & "','D','','','','','','','','','','','',0,'','1')"
                    ExecuteNonQuery(sql)
                End If

                DctId2 = 0
                If txtDoctor2.Text.Trim = "" Then
                Else
                    ' This lookup runs after the first doctor's insert. If the same new name is
                    ' typed in both boxes, the row just added is found and reused.
                    sql = "Select DoctorId From MstDoctor Where DoctorName='" & Replace(txtDoctor2.Text, "'", "''") & "'"
                    If ExecuteScalar(sql) Is Nothing = False Then
                        DctId2 = ExecuteScalar(sql)
                    End If
                End If
                If txtDoctor2.Text.Trim = "" Or DctId2 > 0 Then
                Else
                    ' A second new doctor takes the next number after a just-added first doctor
                    ' instead of calling Get_Id again. For example, a new first doctor 57 gives a
                    ' second doctor 58.
                    If DctId1Added Then
                        DctId2 = DctId + 1
                    Else
                        DctId2 = Get_Id("MstDoctor", "DoctorId")
                    End If
                    sql = "Insert Into MstDoctor (DoctorId,DoctorName,ReferenceType,Degree,Speciality, Address,MobileNo,PhoneHome,ClinicName,ClinicAddress,ClinicPhone,Fax,Email, Remarks,Commission, OnlineDoctorId,IsActive) " & _
                    " values (" & DctId2 & ",'" & Replace(txtDoctor2.Text, "'", "''") & "','D','','','','','','','','','','','',0,'','1')"
                    ExecuteNonQuery(sql)
                End If

                ' All patient details go out in one Update. Val turns blank age, case and invoice
                ' fields into 0, and the date is written as yyyy/MM/dd. PageBreak is "Y" only when
                ' "YES" is selected. CollectionmanId comes from gridCollectionman.RetCode.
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
                    " CollectionType='" & CollectionType & "'," & _
                    " DoctorId=" & DctId & "," & _
                    " DoctorId2=" & DctId2 & "," & _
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
                    " CollectionmanId=" & gridCollectionman.RetCode & "," & _
                    " PEntryTime=Now()," & _
                    " PageBreak= '" & IIf(cmbPageBreak.SelectedItem = "YES", "Y", "N") & "'" & _
                    " Where PatientId = " & txtId.Text
                ExecuteNonQuery(sql)

                ' An 'E' patient log row is added only when an existing entry is being edited. A
                ' new entry already got its 'N' row above.
                If EntryEditing Then
                    sql = "Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) Values ('Patient'," & txtId.Text & "," & UserCode & ",'E',NOW())"
                    ExecuteNonQuery(sql)
                End If

            End If

            ' Results are replaced, not merged. All of the patient's TrnTestSub rows are deleted,
            ' then one row per grid row is inserted. An empty grid therefore leaves no result
            ' rows.
            If AskForResultSave = True Then

                sql = "Delete From TrnTestSub Where PatientId= " & Val(txtId.Text)
                ExecuteNonQuery(sql)

                TstCost = ""
                TstResult = ""
                LowrRnge = ""
                UpprRnge = ""

                ' Sr is the grid position plus one, so three rows are stored as Sr 1, 2 and 3 in
                ' their on-screen order.
                For i = 0 To dgvTest.RowCount - 1
                    With dgvTest.Rows(i)

                        LowrRnge = .Cells("TLowerRange").Value
                        UpprRnge = .Cells("TUpperRange").Value
                        TstCost = .Cells("TestCost").Value

                        ' A TestResult cell whose Tag is "zzzzz" saves that marker in place of the
                        ' cell's value.
                        If .Cells("TestResult").Tag = "zzzzz" Then
                            TstResult = "zzzzz"
                        Else
                            TstResult = .Cells("TestResult").Value
                        End If

                        ' SqlData selects the quoting. This branch wraps Result and Result2 in
                        ' single quotes, doubling any single quotes inside. Validation is saved as
                        ' 1 only when the cell text is "True", otherwise 0.
                        If SqlData Then
                            sql = "Insert Into TrnTestSub  " & _
                           " (PatientId,Sr,CatagoryId,TestGroupId,Revision,TestId,UnitName,NormalRange,LowerRange,UpperRange,Result,NA,Result2,Cost,Validation,Remarks,CatagorySetId) " & _
                           " Values(" & Val(txtId.Text) & "," & _
                           i + 1 & "," & _
                           .Cells("CatagoryId").Value & "," & _
                           .Cells("TestGroupId").Value & "," & _
                           .Cells("Revision").Value & "," & _
                           .Cells("TestId").Value & "," & _
                               "'" & Replace(.Cells("Unit").Value & "", "'", "''") & "'," & _
                               "'" & Replace(.Cells("TestRange").Value & "", "'", "''") & "'," & _
                               Dbl(LowrRnge) & "," & _
                                Dbl(UpprRnge) & "," & _
                               "'" & Replace(TstResult & "", "'", "''") & "'," & _
                               "'" & Replace(.Cells("NA").Value & "", "'", "''") & "'," & _
                               "'" & Replace(.Cells("TestResult2").Value & "", "'", "''") & "'," & _
                               Dbl(TstCost) & "," & _
                               IIf(.Cells("TValidation").Value & "" = "True", 1, 0) & "," & _
                               "'" & Replace(.Cells("TRemarks").Value & "", "'", "''") & "'," & _
                               Val(.Cells("TestGroupId").Tag) & ")"

                        Else
                            ' This branch wraps Result and Result2 in double quotes, doubling any
                            ' double quotes inside them. Validation is written as the cell's own
                            ' value, or 0 when it is DBNull.
                            sql = "Insert Into TrnTestSub  " & _
                            " (PatientId,Sr,CatagoryId,TestGroupId,Revision,TestId,UnitName,NormalRange,LowerRange,UpperRange,Result,NA,Result2,Cost,Validation,Remarks,CatagorySetId) " & _
                            " Values(" & Val(txtId.Text) & "," & _
                            i + 1 & "," & _
                            .Cells("CatagoryId").Value & "," & _
                            .Cells("TestGroupId").Value & "," & _
                            .Cells("Revision").Value & "," & .Cells("TestId").Value & "," & _
                                "'" & Replace(.Cells("Unit").Value & "", "'", "''") & "'," & _
                               "'" & Replace(.Cells("TestRange").Value & "", "'", "''") & "'," & _
                               Dbl(LowrRnge) & "," & _
                               Dbl(UpprRnge) & "," & _
                               Chr(34) & Replace(TstResult, Chr(34), Chr(34) & Chr(34)) & Chr(34) & "," & _
                               "'" & Replace(.Cells("NA").Value & "", "'", "''") & "'," & _
                               Chr(34) & Replace(.Cells("TestResult2").Value & "", Chr(34), Chr(34) & Chr(34)) & Chr(34) & "," & _
                               Dbl(TstCost) & "," & _
                               IIf(IsDBNull(dgvTest.Rows(i).Cells("TValidation").Value) = True, 0, .Cells("TValidation").Value) & "," & _
                               "'" & Replace(.Cells("TRemarks").Value & "", "'", "''") & "'," & _
                               Val(.Cells("TestGroupId").Tag) & ")"
                        End If
                        ExecuteNonQuery(sql)
                    End With
                Next

                ' After the rows are written, the report user and time are stamped and an 'E'
                ' report log row is added. A new entry therefore gets this row as well as its 'N'
                ' row.
                sql = "Update MstPatient Set RUserId=" & UserCode & ",REntryTime=Now() Where PatientId= " & Val(txtId.Text)
                ExecuteNonQuery(sql)

                sql = "Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) Values ('Report'," & txtId.Text & "," & UserCode & ",'E',NOW())"
                ExecuteNonQuery(sql)

            End If

            ' Charges follow the same flag as patient details. Every TrnCharges row for the
            ' patient is replaced by one row per DtCharge row.
            If AskForPatientSave = True Then
                sql = "Delete From TrnCharges Where PatientId=" & Val(txtId.Text)
                ExecuteNonQuery(sql)

                For j = 0 To DtCharge.Rows.Count - 1
                    ChargesRow = DtCharge.Rows(j)
                    sql = "Insert Into TrnCharges (PatientId,CatagorySetId,CatagoryId,Cost,LabCharge,UrgentCharge,Expenses,Discount,CommissionPercent,CommissionAmount) " & _
                          "Values (" & txtId.Text & "," & _
                               ChargesRow("CatagorySetId") & "," & _
                               ChargesRow("CatagoryId") & "," & _
                               ChargesRow("Cost") & "," & _
                               ChargesRow("LabCharge") & "," & _
                               ChargesRow("UrgentCharge") & "," & _
                               ChargesRow("Expenses") & "," & _
                               ChargesRow("Discount") & "," & _
                               IIf(IsDBNull(ChargesRow("CommissionPercent")), 0, ChargesRow("CommissionPercent")) & "," & _
                               IIf(IsDBNull(ChargesRow("CommissionAmount")), 0, ChargesRow("CommissionAmount")) & ")"
                    ExecuteNonQuery(sql)
                Next
            End If

        End If

        ' This is set on every path, including delete. After a new entry is saved it holds the id
        ' just assigned, which btnPrintBill_Click then hands to frmReport.
        SelectivePrintPatientId = txtId.Text

    End Sub

End Class
