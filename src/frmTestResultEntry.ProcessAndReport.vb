' Saves the patient entry shown on the form and then clears it for the next entry, optionally
' opening a patient bill or report. ProcessData runs every insert, update or delete for a patient
' inside one OleDb transaction on ConCommit, and lblmode.Text together with txtId.Text decides
' which path runs. After the commit it resets the form and hands the saved id to frmReport.
' CrystalReport and ShowReport open the patient report for a given id when the user's rights
' string allows it. btnNew_Click and btnSearch_Click prepare the form for a new entry or a search.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    Private Sub ProcessData()
        Dim result As Integer = 0
        Dim i As Integer = 0
        Dim IsNew As Boolean = False
        ' The connection is opened only when closed, so an already open ConCommit is reused. The
        ' Finally block closes it in every case.
        If ConCommit.State = ConnectionState.Closed Then
            ConCommit.Open()
        End If
        ' Every command below runs through CmdCommit in this transaction, so one Commit or
        ' Rollback covers the deletes, inserts, log rows and updates together.
        Trans = ConCommit.BeginTransaction()
        CmdCommit = ConCommit.CreateCommand
        CmdCommit.Transaction = Trans
        CmdCommit.Connection = ConCommit
        Try
            Dim AgeType, CutSos, Gender, CollectionType, CostOn, ChargeType As String
            If lblmode.Text = "DEL" Then
                ' When DoesRecordExist returns True, nothing is deleted and no message is shown.
                ' The mode goes to "EDIT" and the transaction is rolled back. The Exit Sub still
                ' runs the Finally block, which closes the connection.
                If DoesRecordExist("TrnTest", txtId.Text) = True Then
                    lblmode.Text = "EDIT"
                    Trans.Rollback()
                    Exit Sub
                End If
                ' A delete removes the patient's rows from five tables and writes a 'D' log row.
                ' Val turns a non-numeric id into 0, so no existing patient is matched.
                CmdCommit.CommandText = "Delete from TrnTest where PatientId=" & Val(txtId.Text)
                result = CmdCommit.ExecuteNonQuery()
                CmdCommit.CommandText = "Delete from TrnTestSub where PatientId=" & Val(txtId.Text)
                result = CmdCommit.ExecuteNonQuery()
                CmdCommit.CommandText = "Delete from MstPatient where PatientId=" & Val(txtId.Text)
                result = CmdCommit.ExecuteNonQuery()
                CmdCommit.CommandText = "Delete from MstPrint where PatientId=" & Val(txtId.Text)
                result = CmdCommit.ExecuteNonQuery()
                CmdCommit.CommandText = "Delete from MstInvoice where PatientId=" & Val(txtId.Text)
                result = CmdCommit.ExecuteNonQuery()
                CmdCommit.CommandText = "Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) " &
                                            "Values ('Patient'," & CLng(txtId.Text) & "," & UserCode & ",'D',NOW())"
                result = CmdCommit.ExecuteNonQuery()
            ElseIf String.Equals(txtId.Text, "NEW", StringComparison.OrdinalIgnoreCase) Then
                IsNew = True
                ' A row holding only the new id is inserted here. The large Update further down
                ' fills in the remaining columns for both new and existing patients.
                txtId.Text = Get_Id("MstPatient", "PatientId")
                CmdCommit.CommandText = "Insert Into MstPatient (PatientId) Values (" & CLng(txtId.Text) & ")"
                result = CmdCommit.ExecuteNonQuery()
                CmdCommit.CommandText = "Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) " &
                                        "Values ('Patient'," & CLng(txtId.Text) & "," & UserCode & ",'N',NOW())"
                result = CmdCommit.ExecuteNonQuery()
                sql = "Update MstPatient Set PUserId=" & UserCode & ",PEntryTime=Now() Where PatientId = " & CLng(txtId.Text)
                CmdCommit.CommandText = sql
                result = CmdCommit.ExecuteNonQuery()
            End If
            AgeType = "Y"
            ' An unmatched or empty age selection keeps the default "Y", and the same default
            ' pattern applies to the other combo boxes below.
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
            Gender = "C"
            Select Case cmbGender.SelectedItem
                Case "Male"
                    Gender = "M"
                Case "Female"
                    Gender = "F"
            End Select
            CollectionType = "C"
            ' Chosen by position rather than text: index 1 gives "R". Index 0, no selection (-1)
            ' or any other index gives "C".
            Select Case cmbCollectionType.SelectedIndex
                Case 0
                    CollectionType = "C"
                Case 1
                    CollectionType = "R"
            End Select
            CostOn = "O"
            CutSos = "I"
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
            ' Blank amount boxes are set to "0" on screen before they are converted and written
            ' into the SQL below.
            If IsNothing(txtCost.Text) OrElse txtCost.Text = "" Then txtCost.Text = "0"
            If IsNothing(txtDiscPer.Text) OrElse txtDiscPer.Text = "" Then txtDiscPer.Text = "0"
            If IsNothing(txtDiscount.Text) OrElse txtDiscount.Text = "" Then txtDiscount.Text = "0"
            If IsNothing(txtServiceChargePer.Text) OrElse txtServiceChargePer.Text = "" Then txtServiceChargePer.Text = "0"
            If IsNothing(txtServiceCharge.Text) OrElse txtServiceCharge.Text = "" Then txtServiceCharge.Text = "0"
            If IsNothing(txtPayableAmount.Text) OrElse txtPayableAmount.Text = "" Then txtPayableAmount.Text = "0"
            If IsNothing(txtAdvance.Text) OrElse txtAdvance.Text = "" Then txtAdvance.Text = "0"
            If IsNothing(txtDueAmount.Text) OrElse txtDueAmount.Text = "" Then txtDueAmount.Text = "0"
            If IsNothing(txtExpenses.Text) OrElse txtExpenses.Text = "" Then txtExpenses.Text = "0"


            ' On a delete, everything up to the matching End If is skipped, so the flow goes
            ' straight to the commit.
            If lblmode.Text <> "DEL" Then
            sql = "Select DoctorId From MstDoctor Where DoctorName='" & Replace(txtDoctor.Text, "'", "''") & "'"
            Dim DoctorId As Integer = 0
            ' DoctorId stays 0 when no doctor has the typed name, because ExecuteScalar then
            ' returns Nothing.
            If Not ExecuteScalar(sql) Is Nothing Then DoctorId = ExecuteScalar(sql)
            Dim DocInsert As Boolean = False
            If txtDoctor.Text.Length > 0 Then
                ' Any id below 10, including the 0 from a failed lookup, makes a new doctor row.
                ' For example, a name that is not found gives 0, a fresh id is taken from Get_Id,
                ' and the doctor is inserted and then filled in with blank details.
                If DoctorId < 10 Then
                    DoctorId = Get_Id("MstDoctor", "DoctorId")
                    DocInsert = True
                    CmdCommit.CommandText = "Insert Into MstDoctor (DoctorId) values (" & DoctorId & ")"
                    result = CmdCommit.ExecuteNonQuery()
                    ' The lookup above used txtDoctor.Text, while the stored name comes from
                    ' gridDoctor.TextBox1.Text.
                    sql = " Update MstDoctor Set DoctorName='" & Replace(gridDoctor.TextBox1.Text, "'", "''") & "', " &
                        "ReferenceType='D', " &
                        " Degree='', " &
                        "Speciality='', " &
                        "Address='', " &
                        "MobileNo='', " &
                        "PhoneHome='', " &
                        "ClinicName='', " &
                        "ClinicAddress='', " &
                        "ClinicPhone='', " &
                        "Fax='', " &
                        "Email='', " &
                        "Remarks='', " &
                        "Commission=0, " &
                        "OnlineDoctorId='', " &
                        "IsActive= '1' " &
                        "Where DoctorId=" & DoctorId
                    CmdCommit.CommandText = sql
                    result = CmdCommit.ExecuteNonQuery()
                End If
            End If

            sql = "Select DoctorId From MstDoctor Where DoctorName='" & Replace(txtDoctor2.Text, "'", "''") & "'"
            Dim DoctorId2 As Integer = 0
            If Not ExecuteScalar(sql) Is Nothing Then DoctorId2 = ExecuteScalar(sql)
            If txtDoctor2.Text.Length > 0 Then
                If DoctorId2 < 10 Then
                    ' When the first doctor was just inserted in this transaction, the second one
                    ' takes the next number after it. For example, first new id 57 gives second id
                    ' 58. Otherwise Get_Id supplies it.
                    If DocInsert = True Then
                        DoctorId2 = DoctorId + 1
                    Else
                        DoctorId2 = Get_Id("MstDoctor", "DoctorId")
                    End If
                    CmdCommit.CommandText = "Insert Into MstDoctor (DoctorId) values (" & DoctorId2 & ")"
                    result = CmdCommit.ExecuteNonQuery()
                    sql = " Update MstDoctor Set DoctorName='" & Replace(gridDoctor2.TextBox1.Text, "'", "''") & "', " &
                        "ReferenceType='D', " &
                        " Degree='', " &
                        "Speciality='', " &
                        "Address='', " &
                        "MobileNo='', " &
                        "PhoneHome='', " &
                        "ClinicName='', " &
                        "ClinicAddress='', " &
                        "ClinicPhone='', " &
                        "Fax='', " &
                        "Email='', " &
                        "Remarks='', " &
                        "Commission=0, " &
                        "OnlineDoctorId='', " &
                        "IsActive= '1' " &
                        "Where DoctorId=" & DoctorId2
                    CmdCommit.CommandText = sql
                    result = CmdCommit.ExecuteNonQuery()
                End If
            End If
            Dim TempAge, TempMonths, TempDays As String
            ' An empty box is written as SQL Null. Any other text goes through Val, so "25" is
            ' stored as 25, while "abc" is stored as 0.
            TempAge = CStr(Val(txtAge.Text))
            If txtAge.Text = "" Then TempAge = "Null"
            TempMonths = CStr(Val(txtMonths.Text))
            If txtMonths.Text = "" Then TempMonths = "Null"
            TempDays = CStr(Val(txtDays.Text))
            If txtDays.Text = "" Then TempDays = "Null"
            ' This single Update writes every patient column for both new and edited patients. The
            ' patient row must already exist, either from the earlier Insert or from a previous
            ' save.
            sql = " Update MstPatient Set " &
                " EntDate='" & OurDateFormat(dtpDate.Value, "yyyy/MM/dd") & "'," &
                " PatientType='" & CostOn & "'," &
                " CaseNo=" & Val(cmbCaseNo.Text) & "," &
                " InvoiceNo=" & Val(txtInvoiceNo.Text) & "," &
                " PatientName='" & Replace(txtPatientName.Text, "'", "''") & "'," &
                " Address='" & Replace(txtAddress.Text, "'", "''") & "'," &
                " MobNo='" & Replace(txtMobNo.Text, "'", "''") & "'," &
                " Age= " & TempAge & "," &
                " Months= " & TempMonths & "," &
                " Days= " & TempDays & "," &
                " AgeType='" & AgeType & "'," &
                " Gender='" & Gender & "'," &
                " CollectionType='" & CollectionType & "'," &
                " DoctorId=" & DoctorId & "," &
                " DoctorId2=" & DoctorId2 & "," &
                " CostOn='" & CutSos & "'," &
                " ChargeType='" & ChargeType & "'," &
                " Cost= " & Dbl(txtCharge.Text) & "," &
                " DiscPer= " & Dbl(txtDiscPer.Text) & "," &
                " Discount= " & Dbl(txtDiscount.Text) & "," &
                " ServiceChargePer= " & Dbl(txtServiceChargePer.Text) & "," &
                " ServiceCharge= " & Dbl(txtServiceCharge.Text) & "," &
                " PayableAmount= " & Dbl(txtPayableAmount.Text) & "," &
                " DoctorCharge= " & Dbl(txtPayableAmount.Text) & "," &
                " Advance= " & Dbl(txtAdvance.Text) & "," &
                " DueAmount= " & Dbl(txtDueAmount.Text) & "," &
                " Expenses= " & Dbl(txtExpenses.Text) & "," &
                " PUserId= " & UserCode & "," &
                " CollectionmanId=" & gridCollectionman.RetCode & "," &
                " PEntryTime= NOW()," &
                " PageBreak= '" & IIf(cmbPageBreak.SelectedItem = "YES", "Y", "N") & "'" &
                " Where PatientId = " & CLng(txtId.Text)
            CmdCommit.CommandText = sql
            result = CmdCommit.ExecuteNonQuery()
            ' New patients already got an 'N' log row and the user stamp above. Only edits add an
            ' 'E' log row and refresh PUserId and PEntryTime here.
            If IsNew Then
            Else
                CmdCommit.CommandText = "Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) " &
                                            "Values ('Patient'," & CLng(txtId.Text) & "," & UserCode & ",'E',NOW())"
                result = CmdCommit.ExecuteNonQuery()
                sql = "Update MstPatient Set PUserId=" & UserCode & ",PEntryTime=Now() Where PatientId = " & CLng(txtId.Text)
                CmdCommit.CommandText = sql
                result = CmdCommit.ExecuteNonQuery()
            End If
            End If
            ' After this point a later exception finds Trans.Connection set to Nothing, so the
            ' Catch block skips the rollback but still shows its failure message.
            Trans.Commit()
            ' The success message is suppressed only when the SaveMessage setting returns "0". It
            ' depends on lblmode, which a successful delete leaves as "DEL".
            If Not Get_Setting("SaveMessage", "IsEnabled", "", 1, 0, 0, 0, 0) = "0" Then
                If lblmode.Text = "INS" Then
                    MsgBox("Data Inserted Successfully")
                ElseIf lblmode.Text = "EDIT" Then
                    MsgBox("Data Updated Successfully")
                ElseIf lblmode.Text = "DEL" Then
                    MsgBox("Data Deleted Successfully")
                End If
            End If
            ' The saved id is kept in TempId because Clr, called next, resets the form. A deleted
            ' patient leaves TempId empty, so no report is opened for it.
            If lblmode.Text = "DEL" Then
                TempId = ""
            Else
                TempId = txtId.Text
            End If
            Clr()
            ' After clearing, the next case number for the selected date is shown, plus an invoice
            ' number when both invoice flags are set.
            cmbCaseNo.Text = New_LabNo_Or_Invoice("CaseNo", dtpDate.Value).ToString
            If InvoiceNoRequire AndAlso InvoiceNoOnEveryBill Then
                txtInvoiceNo.Text = New_LabNo_Or_Invoice("InvoiceNo", dtpDate.Value).ToString
            End If
            txtPatientName.Focus()
            ' Clears the selection column of every category row before RefreshChkBox runs, so no
            ' category carries over to the next entry.
            For i = 0 To dgvCatagory.RowCount - 1
                dgvCatagory.Rows(i).Cells("CatSel").Value = "0"
            Next
            RefreshChkBox()

            ' The bill or report opens only when the save button is tagged "SP", report format 1
            ' is in use and the saved record was not deleted.
            If TempId <> "" And btnSave.Tag = "SP" Then
                If ReportFormat = 1 Then
                    ' Any test row with a non-empty result selects the patient report, checked
                    ' with right 1301. With no such row, the bill is chosen instead, checked with
                    ' right 1302.
                    sql = "Select Top 1 PatientId From TrnTestSub Where TestId > 0 And Result <> '' and  PatientId=" & CLng(TempId)
                    If ExecuteScalar(sql) Is Nothing Then
                        frmReport.AccessibleName = "PatientBill"
                        frmReport.AccessibleDescription = Get_Right(UserCode, 1302)
                    Else
                        SelectiveCatagory = ""
                        frmReport.AccessibleName = "PatientReport"
                        frmReport.AccessibleDescription = Get_Right(UserCode, 1301)
                    End If
                    frmReport.Tag = TempId
                    frmReport.MdiParent = mdiParent1
                    ' A rights string containing "F" or "S" grants access. Otherwise nothing is
                    ' opened, and unlike ShowReport, Deny is not called here.
                    If frmReport.AccessibleDescription.Contains("F") OrElse frmReport.AccessibleDescription.Contains("S") Then
                        ' A patient report goes straight to PatientReport unless ShowPreview is
                        ' "1". A bill is always shown as a form.
                        If frmReport.AccessibleName = "PatientReport" AndAlso Not Get_Setting("ShowPreview", "IsEnabled", "", 1, 0, 0, 0, 0) = "1" Then
                            frmReport.PatientReport()
                        Else
                            frmReport.Show()
                        End If
                    End If
                End If
            End If
        Catch e As Exception
            ' The rollback is attempted only while the transaction still has its connection. The
            ' inner Catch keeps a failed rollback from hiding the original error message shown
            ' below.
            Try
                If Trans.Connection IsNot Nothing Then
                    Trans.Rollback()
                End If
            Catch ex As Exception
                If Trans.Connection IsNot Nothing Then
                    MsgBox("An exception of type " & ex.GetType().ToString() & " was encountered while attempting to roll back the transaction.")
                End If
            End Try
            If lblmode.Text = "INS" Then
                MsgBox("Data Not Inserted " & vbCr & e.ToString)
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Not Updated " & vbCr & e.ToString)
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Not Deleted " & vbCr & e.ToString)
                ' A failed delete returns the form to edit mode, so the record stays shown for
                ' editing.
                lblmode.Text = "EDIT"
            End If
        Finally
            ' Runs on every exit, including the early Exit Sub in the delete path and after a
            ' commit.
            CmdCommit.Dispose()
            ConCommit.Close()
            Trans.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the report for the id currently in txtId. It prints directly unless the ShowPreview
    ''' setting is "1", which shows the report form instead. Without an "F" or "S" in right 1301,
    ''' Deny is called.
    ''' </summary>
    Private Sub CrystalReport()
        frmReport.AccessibleName = "PatientReport"
        frmReport.AccessibleDescription = Get_Right(UserCode, 1301)
        frmReport.Tag = txtId.Text
        frmReport.MdiParent = mdiParent1
        If frmReport.AccessibleDescription.Contains("F") OrElse frmReport.AccessibleDescription.Contains("S") Then
            If Not Get_Setting("ShowPreview", "IsEnabled", "", 1, 0, 0, 0, 0) = "1" Then
                frmReport.PatientReport()
            Else
                frmReport.Show()
            End If
        Else
            Deny()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as CrystalReport, but the report id comes from p_Id instead of the form's text
    ''' box.
    ''' </summary>
    Private Sub ShowReport(ByVal p_Id As String)
        frmReport.AccessibleName = "PatientReport"
        frmReport.AccessibleDescription = Get_Right(UserCode, 1301)
        frmReport.Tag = p_Id
        frmReport.MdiParent = mdiParent1
        If frmReport.AccessibleDescription.Contains("F") OrElse frmReport.AccessibleDescription.Contains("S") Then
            If Not Get_Setting("ShowPreview", "IsEnabled", "", 1, 0, 0, 0, 0) = "1" Then
                frmReport.PatientReport()
            Else
                frmReport.Show()
            End If
        Else
            Deny()
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Clr()
        AddProfile()
        ' ResultFormLoaded is False while the date is reset, so any code that checks this flag
        ' sees the form as not loaded during the change.
        ResultFormLoaded = False
        dtpDate.Value = Date.Today
        ResultFormLoaded = True
        ' The text "New" is what ProcessData checks for, case-insensitively, to insert a new
        ' patient on the next save.
        txtId.Text = "New"
        EntryEditing = False
        cmbCaseNo.Text = New_LabNo_Or_Invoice("CaseNo", dtpDate.Value).ToString
        If InvoiceNoRequire AndAlso InvoiceNoOnEveryBill Then
            txtInvoiceNo.Text = New_LabNo_Or_Invoice("InvoiceNo", dtpDate.Value).ToString
        End If
        ' Both prompt flags are cleared so the blank form does not ask to save unchanged patient
        ' or result data.
        AskForPatientSave = False
        AskForResultSave = False
        txtPatientName.Focus()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' The search panel is sized and placed exactly over Panel1, then brought to the front to
        ' cover it.
        pnlSearch.Size = Panel1.Size
        pnlSearch.Location = Panel1.Location
        Clr()
        dtpFrom.Value = Today.Date
        dtpTo.Value = Today.Date
        chkDate.Checked = True
        rdbSPatient.Checked = True
        rdbSReferenceBy.Checked = True
        rdbSMobile.Checked = True
        ' Edit mode is set before searching, so a record picked from the results is saved as an
        ' update.
        lblmode.Text = "EDIT"
        gridProfileName.DbQuery = "Select CatagoryId,CatagoryName From MstCatagory Where IsActive=True"
        SearchRecord()
        dgvSearch.Focus()
        pnlSearch.BringToFront()
        pnlSearch.Visible = True

        ' Delete is enabled only when the form's own rights string contains "D".
        If Me.AccessibleDescription.Contains("D") Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If
    End Sub

End Class
