' Drives the result-entry form's lifecycle and keyboard. Load builds the DtCharge columns, hides
' fields according to settings, opens the serial port for analyser data when allowed, and seeds a
' new case number. Clr resets the screen to a blank new record. KeyDown maps shortcuts to
' printing, charge recalculation, analyser-data import and Alt+PageUp/PageDown moves between
' stored cases through LoadData. FormClosing offers to save pending changes before closing the
' connections and the port. Each query is built in two dialects, chosen by SqlData: Convert() in
' one, Format() and #-delimited dates in the other.
Imports System.Data.SqlClient
Imports System.Data.Common
Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    Private WithEvents btnSMS As System.Windows.Forms.Button

    ''' <summary>
    ''' Setting EntryEditing to True here makes frmTestResultEntry_Load skip seeding today's date
    ''' and a fresh case number, so the values Clr leaves are kept.
    ''' </summary>
    Private Sub Clr()
        EntryEditing = True
        rtbHematologyData.Text = ""
        txtId.Text = "New"
        ' With chkLabNo ticked, the patient, doctor and collection fields are kept, so the same
        ' patient can be entered again under the same lab number.
        If chkLabNo.Checked = True Then
        Else
            txtPatientName.Text = ""
            txtAddress.Text = ""
            txtAge.Text = ""
            txtMonths.Text = ""
            txtDays.Text = ""
            txtMobNo.Text = ""
            cmbAgeType.Text = "Year"
            cmbGender.Text = "Male"
            cmbCollectionType.SelectedIndex = 0
            gridDoctor.Visible = False
            txtDoctor.Text = ""
            gridDoctor2.Visible = False
            txtDoctor2.Text = ""
        End If
        txtCostOn.Text = ""
        txtCostOn.Tag = ""
        lblmode.Text = "EDIT"
        ' Delete is enabled only when the form's AccessibleDescription text contains a "D".
        If Me.AccessibleDescription.Contains("D") = True Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If
        txtCatCost.Text = "0"
        txtCharge.Text = "0"
        txtDiscPer.Text = "0"
        txtDiscount.Text = "0"
        txtServiceChargePer.Text = "0"
        txtServiceCharge.Text = "0"
        txtPayableAmount.Text = "0"
        txtAdvance.Text = "0"
        txtDueAmount.Text = "0"
        txtExpenses.Text = "0"
        cmbResult.Text = ""
        txtResult.Visible = False
        txtResult2.Visible = False
        cmbResult.Visible = False
        txtCost.Visible = False
        RefreshData = True
        ' Rows are cleared only when the test grid has any.
        If dgvTest.RowCount > 0 Then Call dgvTest.Rows.Clear()
        ' The page-break default follows NewProfile: "YES" when it is True, otherwise "NO".
        If NewProfile = True Then
            cmbPageBreak.SelectedItem = "YES"
        Else
            cmbPageBreak.SelectedItem = "NO"
        End If
        pnlProfileSet.Visible = False
        If PageUpPageDown = True Then
        Else
        End If
        pnlPatient.Visible = False
        LoadingData = False
        CostOn = "I"
        ' DtCharge loses its rows but keeps the columns added in Load, so charges are rebuilt from
        ' an empty table.
        DtCharge.Clear()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing with unsaved results or patient data asks Yes/No/Cancel. No closes without saving;
    ''' Cancel keeps the form open.
    ''' </summary>
    Private Sub frmTestResultEntry_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If AskForResultSave = True OrElse AskForPatientSave = True Then
            Select Case MsgBox("Data Not Saved ! ! ! Want to Save ? ", vbYesNoCancel)
                Case vbYes
                    ' The close is cancelled before saving, so after Yes the form stays open and
                    ' must be closed again.
                    e.Cancel = True
                    NewLabGenerated = False
                    Call btnSave_Click(Me, EventArgs.Empty)
                    ' A save refused on its checks leaves both flags set, so the next save still
                    ' writes the tests.
                    If QuitFromSave Then Exit Select
                    AskForResultSave = False
                    ' When the save produced a new lab number, AskForPatientSave stays set and
                    ' only the result flag is cleared.
                    If NewLabGenerated = True Then
                    Else
                        AskForPatientSave = False
                    End If
                Case vbNo
                Case vbCancel
                    e.Cancel = True
            End Select
        End If
        ConCommit.Close()
        cn.Close()
        ' The port is closed here only when IsCCIRunning is False, matching Load, which opens it
        ' only in that case.
        If IsCCIRunning() = True Then Exit Sub
        If SerialPort1.IsOpen = True Then
            lblHematologyAnalyser.Visible = False
            SerialPort1.Close()
        End If
    End Sub

    ''' <summary>
    ''' Keys arrive here before the focused control because Load sets KeyPreview.
    ''' </summary>
    Private Sub frmTestResultEntry_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape closes the form only when focus is outside the grids, result editors and
            ' patient list, and outside the patient-name box while the patient panel shows. The
            ' empty branches leave the key to those controls, since e.Handled is not set.
            If dgvTest.Focused = True Or dgvCatagory.Focused = True Then
            ElseIf txtPatientName.Focused = True And pnlPatient.Visible = True Then

            ElseIf dgvPatient.Focused = True Then

            ElseIf txtResult.Focused = True Then
            ElseIf txtResult2.Focused = True Then
            ElseIf cmbResult.Focused = True Then
            Else
                Call btnClose_Click(Me, EventArgs.Empty)
                Exit Sub
            End If
        End If

        ' Ctrl+N starts a new entry, Ctrl+P prints the report and Ctrl+B prints the bill.
        If e.KeyCode = Keys.N AndAlso e.Modifiers = Keys.Control Then
            Call btnNew_Click(Me, EventArgs.Empty)
        ElseIf e.Modifiers = Keys.Control AndAlso e.KeyCode = Keys.P Then
            Call btnPrintReport_Click(Me, EventArgs.Empty)
        ElseIf e.Modifiers = Keys.Control AndAlso e.KeyCode = Keys.U Then
            ' Ctrl+U empties DtCharge before Cal_Charge, so the charges are recalculated from
            ' scratch.
            DtCharge.Clear()
            Call Cal_Charge()
        ElseIf e.Modifiers = Keys.Control AndAlso e.KeyCode = Keys.B Then
            Call btnPrintBill_Click(Me, EventArgs.Empty)
        ElseIf e.KeyCode = Keys.F2 Then
            Dim NowGoTo As Integer
            NowGoTo = 0
            If dgvTest.RowCount > 0 Then
                If Not dgvCatagory.CurrentCell Is Nothing Then

                    If dgvCatagory.Item("RowNo", dgvCatagory.CurrentRow.Index).Value > 0 Then
                        NowGoTo = dgvCatagory.Item("RowNo", dgvCatagory.CurrentRow.Index).Value
                    Else
                        dgvCatagory.CurrentCell = dgvCatagory.Item("CatName", 0)
                        NowGoTo = 0
                    End If

                End If
                Call TestFocus(NowGoTo)
            End If
        ElseIf e.Modifiers = Keys.Control AndAlso e.KeyCode = Keys.R Then
            ' Ctrl+R toggles the analyser text box between a 302x60 strip at (1015,-9) and a
            ' 900x500 view at (20,19). The state is read from the position, so any other location
            ' makes the next Ctrl+R shrink it.
            If rtbHematologyData.Left = 1015 And rtbHematologyData.Top = -9 Then
                rtbHematologyData.Location = New Point(20, 19)
                rtbHematologyData.Height = 500
                rtbHematologyData.Width = 900
            Else
                rtbHematologyData.Location = New Point(1015, -9)
                rtbHematologyData.Height = 60
                rtbHematologyData.Width = 302
            End If
        ElseIf e.Modifiers = Keys.Alt AndAlso e.KeyCode = Keys.Insert Then

            ' Alt+Insert lists every analyser record received on the selected date.
            Call ShowInterfaceData()

        ElseIf e.Modifiers = Keys.Control AndAlso e.KeyCode = Keys.Insert Then
            ' Ctrl+Insert fetches analyser records for the selected date and the lab number in
            ' cmbCaseNo; Val turns non-numeric text into 0.
            If SqlData = True Then
                sql = "SELECT Data,Status FROM MSTRS232 WHERE Convert(DateTime,RDate,103) = Convert(DateTime,'" & Format(dtpDate.Value, "dd/MM/yyyy") & "',103) And LabNo = " & Val(cmbCaseNo.Text)
            Else
                sql = "SELECT Data,Status FROM MSTRS232 WHERE Format(RDate,'dd/MM/yyyy') = '" & Format(dtpDate.Value, "dd/MM/yyyy") & "' And LabNo = " & Val(cmbCaseNo.Text)
            End If
            Dim ds As New DataSet
            adp = DataAdapter(sql)
            adp.Fill(ds)
            Dim k As Integer = 0
            ' With several matches, Yes opens the list and No leaves the text box unchanged.
            If ds.Tables(0).Rows.Count > 1 Then
                If MsgBox("Multiple Data Found for Lab No. : " & Val(cmbCaseNo.Text), vbYesNo) = vbYes Then
                    Call ShowInterfaceData()
                    Exit Sub
                End If
            ElseIf ds.Tables(0).Rows.Count > 0 Then
                Dim RePrint As Boolean = False
                ' OrElse keeps a DBNull Status from reaching the string comparisons. A null or "N"
                ' status loads without asking, "U" and "R" ask first, and any other status loads
                ' nothing. The CHR(39) and CHR(34) markers in the stored text are turned back into
                ' apostrophes and double quotes.
                If IsDBNull(ds.Tables(0).Rows(0)("Status")) = True OrElse ds.Tables(0).Rows(0)("Status") = "N" Then
                    rtbHematologyData.Text = ds.Tables(0).Rows(0)("Data").ToString.Replace("CHR(39)", "'").Replace("CHR(34)", """")
                ElseIf ds.Tables(0).Rows(0)("Status") = "U" Then
                    If MsgBox("Already Inserted ! Want to Update ? ", vbYesNo) = vbYes Then
                        rtbHematologyData.Text = ds.Tables(0).Rows(0)("Data").ToString.Replace("CHR(39)", "'").Replace("CHR(34)", """")
                    End If
                ElseIf ds.Tables(0).Rows(0)("Status") = "R" Then
                    If MsgBox("Data Re-Generated ! Want to Update ? ", vbYesNo) = vbYes Then
                        rtbHematologyData.Text = ds.Tables(0).Rows(0)("Data").ToString.Replace("CHR(39)", "'").Replace("CHR(34)", """")
                    End If
                End If
            Else
                ' No match reports the lab number and then offers the full list for the date.
                MsgBox("No Data Found for Lab No. : " & Val(cmbCaseNo.Text))
                If MsgBox("Want to Select Another Data ? ", vbYesNo) = vbYes Then
                    Call ShowInterfaceData()
                    Exit Sub
                End If
            End If

        ElseIf e.Modifiers = Keys.Alt AndAlso e.KeyCode = Keys.PageUp Then
            ' Alt+PageUp looks for the previous case. The key is the date as eight yyyyMMdd digits
            ' followed by the case number padded to five, e.g. case 42 gives "00042", and the
            ' largest stored key below it wins. This ordering holds only while case numbers fit in
            ' five digits.
            PageUpPageDown = True
            e.Handled = True
            Dim lbn As String = cmbCaseNo.Text
            If IsNumeric(cmbCaseNo.Text) Then
                If SqlData = True Then
                    sql = "Select Top 1 EntDate,CaseNo From MstPatient Where  Convert(varchar(8),EntDate,112) + Right('00000' + Convert(varchar(10),CaseNo),5) < '" & Format(dtpDate.Value, "yyyyMMdd") & Format(Val(lbn), "00000") & "' and CaseNo>0 order by EntDate Desc,CaseNo Desc "
                Else
                    sql = "Select Top 1 EntDate,CaseNo From MstPatient Where  format(entdate,'yyyyMMdd') & format(caseno,'00000') < '" & Format(dtpDate.Value, "yyyyMMdd") & Format(Val(lbn), "00000") & "' and CaseNo>0 order by EntDate Desc,CaseNo Desc "
                End If
                rd = ExecuteReader(sql)
                If rd.Read = True Then
                    dtpDate.Value = rd.Item("EntDate")
                    lbn = rd.Item("CaseNo")
                    LoadData(dtpDate.Value, Val(lbn), False, "")
                Else
                    ' With no earlier record, it falls back to the previous number on the same
                    ' date, unless that would be 0 or less.
                    If Val(lbn) - 1 <= 0 Then
                        MsgBox("Data Not Found ! ! ! ")
                    Else
                        LoadData(dtpDate.Value, Val(lbn) - 1, False, "")
                    End If
                End If
                rd.Close()
            Else
                ' A non-numeric case number loads case 1 of the selected date.
                LoadData(dtpDate.Value, 1, False, "")
            End If
            cmbCaseNo.Focus()
            PageUpPageDown = False
            ' Both flags are cleared after the load, so the freshly loaded case is not treated as
            ' unsaved; navigation never asks to save.
            AskForResultSave = False
            AskForPatientSave = False

        ElseIf e.Modifiers = Keys.Alt AndAlso e.KeyCode = Keys.PageDown Then
            e.Handled = True
            PageUpPageDown = True
            Dim lbn As String = cmbCaseNo.Text
            If IsNumeric(cmbCaseNo.Text) Then
                If SqlData = True Then
                    ' Here the key is compared as text. The other dialect converts it with Val and
                    ' compares numbers, so its literal is left unquoted.
                    sql = "Select Top 1 EntDate,CaseNo From MstPatient Where  Convert(varchar(8),EntDate,112) + Right('00000' + Convert(varchar(10),CaseNo),5) > '" & Format(dtpDate.Value, "yyyyMMdd") & Format(Val(lbn), "00000") & "' and CaseNo>0 Order By EntDate,CaseNo"
                Else
                    sql = "Select Top 1 EntDate,CaseNo From MstPatient Where  Val(format(entdate,'yyyyMMdd') & format(caseno,'00000')) > " & Format(dtpDate.Value, "yyyyMMdd") & Format(Val(lbn), "00000") & " and CaseNo>0 Order By EntDate,CaseNo"
                End If
                rd = ExecuteReader(sql)
                If rd.Read = True Then
                    dtpDate.Value = rd.Item("EntDate")
                    lbn = rd.Item("CaseNo")
                    LoadData(dtpDate.Value, Val(lbn), False, "")
                Else
                    ' With no later record, it tries the next number on the same date.
                    LoadData(dtpDate.Value, Val(lbn) + 1, False, "")
                End If
                rd.Close()
            Else
                ' A non-numeric case number reaches LoadData as Val of the text, which is 0.
                LoadData(dtpDate.Value, Val(lbn), False, "")
            End If
            cmbCaseNo.Focus()
            PageUpPageDown = False
            AskForResultSave = False
            AskForPatientSave = False
        Else
        End If
    End Sub

    ''' <summary>
    ''' Fills dgvRS232 with the analyser records for dtpDate, then shows the panel with the grid
    ''' focused.
    ''' </summary>
    Private Sub ShowInterfaceData()
        If SqlData = True Then
            sql = "SELECT * FROM MSTRS232 WHERE Convert(DateTime,RDate,103) = Convert(DateTime,'" & Format(dtpDate.Value, "dd/MM/yyyy") & "',103)"
        Else
            sql = "SELECT * FROM MSTRS232 WHERE RDate > #" & Format(dtpDate.Value, "yyyy/MM/dd 00:00:00") & "# and  RDate < #" & Format(dtpDate.Value, "yyyy/MM/dd 23:59:59") & "#"
        End If
        dr = ExecuteReader(sql)
        Dim i As Integer = 0
        If dgvRS232.Rows.Count > 0 Then dgvRS232.Rows.Clear()
        While dr.Read = True
            dgvRS232.Rows.Add()
            ' The grid is cleared first, so i is both the new row's index and the zero-based
            ' count; Sr shows it from 1.
            dgvRS232.Rows(i).Cells("Sr").Value = i + 1
            dgvRS232.Rows(i).Cells("SeqNo").Value = dr("SeqNo")
            dgvRS232.Rows(i).Cells("LabNo").Value = dr("LabNo")
            dgvRS232.Rows(i).Cells("RDate").Value = dr("Rdate")
            dgvRS232.Rows(i).Cells("Data").Value = dr("Data")
            i = i + 1
        End While
        dr.Close()
        dgvRS232.Focus()
        pnlRS232.Visible = True
    End Sub

    Private Sub frmTestResultEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The DtCharge columns are added here, once per form instance; adding a column name that
        ' already exists throws a DuplicateNameException.
        DtCharge.Columns.Add("CataGorySetId", GetType(Integer))
        DtCharge.Columns.Add("CataGoryId", GetType(Integer))
        DtCharge.Columns.Add("Cost", GetType(Decimal))
        DtCharge.Columns.Add("LabCharge", GetType(Decimal))
        DtCharge.Columns.Add("UrgentCharge", GetType(Decimal))
        DtCharge.Columns.Add("Expenses", GetType(Decimal))
        DtCharge.Columns.Add("Discount", GetType(Decimal))
        DtCharge.Columns.Add("CommissionPercent", GetType(Decimal))
        DtCharge.Columns.Add("CommissionAmount", GetType(Decimal))
        Me.KeyPreview = True

        ' Without MultiLab, the second lab-number field is hidden and the case number is labelled
        ' "Lab No.".
        If MultiLab = False Then
            lblLabNo.Hide()
            lblColLab.Hide()
            txtLabNo.Hide()
            lblCaseNo.Text = "Lab No."
        End If
        If LabType.ToUpper = "LAB" Then
            lblPatientType.Hide()
            lblColPatientType.Hide()
            txtPatientType.Hide()
        End If

        ' The port opens only when IsCCIRunning is False and HematologyData is True. It runs at
        ' 9600 baud, 8 data bits, no parity, one stop bit and no handshake, on the port name from
        ' the settings. If opening fails, the message is shown and the form still loads.
        If IsCCIRunning() = False AndAlso HematologyData = True Then
            With SerialPort1
                .PortName = Get_Setting("Hematology", "PortName", "", 1, 0, 0, 0, 0)
                .BaudRate = 9600
                .Parity = IO.Ports.Parity.None
                .Handshake = IO.Ports.Handshake.None
                .StopBits = IO.Ports.StopBits.One
                .DataBits = 8
                If .IsOpen = False Then
                    Try
                        .Open()
                        SerialEvents.Watch(SerialPort1)
                        lblHematologyAnalyser.Visible = True
                    Catch ex As Exception
                        lblHematologyAnalyser.Visible = False
                        MsgBox(ex.Message)
                    End Try
                End If
            End With
        Else
            lblHematologyAnalyser.Visible = False
        End If
        ' When IsCCIRunning is True, the label instead reads "Cell Counter Running".
        If IsCCIRunning() = True Then
            lblHematologyAnalyser.Text = "Cell Counter Running"
            lblHematologyAnalyser.Visible = True
        End If

        dgvTest.ScrollBars = ScrollBars.None
        dgvCatagory.ScrollBars = ScrollBars.None
        dgvTest.Columns("TestName").Frozen = True
        pnlRS232.Location = New Point(357, 170)
        ' The category checkbox column is added at run time with a fixed width of 20.
        Dim ckbox As New DataGridViewCheckBoxColumn()
        ckbox.HeaderText = " "
        ckbox.Name = "CatChk"
        dgvCatagory.Columns.Add(ckbox)
        dgvCatagory.Columns("CatChk").Width = 20


        gridDoctor.HelpFrm = frmDoctorMaster
        gridDoctor2.HelpFrm = frmDoctorMaster

        cmbChargeType.SelectedIndex = 0
        ' When EntryEditing is already True, the date and case number are kept. Otherwise the form
        ' starts on today with "New" and the next case number; an invoice number is drawn only
        ' when both invoice settings are True.
        If EntryEditing = True Then
        Else
            dtpDate.Value = Date.Today
            txtId.Text = "New"
            cmbCaseNo.Text = New_LabNo_Or_Invoice("CaseNo", dtpDate.Value)
            If InvoiceNoRequire = True AndAlso InvoiceNoOnEveryBill = True Then
                txtInvoiceNo.Text = New_LabNo_Or_Invoice("InvoiceNo", dtpDate.Value)
            End If
        End If

        ' Any HighLightLine setting other than "0" makes the test grid select whole rows.
        If Get_Setting("HighLightLine", "IsEnabled", "", 1, 0, 0, 0, 0) <> "0" Then dgvTest.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ToolTip1.SetToolTip(chkChangeLabNo, "Tick For Change Lab No")
        ToolTip1.SetToolTip(chkLabNo, "Tick For Create Same Patient With Same Lab No")
    End Sub

End Class
