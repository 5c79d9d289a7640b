' Backs the patient and billing fields of the result-entry form: a name search that fills the
' patient details from an earlier visit, doctor pickers that turn back into text boxes, combo
' boxes checked against fixed lists, and amount boxes kept in step with each other. Most
' TextChanged handlers set the shared AskForPatientSave flag when EntryEditing is False or
' ResultFormLoaded is True. When the user types in an amount box, Cal_Amount runs. A change of
' charge type runs Cal_Charge, which totals DtCharge and then calls Cal_Amount. For result entry,
' MaxLength and txtResult_TextChanged press keys for the user or swap txtResult for cmbResult, and
' btnResult is drawn as a frame around whichever of the two is visible.
Imports System.Data.SqlClient

Imports System.ComponentModel

Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the Data cell of dgvRS232's current row into rtbHematologyData, turning the literal
    ''' text "CHR(39)" and "CHR(34)" back into an apostrophe and a double quote. If the row's LabNo
    ''' differs from cmbCaseNo, the user must confirm first.
    ''' </summary>
    Private Sub Update_Data()
        ' Both sides go through Val, so "012" matches "12", and two values that are not numbers
        ' both read as 0 and match.
        If Val(dgvRS232.CurrentRow.Cells("LabNo").Value) = Val(cmbCaseNo.Text) Then
            rtbHematologyData.Text = dgvRS232.CurrentRow.Cells("Data").Value.Replace("CHR(39)", Chr(39)).Replace("CHR(34)", Chr(34))
        Else
            If MsgBox("Different Lab No. : " & dgvRS232.CurrentRow.Cells("LabNo").Value & " ! Want to Insert Data ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                rtbHematologyData.Text = dgvRS232.CurrentRow.Cells("Data").Value.Replace("CHR(39)", Chr(39)).Replace("CHR(34)", Chr(34))
            End If
        End If
        ' The panel closes whether or not the data was taken.
        pnlRS232.Visible = False
    End Sub

    Private Sub dgvRS232_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles dgvRS232.MouseDoubleClick
        ' CCIData is True only while Update_Data runs. Any handler fired by the rtbHematologyData
        ' text change sees it set, and it is cleared right after.
        CCIData = True
        Update_Data()
        CCIData = False
    End Sub
    ''' <summary>
    ''' Releasing any key in the doctor picker, not only Enter, moves focus on to the mobile number
    ''' box.
    ''' </summary>
    Private Sub gridDoctor_TKeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles gridDoctor.TKeyUp
        txtMobNo.Focus()
    End Sub

    ''' <summary>
    ''' Releasing any key in the second doctor picker sends focus to txtDoctor.
    ''' </summary>
    Private Sub gridDoctor2_TKeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles gridDoctor2.TKeyUp
        txtDoctor.Focus()
    End Sub

    Private Sub gridDoctor_TLostFocus(sender As Object, e As System.EventArgs) Handles gridDoctor.TLostFocus
        LostColor(gridDoctor.TextBox1)
        ' The grid is swapped back to the text box, which takes the name chosen, only when focus
        ' has left the grid for good. Moving into its own list controls keeps it open.
        If gridDoctor.dgvNew.Focused = False AndAlso gridDoctor.DataGridView1.Focused = False Then
            txtDoctor.Text = gridDoctor.TextBox1.Text
            gridDoctor.Visible = False
            txtDoctor.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Works like gridDoctor_TLostFocus, but copies the picked name into txtDoctor2.
    ''' </summary>
    Private Sub gridDoctor2_TLostFocus(sender As Object, e As System.EventArgs) Handles gridDoctor2.TLostFocus
        LostColor(gridDoctor2.TextBox1)
        If gridDoctor2.dgvNew.Focused = False AndAlso gridDoctor2.DataGridView1.Focused = False Then
            txtDoctor2.Text = gridDoctor2.TextBox1.Text
            gridDoctor2.Visible = False
            txtDoctor2.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Ticking the box starts a fresh entry, and the box then unticks itself, so it behaves like a
    ''' one-shot button.
    ''' </summary>
    Private Sub chkLabNo_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkLabNo.CheckedChanged
        If chkLabNo.Checked = True Then
            ' Set before LoadData so that the handlers gated on ResultFormLoaded react to the
            ' fields that LoadData fills.
            ResultFormLoaded = True

            txtId.Text = "New"
            ' txtId was just set to "New", so ptSearch is always False on this path.
            If txtId.Text = "Search" Then ptSearch = True Else ptSearch = False
            LoadData(dtpDate.Value, cmbCaseNo.Text, ptSearch, txtId.Text)

            ' A new invoice number is drawn only when both settings are on. Otherwise txtInvoiceNo
            ' keeps whatever LoadData left in it.
            If InvoiceNoRequire = True AndAlso InvoiceNoOnEveryBill = True Then txtInvoiceNo.Text = New_LabNo_Or_Invoice("InvoiceNo", dtpDate.Value)

            ' With EntryEditing False, each field edit below sets AskForPatientSave.
            EntryEditing = False
            ' Unticking raises CheckedChanged again, but the unchecked case does nothing, so there
            ' is no loop.
            chkLabNo.Checked = False

            txtSearchCatagory.Focus()
        End If
    End Sub
    ''' <summary>
    ''' In the patient search grid, V opens the report for the highlighted patient, Esc closes the
    ''' panel, and Enter copies the highlighted row into the patient fields.
    ''' </summary>
    Private Sub dgvPatient_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvPatient.KeyDown
        If e.KeyCode = Keys.V Then
            If dgvPatient.Focused = True Then
                ' PatientId is a hidden column, yet it still holds the value read here.
                ShowReport(dgvPatient.CurrentRow.Cells("PatientId").Value)
            End If
        End If

        If e.KeyCode = Keys.Escape Then
            pnlPatient.Visible = False
            txtPatientName.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Dim c As Integer
            ' The row is read through its index; it is the row under the cursor when Enter was
            ' pressed.
            c = dgvPatient.CurrentRow.Index

            With dgvPatient.Rows(c)
                txtMobNo.Text = .Cells("MobNo").Value
                ' A null Age leaves txtAge as it was.
                If IsDBNull(.Cells("Age").Value) Then
                Else
                    txtAge.Text = CInt(.Cells("Age").Value)
                End If

                ' The one-letter codes Y, M and D become the combo text. Any other code leaves
                ' cmbAgeType unchanged, and "New Born" is never set from here.
                Select Case .Cells("AgeType").Value
                    Case "Y"
                        cmbAgeType.Text = "Year"
                    Case "M"
                        cmbAgeType.Text = "Month"
                    Case "D"
                        cmbAgeType.Text = "Day"
                End Select

                ' Only M and F are mapped; any other value leaves cmbGender untouched.
                Select Case .Cells("Gender").Value
                    Case "M"
                        cmbGender.Text = "Male"
                    Case "F"
                        cmbGender.Text = "Female"
                End Select

                txtPatientName.Text = .Cells("PatientName").Value
            End With

            pnlPatient.Visible = False
            ' Focus goes to the age box, the next field to check after the name.
            txtAge.Focus()
        End If
    End Sub
    Private Sub pnlPatient_VisibleChanged(sender As Object, e As System.EventArgs) Handles pnlPatient.VisibleChanged
        ' Runs on both show and hide. Whenever the grid is visible, the panel is pinned at (-1,
        ' 80).
        If dgvPatient.Visible Then pnlPatient.Location = New Point(-1, 80)
    End Sub
    Private Sub txtPatientName_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPatientName.KeyDown
        ' Up goes back one field. Down enters the search grid only when it has rows and is
        ' visible, and otherwise skips on to the age box.
        If e.KeyCode = Keys.Up Then keyShiftTab()
        If e.KeyCode = Keys.Down Then
            If dgvPatient.RowCount > 0 AndAlso dgvPatient.Visible = True Then
                dgvPatient.Focus()
            Else
                txtAge.Focus()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Fills dgvPatient with earlier patients whose name starts with the text typed. SqlData picks
    ''' the SQL Server form of the query (CASE, CONVERT style 103); otherwise a form using SWITCH
    ''' and Format with double-quoted literals is built.
    ''' </summary>
    Private Sub SearchPatient()
        If SqlData Then
            ' The typed name is placed inside single quotes, so each apostrophe is doubled; for
            ' example "ab'c" becomes 'ab''c%'. PatientType 'O' shows as OPD and 'I' as IPD, and a
            ' doctor whose ReferenceType is 'D' is prefixed "Dr.".
            sql = "Select A.PatientId,Convert(DateTime,A.EntDate,103) As EntDate,A.CaseNo,Case When A.PatientType='O' Then 'OPD' When A.PatientType='I' Then 'IPD' End  As PatientType,A.PatientName,A.Address,A.MobNo,A.Age,A.AgeType,A.Gender,A.CollectionType,Case When B.ReferenceType='D' Then 'Dr.'+B.DoctorName Else B.DoctorName End As ReferenceBy,A.PayableAmount From MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId Where A.PatientName Like '" & txtPatientName.Text.Replace("'", "''") & "%' Order By A.EntDate,A.CaseNo"
        Else
            ' In this dialect, double quotes delimit the literal, so double quotes in the name are
            ' the ones doubled.
            If txtId.Text = "New" Then
                sql = "Select A.PatientId,Format(A.EntDate,'dd/MM/yyyy') As EntDate,A.CaseNo,SWITCH(A.PatientType='O','OPD',A.PatientType='I','IPD') As PatientType,A.PatientName,A.Address,A.MobNo,A.Age,A.AgeType,A.Gender,A.CollectionType,SWITCH(B.ReferenceType='D','Dr.'+B.DoctorName ,B.ReferenceType<>'D',B.DoctorName) As ReferenceBy,A.PayableAmount From MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId  Where  A.PatientName Like """ & txtPatientName.Text.Replace("""", """""") & "%"" Order By A.EntDate,A.CaseNo"
            Else
                ' When an existing patient is being edited, that patient's own row is left out
                ' through PatientId <> Val(txtId). Only this branch filters that way.
                sql = "Select A.PatientId,Format(A.EntDate,'dd/MM/yyyy') As EntDate,A.CaseNo,SWITCH(A.PatientType='O','OPD',A.PatientType='I','IPD') As PatientType,A.PatientName,A.Address,A.MobNo,A.Age,A.AgeType,A.Gender,A.CollectionType,SWITCH(B.ReferenceType='D','Dr.'+B.DoctorName ,B.ReferenceType<>'D',B.DoctorName) As ReferenceBy,A.PayableAmount From MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId  Where (A.PatientId <> " & Val(txtId.Text) & ")  And A.PatientName Like """ & txtPatientName.Text.Replace("""", """""") & "%"" Order By A.EntDate,A.CaseNo"
            End If
        End If

        ' adp and ds are shared fields and are replaced on every search.
        adp = DataAdapter(sql)
        ds = New DataSet
        adp.Fill(ds, "MstPatient")
        dgvPatient.DataSource = ds.Tables(0)
        dgvControl(dgvPatient)

        ' These hidden columns still carry the values that dgvPatient_KeyDown copies into the form
        ' on Enter.
        dgvPatient.Columns("PatientId").Visible = False
        dgvPatient.Columns("PatientType").Visible = False
        dgvPatient.Columns("Address").Visible = False
        dgvPatient.Columns("Age").Visible = False
        dgvPatient.Columns("Gender").Visible = False
        dgvPatient.Columns("AgeType").Visible = False
        dgvPatient.Columns("MobNo").Visible = False

        dgvPatient.Columns("EntDate").HeaderText = "Date"
        ' The same column is labelled Case No. when MultiLab is set and Lab No. otherwise.
        If MultiLab Then
            dgvPatient.Columns("CaseNo").HeaderText = "Case No."
        Else
            dgvPatient.Columns("CaseNo").HeaderText = "Lab No."
        End If

        dgvPatient.Columns("PatientName").HeaderText = "Patient Name"
        dgvPatient.Columns("PayableAmount").HeaderText = "Charge"

        ' Widths are also set on hidden columns, so they take effect if those columns are shown
        ' later.
        dgvPatient.Columns("EntDate").Width = 65
        dgvPatient.Columns("CaseNo").Width = 50
        dgvPatient.Columns("PatientType").Width = 50
        dgvPatient.Columns("PatientName").Width = 270
        dgvPatient.Columns("PayableAmount").Width = 65
        dgvPatient.Columns("Age").Width = 35
        dgvPatient.Columns("Age").DefaultCellStyle.Format = "N0"
        dgvPatient.Columns("Age").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvPatient.Columns("AgeType").Width = 20
        dgvPatient.Columns("AgeType").HeaderText = ""
        dgvPatient.Columns("Gender").Width = 50
        dgvPatient.Columns("CollectionType").Visible = False
        If LabType.ToUpper = "LAB" Then
            dgvPatient.Columns("PatientType").Visible = False
        End If
        dgvPatient.Columns("ReferenceBy").Width = 270
        dgvPatient.Columns("ReferenceBy").HeaderText = "Reference By"
    End Sub
    Private Sub txtPatientName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPatientName.KeyUp
        ' Esc from the name box closes the search panel, just as Esc does inside the grid.
        If e.KeyCode = Keys.Escape Then
            pnlPatient.Visible = False
        End If
    End Sub
    Private Sub txtPatientName_LostFocus(sender As Object, e As System.EventArgs) Handles txtPatientName.LostFocus
        txtPatientName.BackColor = Color.LightCyan
    End Sub

    Private Sub txtAge_LostFocus(sender As Object, e As System.EventArgs) Handles txtAge.LostFocus
        LostColor(txtAge)
    End Sub

    Private Sub txtMonths_LostFocus(sender As Object, e As System.EventArgs) Handles txtMonths.LostFocus
        LostColor(txtMonths)
    End Sub

    Private Sub txtDays_LostFocus(sender As Object, e As System.EventArgs) Handles txtDays.LostFocus
        LostColor(txtDays)
    End Sub

    Private Sub txtMobNo_LostFocus(sender As Object, e As System.EventArgs) Handles txtMobNo.LostFocus
        LostColor(txtMobNo)
    End Sub

    ''' <summary>
    ''' Each tick swaps lblCatagory between MediumBlue and Red, so the label blinks while the timer
    ''' runs. Any other starting colour becomes MediumBlue on the first tick.
    ''' </summary>
    Private Sub tmrCatagory_Tick(sender As Object, e As System.EventArgs) Handles tmrCatagory.Tick
        If lblCatagory.ForeColor = Color.MediumBlue Then
            lblCatagory.ForeColor = Color.Red
        Else
            lblCatagory.ForeColor = Color.MediumBlue
        End If
    End Sub

    ''' <summary>
    ''' One handler serves the GotFocus of nine buttons and passes the button itself to GotColor;
    ''' the LostFocus handler below mirrors it.
    ''' </summary>
    Private Sub btnSave_GotFocus(sender As System.Object, e As System.EventArgs) Handles btnSave.GotFocus, btnPrint.GotFocus, btnCancel.GotFocus, btnSearch.GotFocus, btnNew.GotFocus, btnDelete.GotFocus, btnClose.GotFocus, btnPrintReport.GotFocus, btnPrintBill.GotFocus
        GotColor(sender)
    End Sub
    Private Sub btnSave_LostFocus(sender As Object, e As System.EventArgs) Handles btnSave.LostFocus, btnPrint.LostFocus, btnCancel.LostFocus, btnSearch.LostFocus, btnNew.LostFocus, btnDelete.LostFocus, btnClose.LostFocus, btnPrintReport.LostFocus, btnPrintBill.LostFocus
        LostColor(sender)
    End Sub
    Private Sub btnSave_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles btnSave.KeyDown
    End Sub
    ''' <summary>
    ''' Up on any of the listed buttons returns to result entry in dgvTest, or to txtDueAmount when
    ''' the grid has no rows.
    ''' </summary>
    Private Sub btnSave_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles btnSave.KeyUp, btnDelete.KeyUp, btnClose.KeyUp, btnSearch.KeyUp, btnNew.KeyUp, btnPrintReport.KeyUp, btnPrintBill.KeyUp
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            If dgvTest.RowCount > 0 Then
                dgvTest.Focus()
                ' CurrentCell is tested first because CurrentRow is Nothing when no cell is
                ' current, and AndAlso stops the row from being read then. A row with TestId above
                ' 0 is edited in place; otherwise TestFocus(0) runs first.
                If dgvTest.CurrentCell IsNot Nothing AndAlso dgvTest.CurrentRow.Cells("TestId").Value > 0 Then
                    txtResult.Visible = True
                    txtResult.Focus()
                Else
                    TestFocus(0)
                    txtResult.Visible = True
                    txtResult.Focus()
                End If
            Else
                txtDueAmount.Focus()
            End If
        End If
    End Sub

    Private Sub cmbAgeType_LostFocus(sender As Object, e As System.EventArgs) Handles cmbAgeType.LostFocus
        LostColor(cmbAgeType)
    End Sub
    Private Sub cmbAgeType_TextChanged(sender As Object, e As System.EventArgs) Handles cmbAgeType.TextChanged
        ' The same gate appears in every TextChanged handler here. The flag is only ever set to
        ' True in this file, never cleared.
        If EntryEditing = False OrElse ResultFormLoaded = True Then
            AskForPatientSave = True
        End If
    End Sub

    ''' <summary>
    ''' Setting e.Cancel keeps focus in the combo until its text exactly matches one of the four
    ''' values, letter case included.
    ''' </summary>
    Private Sub cmbAgeType_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbAgeType.Validating
        Select Case cmbAgeType.Text
            Case "Year", "Month", "Day", "New Born"
                Return
            Case Else
                e.Cancel = True
                MsgBox("Invalid Selection ")
        End Select
    End Sub

    Private Sub cmbGender_LostFocus(sender As Object, e As System.EventArgs) Handles cmbGender.LostFocus
        LostColor(cmbGender)
    End Sub
    Private Sub cmbGender_TextChanged(sender As Object, e As System.EventArgs) Handles cmbGender.TextChanged
        If EntryEditing = False OrElse ResultFormLoaded = True Then
            AskForPatientSave = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike the age type check, this one does not cancel. It shows the message and calls Focus,
    ''' and the match is case-sensitive.
    ''' </summary>
    Private Sub cmbGender_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbGender.Validating
        Select Case cmbGender.Text
            Case "Female", "Male"
                Return
            Case Else
                MsgBox("Invalid Selection ")
                cmbGender.Focus()
        End Select
    End Sub
    Private Sub cmbCollectionType_LostFocus(sender As Object, e As System.EventArgs) Handles cmbCollectionType.LostFocus
        LostColor(cmbCollectionType)
    End Sub
    Private Sub cmbCollectionType_TextChanged(sender As Object, e As System.EventArgs) Handles cmbCollectionType.TextChanged
        If EntryEditing = False OrElse ResultFormLoaded = True Then
            AskForPatientSave = True
        End If
    End Sub

    Private Sub cmbCollectionType_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbCollectionType.Validating
        ' The text is upper-cased first, so any letter case of the two values passes.
        Select Case UCase(cmbCollectionType.Text)
            Case "SAMPLE COLLECTED", "SAMPLE RECEIVED"
                Return
            Case Else
                MsgBox("Invalid Selection ")
                cmbCollectionType.Focus()
        End Select
    End Sub
    Private Sub cmbChargeType_TextChanged(sender As Object, e As System.EventArgs) Handles cmbChargeType.TextChanged
        If EntryEditing = False OrElse ResultFormLoaded = True Then
            AskForPatientSave = True
        End If
    End Sub
    Private Sub cmbChargeType_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbChargeType.Validating
        ' Like the collection type check, this ignores letter case.
        Select Case UCase(cmbChargeType.Text)
            Case "PATIENT CHARGE", "LAB CHARGE", "F.O.C.", "URGENT CHARGE"
                Return
            Case Else
                MsgBox("Invalid Selection ")
                cmbChargeType.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Presses Enter for the user once txtResult holds the length of value set for the current
    ''' test. A positive AccessibleDescription gives the number of decimal places; failing that, a
    ''' positive Tag gives the total length.
    ''' </summary>
    Private Function MaxLength() As Integer
        If Val(txtResult.AccessibleDescription) > 0 Then
            If txtResult.Text.Contains(".") Then
                Dim str() As String = txtResult.Text.Split("."c)
                ' Only the part after the first point is counted. For example, with
                ' AccessibleDescription "2", the text "4.25" gives "25", which has length 2, so
                ' Enter is sent.
                If str(1).Length = Val(txtResult.AccessibleDescription) Then
                    SendKeys.Send("{Enter}")
                End If
            End If
        ElseIf Val(txtResult.Tag) > 0 Then

            ' For example, with Tag "3", typing the third character of "123" sends Enter.
            If txtResult.Text.Length = Val(txtResult.Tag) Then
                SendKeys.Send("{Enter}")
            End If
        End If
    End Function

    Private Sub txtResult_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtResult.KeyPress

        If txtResult.Focused Then
            ' KeyPress fires before the typed key is added, so the check is queued to run once
            ' this keystroke is in the text.
            Me.BeginInvoke(New MethodInvoker(Sub() MaxLength()))
        End If
    End Sub
    Private Sub txtDueAmount_TextChanged(sender As Object, e As System.EventArgs) Handles txtDueAmount.TextChanged
        ' Besides setting the save flag, this colours the box Tomato while anything is due and
        ' LemonChiffon at zero or below.
        If EntryEditing = False OrElse ResultFormLoaded = True Then
            AskForPatientSave = True
        End If
        If Val(txtDueAmount.Text) > 0 Then
            txtDueAmount.BackColor = Color.Tomato
        Else
            txtDueAmount.BackColor = Color.LemonChiffon
        End If
        If txtDueAmount.Focused Then
            ' Only when the user types the due amount is the paid amount worked back from it; for
            ' example, payable 900 and due 600 give 300. txtAdvance is not focused, so its own
            ' TextChanged does not run Cal_Amount again.
            txtAdvance.Text = Dbl(txtPayableAmount.Text) - Dbl(txtDueAmount.Text)
            txtAdvance.Text = Math.Round(Dbl(txtAdvance.Text), 0).ToString("N0", info)
        End If
    End Sub
    Private Sub txtAge_TextChanged(sender As Object, e As System.EventArgs) Handles txtAge.TextChanged, txtDays.TextChanged, txtMonths.TextChanged
        If EntryEditing = False OrElse ResultFormLoaded = True Then AskForPatientSave = True
    End Sub
    Private Sub txtMobNo_TextChanged(sender As Object, e As System.EventArgs) Handles txtMobNo.TextChanged
        If EntryEditing = False OrElse ResultFormLoaded = True Then AskForPatientSave = True
    End Sub
    Private Sub txtDoctor_TextChanged(sender As Object, e As System.EventArgs) Handles txtDoctor.TextChanged
        If EntryEditing = False OrElse ResultFormLoaded = True Then AskForPatientSave = True
    End Sub
    Private Sub txtDoctor2_TextChanged(sender As Object, e As System.EventArgs) Handles txtDoctor2.TextChanged
        If EntryEditing = False OrElse ResultFormLoaded = True Then AskForPatientSave = True
    End Sub

    Private Sub txtExpenses_TextChanged(sender As Object, e As System.EventArgs) Handles txtExpenses.TextChanged
        If EntryEditing = False OrElse ResultFormLoaded = True Then AskForPatientSave = True
    End Sub
    Private Sub txtInvoiceNo_TextChanged(sender As Object, e As System.EventArgs) Handles txtInvoiceNo.TextChanged
        If EntryEditing = False OrElse ResultFormLoaded = True Then AskForPatientSave = True
    End Sub
    Private Sub txtCharge_Leave(sender As Object, e As System.EventArgs) Handles txtCharge.Leave, txtPayableAmount.Leave, txtDueAmount.Leave, txtExpenses.Leave, txtDiscount.Leave, txtDiscPer.Leave, txtCost.Leave, txtServiceChargePer.Leave, txtServiceCharge.Leave, txtAdvance.Leave
        ' A box left empty becomes "0" on leaving, so the Dbl calls in Cal_Amount and Cal_Charge
        ' read zero.
        If IsNothing(sender.Text) = False AndAlso sender.Text <> "" Then
        Else
            sender.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Covers seven amount boxes. txtDueAmount and txtExpenses have their own TextChanged handlers
    ''' and do not trigger Cal_Amount.
    ''' </summary>
    Private Sub Amount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdvance.TextChanged, txtCharge.TextChanged, txtDiscPer.TextChanged, txtDiscount.TextChanged, txtPayableAmount.TextChanged, txtServiceCharge.TextChanged, txtServiceChargePer.TextChanged
        If EntryEditing = False OrElse ResultFormLoaded = True Then AskForPatientSave = True
        ' Only the user's typing works the bill out again; the boxes filled by code leave it alone.
        If sender.Focused Then Cal_Amount(sender)
    End Sub

    Private Sub Amount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAdvance.Validating, txtCatCost.Validating, txtCharge.Validating, txtDiscPer.Validating, txtDiscount.Validating, txtDueAmount.Validating, txtExpenses.Validating, txtPayableAmount.Validating, txtServiceCharge.Validating, txtServiceChargePer.Validating
        ' Amounts are shown in whole units with group separators, as the due box shows the paid
        ' amount; percentages as plain numbers.
        If sender Is txtDiscPer OrElse sender Is txtServiceChargePer Then
            sender.Text = Dbl(sender.Text)
        Else
            ' Math.Round uses banker's rounding by default, so 2.5 shows as 2 and 3.5 as 4 before
            ' the N0 format adds group separators.
            sender.Text = Math.Round(Dbl(sender.Text), 0).ToString("N0", info)
        End If
    End Sub

    Private Sub cmbChargeType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbChargeType.SelectedIndexChanged
        ' Each charge type bills its own rate of the profiles (patient, lab or urgent); F.O.C. none.
        If ResultFormLoaded AndAlso LoadingData = False Then Cal_Charge()
    End Sub

    ''' <summary>
    ''' Totals into txtCharge the picked profiles' charges in DtCharge, at the rate of the charge
    ''' type (F.O.C. bills nothing), and their expenses into txtExpenses, then works the bill out
    ''' again (Cal_Amount). A profile taken in a profile set is left out, as the set's own row
    ''' carries its charge. When DtCharge is empty (Ctrl+U clears it) it is first filled afresh
    ''' from the picked profiles' present rates, with a row for each profile set among them.
    ''' </summary>
    Private Sub Cal_Charge()
        ' The rebuild happens only when DtCharge is empty and the profile table is loaded;
        ' otherwise the existing rows are totalled as they stand.
        If DtCharge.Rows.Count = 0 AndAlso DsCatagory.Tables.Contains("Catagory") Then
            Dim Sets As New List(Of Integer)
            For Each Cat As DataRow In DsCatagory.Tables("Catagory").Rows
                ' Only profiles with CatSel equal to 1 are picked.
                If Val(Cat("CatSel").ToString) <> 1 Then Continue For
                ' The values are given by position, so they must follow DtCharge's column order:
                ' set id, profile id, cost, lab charge, urgent charge, expenses, discount and
                ' commission, then 0.
                DtCharge.Rows.Add(Val(Cat("CatSetId").ToString), Cat("CatId"), Dbl(Cat("CatCost")), Dbl(Cat("CatLabCharge")), Dbl(Cat("CatUrgentCharge")), Dbl(Cat("CatExpenses")), Dbl(Cat("CatDiscount")), Dbl(Cat("CatCommission")), 0)
                ' Sets gathers each set id above 0 once, so each set's row is added a single time.
                If Val(Cat("CatSetId").ToString) > 0 AndAlso Not Sets.Contains(Val(Cat("CatSetId").ToString)) Then Sets.Add(Val(Cat("CatSetId").ToString))
            Next
            For Each SetId As Integer In Sets
                For Each CatSet As DataRow In ReadRows("Select * From MstCatagorySet Where CatagorySetId=@Id", SetId).Rows
                    ' A set's own row has profile id 0, which is what lets the skip test further
                    ' down count it.
                    DtCharge.Rows.Add(SetId, 0, Dbl(CatSet("Cost")), Dbl(CatSet("LabCharge")), Dbl(CatSet("UrgentCharge")), Dbl(CatSet("Expenses")), Dbl(CatSet("Discount")), 0, 0)
                Next
            Next
        End If
        ' Rate names the DtCharge column to total. Patient Charge, and any text other than the two
        ' checked, bills at Cost.
        Dim Rate As String = "Cost"
        If cmbChargeType.Text = "Lab Charge" Then Rate = "LabCharge"
        If cmbChargeType.Text = "Urgent Charge" Then Rate = "UrgentCharge"
        Dim Charge As Double = 0, Expenses As Double = 0
        For Each Row As DataRow In DtCharge.Rows
            ' Only rows with both a set and a profile id are skipped. For example, rows (5,a),
            ' (5,b), (5,0) and (0,c) total just (5,0) and (0,c).
            If Val(Row("CatagorySetId").ToString) > 0 AndAlso Val(Row("CatagoryId").ToString) > 0 Then Continue For
            ' Under F.O.C. the charge stays 0, but expenses are still added up.
            If cmbChargeType.Text <> "F.O.C." Then Charge += Dbl(Row(Rate))
            Expenses += Dbl(Row("Expenses"))
        Next
        txtCharge.Text = Charge.ToString("N0", info)
        txtExpenses.Text = Expenses.ToString("N0", info)
        ' Passing txtCharge makes Cal_Amount recompute discount and service charge from their
        ' percentages.
        Cal_Amount(txtCharge)
    End Sub

    ''' <summary>
    ''' Works the bill out again after a change in the box Changed. Discount and service charge are
    ''' taken on the total charge: a percentage gives its amount and an amount its percentage; a
    ''' payable amount typed in gives the discount. Payable is charge less discount plus service
    ''' charge, and due is payable less the amount paid. For example a charge of 1,000 with 10 %
    ''' discount and 300 paid gives payable 900 and due 600.
    ''' </summary>
    Private Sub Cal_Amount(ByVal Changed As Object)
        Dim Charge As Double = Dbl(txtCharge.Text)
        If Changed Is txtDiscount OrElse Changed Is txtPayableAmount Then
            ' For example, charge 1,000, service charge 50 and payable 950 typed in give a
            ' discount of 100, which then shows as 10 %.
            If Changed Is txtPayableAmount Then txtDiscount.Text = (Charge + Dbl(txtServiceCharge.Text) - Dbl(txtPayableAmount.Text)).ToString("N0", info)
            ' A charge of 0 gives 0 % instead of a division by zero.
            txtDiscPer.Text = IIf(Charge = 0, 0, Math.Round(Dbl(txtDiscount.Text) * 100 / Charge, 2))
        ElseIf Changed Is txtServiceCharge Then
            txtServiceChargePer.Text = IIf(Charge = 0, 0, Math.Round(Dbl(txtServiceCharge.Text) * 100 / Charge, 2))
        ElseIf Changed IsNot txtAdvance Then
            txtDiscount.Text = (Charge * Dbl(txtDiscPer.Text) / 100).ToString("N0", info)
            txtServiceCharge.Text = (Charge * Dbl(txtServiceChargePer.Text) / 100).ToString("N0", info)
        End If
        ' A payable amount the user is typing is never overwritten.
        If Changed IsNot txtPayableAmount Then txtPayableAmount.Text = (Charge - Dbl(txtDiscount.Text) + Dbl(txtServiceCharge.Text)).ToString("N0", info)
        ' The due amount is always refreshed. txtDueAmount is not focused here, so its handler
        ' does not rework the paid amount.
        txtDueAmount.Text = (Dbl(txtPayableAmount.Text) - Dbl(txtAdvance.Text)).ToString("N0", info)
    End Sub

    Private Sub txtResult_TextChanged(sender As Object, e As System.EventArgs) Handles txtResult.TextChanged
        ' In text mode, once the trimmed text reaches the length in TGoToNext, Down is sent to
        ' move to the next test. For example, with TGoToNext 3, "120" moves on.
        If TxtOrCmb = "T" AndAlso txtResult.Focused Then

            ''For Blank Value And No Value In dgvTest
            If Val(dgvTest.CurrentRow.Cells("TGoToNext").Value) > 0 Then
                If txtResult.Text.Trim.Length = Val(dgvTest.CurrentRow.Cells("TGoToNext").Value) Then
                    SendKeys.Send("{Down}")
                    Exit Sub
                End If
            End If
        End If

        ' In choice mode, the first typing that differs from the cell's value swaps txtResult for
        ' cmbResult, laid over the current cell at the same size.
        If TxtOrCmb = "C" AndAlso cmbResult.Visible = False AndAlso txtResult.Text.Length > 0 AndAlso txtResult.Text <> dgvTest.CurrentCell.Value AndAlso txtResult.Visible Then

            Dim x As Integer
            Dim y As Integer

            x = dgvTest.GetCellDisplayRectangle(dgvTest.CurrentCell.ColumnIndex, dgvTest.CurrentCell.RowIndex, False).Left + dgvTest.Left
            y = dgvTest.GetCellDisplayRectangle(dgvTest.CurrentCell.ColumnIndex, dgvTest.CurrentCell.RowIndex, False).Top + dgvTest.Top

            cmbResult.Size = dgvTest.CurrentCell.Size
            cmbResult.Location = New Point(x, y)
            ' Tvalue holds one option per line feed. Each option may carry a carriage return
            ' followed by its stored value, and otherwise gets "N". For example, "Pos" CR "P" LF
            ' "Neg" gives the rows (Pos, P) and (Neg, N).
            Dim cmbValue() As String = dgvTest.Item("Tvalue", dgvTest.CurrentRow.Index).Value.ToString.Split(vbLf)

            cmbResult.DisplayMember = "Text"
            cmbResult.ValueMember = "Value"
            Dim dt As New DataTable

            dt.Columns.Add("Text", GetType(String))
            dt.Columns.Add("Value", GetType(String))

            For Jk As Integer = 0 To cmbValue.Length - 1
                Dim asd() As String = cmbValue(Jk).Split(vbCr)
                If asd.Length > 1 Then
                    dt.Rows.Add(asd(0), asd(1))
                Else
                    dt.Rows.Add(asd(0), "N")
                End If
            Next
            cmbResult.DataSource = dt
            Dim W1 As Integer
            Dim W3 As Integer
            W1 = dgvTest.Columns(dgvTest.CurrentCell.ColumnIndex).Width
            ' W1 is the current column's width, W3 the combined width of the result, unit and
            ' range columns, and W2 the widest option text.
            W3 = dgvTest.Columns("TestResult").Width + dgvTest.Columns("Unit").Width + dgvTest.Columns("TestRange").Width
            Dim W2 As Integer = W1
            For Each Cmd As Object In cmbResult.Items
                ' Each item is a row view, and its Text column is put into lblComboLength so the
                ' label's width serves as the measure of that text.
                lblComboLength.Text = Cmd.ROW.ITEMARRAY(0)
                W2 = Math.Max(W2, lblComboLength.Width)
            Next

            ' The combo is widened only when an option is wider than the column, and never past
            ' W3. For example, W1 80 with a widest option of 120 gives 146, and a widest option of
            ' 350 with W3 300 gives 300.
            If W2 > W1 Then
                If W2 > W3 Then
                    cmbResult.Width = W3
                Else
                    cmbResult.Width = W2 + 26
                End If

            End If
            ' Changing visibility raises txtResult_VisibleChanged, which moves the btnResult frame
            ' onto the combo.
            cmbResult.Visible = True
            txtResult.Visible = False
            cmbResult.Focus()
        End If
    End Sub

    Private Sub gridProfileName_TKeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles gridProfileName.TKeyPress
        ' Enter in the profile picker searches only after the form has finished loading.
        If e.KeyChar = Chr(13) Then
            If ResultFormLoaded Then
                SearchRecord()
            End If
        End If
    End Sub

    Private Sub txtResult_VisibleChanged(sender As Object, e As System.EventArgs) Handles txtResult.VisibleChanged, cmbResult.VisibleChanged
        ' Hidden first, so when neither editor is visible the frame stays hidden.
        btnResult.Visible = False

        If txtResult.Visible = True Then
            btnResult.Width = txtResult.Width + 10
            btnResult.Height = txtResult.Height + 10
            ' The frame is 5 pixels larger on each side. For example, an editor at (100, 40) sized
            ' 80 by 20 gives a frame at (95, 35) sized 90 by 30.
            btnResult.Location = New Point(txtResult.Left - 5, txtResult.Top - 5)
            btnResult.BringToFront()
            ' The editor is brought forward after the frame, so it sits on top of it.
            txtResult.BringToFront()
            btnResult.Visible = True
        ElseIf cmbResult.Visible Then
            btnResult.Width = cmbResult.Width + 10
            btnResult.Height = cmbResult.Height + 10
            btnResult.Location = New Point(cmbResult.Left - 5, cmbResult.Top - 5)
            btnResult.BringToFront()
            cmbResult.BringToFront()
            btnResult.Visible = True
        End If


    End Sub


End Class
