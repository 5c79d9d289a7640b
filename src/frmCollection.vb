' Shows one day's patient collection in a grid and opens the entry, edit, bill and report forms
' for the selected patient. ShowCollection queries patients and their test categories for the
' picker's date, writes one header row per patient followed by hidden category rows, and puts the
' payable total and patient count into labels. DispRecord expands or collapses a patient's
' category rows by matching PatientId when the PlusMinus cell is clicked or keypad + or - is
' pressed. Buttons, shortcuts and context-menu items route to NewEntry, the edit setup,
' CrystalReport, CrystalPatientBill or frmTestReport. Each of these is gated on the string from
' Get_Right containing "F", or "F" or "S" for frmReport.
Imports System.Data.SqlClient
Imports System.Data.Common
Public Class frmCollection
    ''' <summary>
    ''' Clears the "SHOWN" marker that frmCollection_Shown writes into AccessibleName, so the marker
    ''' is present only between first showing and closing.
    ''' </summary>
    Private Sub frmCollection_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.AccessibleName = ""
    End Sub

    Private Sub frmCollection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Windows Forms draws pixels of exactly this grey as transparent.
        Me.TransparencyKey = Color.FromArgb(255, 171, 171, 171)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for dtpDate's day. A patient with two categories yields two query rows and
    ''' so three grid rows: a visible "[+]" header and two hidden category rows. Grouping depends on
    ''' one patient's rows arriving consecutively, because only a change of PatientId from the
    ''' previous row starts a new header.
    ''' </summary>
    Private Sub ShowCollection()
        Dim sum As Double
        Dim Doc As String, LastPatientId As String
        Dim dsRec As DataSet
        Dim ColRows, ColCnt, PatientCount As Integer
        Dim mainRow As Integer
        Dim rsCol As DataRow
        ' Scroll bars stay off while rows are added and are restored on both the empty exit and
        ' the normal exit.
        dgvCollection.ScrollBars = ScrollBars.None
        ' SqlData selects the SQL dialect. The first form quotes the date in single quotes with a
        ' flat join chain, and the other uses # date delimiters with the nested parentheses its
        ' joins need. In both, the Where on C.TestId keeps only patients with at least one
        ' TrnTestSub row whose TestId exceeds 10, and Distinct leaves one row per patient per
        ' category.
        If SqlData = True Then
            sql = "Select distinct D.CatagoryName,A.PatientId,A.InvoiceNo,A.CaseNo,A.PatientName,B.DoctorName,B.ReferenceType,A.PayableAmount,A.DueAmount From MstPatient A " & _
            "Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId  " & _
            "Left Outer Join TrnTestSub C On A.PatientId=C.PatientId " & _
            "Left Outer Join MstCatagory D On C.CatagoryId=D.CatagoryId " & _
            "Where  C.TestId>10 And A.EntDate = '" & OurDateFormat(dtpDate.Value, "yyyy/MM/dd") & "' Order By A.CaseNo"
        Else
            sql = "Select distinct D.CatagoryName,A.PatientId,A.InvoiceNo,A.CaseNo,A.PatientName,B.DoctorName,B.ReferenceType,A.PayableAmount,A.DueAmount " & _
                "From (((MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId) " & _
                "Left Outer Join TrnTestSub C On A.PatientId=C.PatientId) " & _
                "Left Outer Join MstCatagory D On C.CatagoryId=D.CatagoryId) " & _
                "Where C.TestId>10 And A.EntDate = #" & OurDateFormat(dtpDate.Value, "yyyy/MM/dd") & "# Order By A.CaseNo"
        End If

        dsRec = New DataSet
        ' The shared connection cn is opened only if closed, and each refresh fills a fresh
        ' DataSet.
        adpCol = DataAdapter(sql)
        If cn.State = ConnectionState.Closed Then cn.Open()
        adpCol.Fill(dsRec)
        If dgvCollection.Rows.Count > 0 Then dgvCollection.Rows.Clear()
        ' With both invoice settings on, the InvoiceNo column is shown and three columns shrink:
        ' CaseNo 60 to 40, Amount 67 to 55, ReferenceName 200 to 185. That frees 47 pixels for it.
        ' The layout is applied before the empty check, so it holds even when no rows come back.
        If InvoiceNoRequire = True AndAlso InvoiceNoOnEveryBill = True Then
            dgvCollection.Columns("InvoiceNo").Visible = True
            dgvCollection.Columns("CaseNo").Width = 40
            dgvCollection.Columns("Amount").Width = 55
            dgvCollection.Columns("ReferenceName").Width = 185
        Else
            dgvCollection.Columns("InvoiceNo").Visible = False
            dgvCollection.Columns("CaseNo").Width = 60
            dgvCollection.Columns("Amount").Width = 67
            dgvCollection.Columns("ReferenceName").Width = 200
        End If
        ' On an empty result the labels read "Rs.0" and "0", and the method leaves before the
        ' loop.
        If dsRec.Tables(0).Rows.Count > 0 Then

        Else
            lblCol.Text = "Rs.0"
            lblTotal.Text = "0"
            dgvCollection.ScrollBars = ScrollBars.Both
            Exit Sub
        End If
        sum = 0
        Doc = ""
        LastPatientId = ""
        PatientCount = 0

        For ColRows = 0 To dsRec.Tables(0).Rows.Count - 1
            rsCol = dsRec.Tables(0).Rows(ColRows)

            ' Doctor name gets "Dr." with no space only when ReferenceType is exactly "D", so name
            ' N becomes "Dr.N". A null ReferenceType leaves the name unchanged.
            Doc = rsCol("DoctorName").ToString
            If IsDBNull(rsCol("ReferenceType")) Then

            Else
                If rsCol("ReferenceType") = "D" Then
                    Doc = "Dr." & Doc
                End If
            End If
            ' The first row of a new PatientId adds the header row and also that row's own
            ' category row. Later rows for the same patient add only category rows.
            If LastPatientId <> rsCol("PatientId").ToString Then

                ' Values go in column order: PatientId, PlusMinus "[+]", InvoiceNo, CaseNo,
                ' PatientName, reference name, and DueAmount as text with group separators and no
                ' decimals.
                dgvCollection.Rows.Add(rsCol("PatientId").ToString, "[+]", rsCol("InvoiceNo").ToString, rsCol("CaseNo").ToString, rsCol("PatientName").ToString, Doc, Format(rsCol("DueAmount"), "##,##,##0"))
                ' The total adds PayableAmount once per patient, only on header rows, even though
                ' the header displays DueAmount.
                sum = sum + Dbl(rsCol("PayableAmount").ToString)
                PatientCount = PatientCount + 1

                ' A category row repeats PatientId so DispRecord can find it, puts CatagoryName in
                ' the PatientName column, and leaves PlusMinus as "" rather than Nothing, which
                ' DispRecord's Length check relies on.
                dgvCollection.Rows.Add(rsCol("PatientId").ToString, "", "", "", rsCol("CatagoryName").ToString, "", "")
                mainRow = dgvCollection.RowCount - 1
                ' The new row's PlusMinus is "", so it starts hidden, leaving every patient
                ' collapsed after a refresh.
                If dgvCollection.Rows(mainRow).Cells("PlusMinus").Value <> "[+]" Then dgvCollection.Rows(mainRow).Visible = False
            Else
                dgvCollection.Rows.Add(rsCol("PatientId").ToString, "", "", "", rsCol("CatagoryName").ToString, "", "")
                ColCnt = dgvCollection.RowCount - 1
                If dgvCollection.Rows(ColCnt).Cells("PlusMinus").Value <> "[+]" Then dgvCollection.Rows(ColCnt).Visible = False
            End If
            LastPatientId = rsCol("PatientId").ToString
        Next ColRows
        ' lblTotal gets the header count, and lblCol shows the Double with its default text. For
        ' payables of 500 and 300 the labels read "2" and "Rs.800".
        lblTotal.Text = PatientCount
        dgvCollection.Columns("Amount").DefaultCellStyle.Format = "N0"
        lblCol.Text = "Rs." & sum
        dgvCollection.ScrollBars = ScrollBars.Both
    End Sub



    ''' <summary>
    ''' Only clicks in the PlusMinus column toggle. The guards skip the call when the grid has no
    ''' columns or no current cell.
    ''' </summary>
    Private Sub dgvCollection_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCollection.CellClick
        If dgvCollection.Columns.Count > 0 Then
            If dgvCollection.CurrentCell IsNot Nothing Then
                If dgvCollection.CurrentCell.ColumnIndex = dgvCollection.Columns("PlusMinus").Index Then DispRecord()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Header rows are told apart by a non-empty PlusMinus. Expanding sets "[-]" in Verdana 10 and
    ''' shows every row with empty PlusMinus and the same PatientId. Collapsing sets "[+]" in
    ''' Verdana 9 and hides them. On a category row PlusMinus is "", so neither branch runs.
    ''' </summary>
    Private Sub DispRecord()
        Dim GPatientId, PatientRow, PatientRow1 As Integer
        If dgvCollection.RowCount > 0 Then
            ' PatientId is read into an Integer, so the later comparisons are numeric against each
            ' row's PatientId value.
            GPatientId = dgvCollection.CurrentRow.Cells("PatientId").Value
            If dgvCollection.CurrentRow.Cells("PlusMinus").Value = "[+]" Then
                dgvCollection.CurrentRow.Cells("PlusMinus").Style.Font = New Font("Verdana", 10)
                dgvCollection.CurrentRow.Cells("PlusMinus").Value = "[-]"

                For PatientRow = 0 To dgvCollection.RowCount - 1
                    ' Length is late-bound and needs every PlusMinus cell to hold a string, which
                    ' ShowCollection guarantees by writing "" into category rows.
                    If dgvCollection.Rows(PatientRow).Cells("PlusMinus").Value.length > 0 Then

                    Else
                        If dgvCollection.Rows(PatientRow).Cells("PatientId").Value = GPatientId Then
                            dgvCollection.Rows(PatientRow).Visible = True
                        End If
                    End If
                Next PatientRow
            ElseIf dgvCollection.CurrentRow.Cells("PlusMinus").Value = "[-]" Then
                dgvCollection.CurrentRow.Cells("PlusMinus").Value = "[+]"
                dgvCollection.CurrentRow.Cells("PlusMinus").Style.Font = New Font("Verdana", 9)
                For PatientRow1 = 0 To dgvCollection.RowCount - 1
                    If dgvCollection.Rows(PatientRow1).Cells("PlusMinus").Value.length > 0 Then

                    Else
                        If dgvCollection.Rows(PatientRow1).Cells("PatientId").Value = GPatientId Then
                            dgvCollection.Rows(PatientRow1).Visible = False
                        End If
                    End If

                Next PatientRow1
            End If
        End If
    End Sub

    Private Sub dtpDate_KeyDown(sender As Object, e As KeyEventArgs) Handles dtpDate.KeyDown
        ' AndAlso binds tighter than OrElse, so this means Ctrl+N, or F3 with any modifiers.
        If e.KeyCode = Keys.N AndAlso e.Modifiers = Keys.Control OrElse e.KeyCode = Keys.F3 Then
            NewEntry()
        End If
    End Sub

    Private Sub dtpDate_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dtpDate.KeyPress
        ' Enter in the picker moves focus to the grid.
        If e.KeyChar = ChrW(Keys.Enter) Then dgvCollection.Focus()
    End Sub

    ''' <summary>
    ''' This fires on every change of the picker's text, so each date change reloads the grid.
    ''' Mono's picker raises no TextChanged when its value changes, so ValueChanged is joined too.
    ''' </summary>
    Private Sub dtpDate_TextChanged(sender As Object, e As EventArgs) Handles dtpDate.TextChanged, dtpDate.ValueChanged
        ShowCollection()
    End Sub

    Private Sub dgvCollection_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvCollection.KeyDown
        ' Keys.Add and Keys.Subtract are the numeric-keypad keys. Handled keeps the grid from also
        ' acting on them.
        If e.KeyCode = Keys.Add OrElse e.KeyCode = Keys.Subtract Then
            e.Handled = True
            DispRecord()
        End If
        If e.KeyCode = Keys.N AndAlso e.Modifiers = Keys.Control OrElse e.KeyCode = Keys.F3 Then
            NewEntry()
        End If
        ' The bill and report shortcuts below sit in the ElseIf, so they are checked only when the
        ' key is not Ctrl+E or F4.
        If e.KeyCode = Keys.E AndAlso e.Modifiers = Keys.Control OrElse e.KeyCode = Keys.F4 Then
            If dgvCollection.RowCount > 0 Then
                If dgvCollection.CurrentRow.Index >= 0 Then
                    ' SoftwareType "OPD" edits through frmOPDEntry, and any other value uses
                    ' frmTestResultEntry. EntryEditing is set before Show, and the date, case
                    ' number, PatientId and the "Search" tag are filled in only after the form is
                    ' shown. On denial the method exits before filling any field.
                    If SoftwareType = "OPD" Then

                        frmOPDEntry.MdiParent = mdiParent1
                        frmOPDEntry.StartPosition = FormStartPosition.CenterScreen
                        frmOPDEntry.AccessibleDescription = Get_Right(UserCode, 1201)
                        frmOPDEntry.EntryEditing = True
                        If frmOPDEntry.AccessibleDescription.Contains("F") Then
                            frmOPDEntry.Show()
                        Else
                            Deny()
                            Exit Sub
                        End If

                        frmOPDEntry.lblmode.Text = "EDIT"
                        frmOPDEntry.dtpDate.Value = dtpDate.Value
                        frmOPDEntry.cmbCaseNo.Text = dgvCollection.CurrentRow.Cells("CaseNo").Value
                        frmOPDEntry.txtId.Text = dgvCollection.CurrentRow.Cells("PatientId").Value
                        frmOPDEntry.txtId.Tag = "Search"

                    Else

                        frmTestResultEntry.MdiParent = mdiParent1
                        frmTestResultEntry.StartPosition = FormStartPosition.CenterScreen
                        frmTestResultEntry.AccessibleDescription = Get_Right(UserCode, 1201)
                        frmTestResultEntry.EntryEditing = True
                        If frmTestResultEntry.AccessibleDescription.Contains("F") Then
                            frmTestResultEntry.Show()
                        Else
                            Deny()
                            Exit Sub
                        End If

                        frmTestResultEntry.lblmode.Text = "EDIT"
                        frmTestResultEntry.dtpDate.Value = dtpDate.Value
                        frmTestResultEntry.cmbCaseNo.Text = dgvCollection.CurrentRow.Cells("CaseNo").Value
                        frmTestResultEntry.txtId.Text = dgvCollection.CurrentRow.Cells("PatientId").Value
                        frmTestResultEntry.txtId.Tag = "Search"

                    End If

                End If
            End If
        ElseIf dgvCollection.RowCount > 0 Then
            If dgvCollection.CurrentRow.Index >= 0 Then
                If e.KeyCode = Keys.B AndAlso e.Modifiers = Keys.Control Then
                    ' ReportFormat 1 uses the shared frmReport path; any other value calls
                    ' frmTestReport directly with its own permission check.
                    If ReportFormat = 1 Then
                        CrystalPatientBill()
                    Else
                        frmTestReport.AccessibleDescription = Get_Right(UserCode, 1302)
                        If frmTestReport.AccessibleDescription.Contains("F") Then
                            frmTestReport.PatientBill(dgvCollection.CurrentRow.Cells("PatientId").Value)
                        Else : Deny()
                        End If
                    End If
                End If

                If e.KeyCode = Keys.V AndAlso e.Modifiers = Keys.Control Then
                    If ReportFormat = 1 Then
                        ' The report opens only if the patient has at least one TrnTestSub row
                        ' with TestId above 0 and a non-empty Result. Otherwise the scalar is
                        ' Nothing and a message is shown. SelectiveCatagory is reset to "" before
                        ' CrystalReport.
                        If ExecuteScalar("Select Top 1 PatientId From TrnTestSub Where TestId > 0 And Result <> '' and  PatientId=" & dgvCollection.CurrentRow.Cells("PatientId").Value) Is Nothing Then
                            MsgBox("Record Not Found ! ! ! ")
                        Else
                            SelectiveCatagory = ""
                            CrystalReport()
                        End If
                    Else
                        frmTestReport.AccessibleDescription = Get_Right(UserCode, 1301)
                        If frmTestReport.AccessibleDescription.Contains("F") Then
                            frmTestReport.PrintReport(dgvCollection.CurrentRow.Cells("PatientId").Value, "V")
                        Else : Deny()
                        End If
                    End If
                End If

                ' Ctrl+P repeats the Ctrl+V handling step for step, including the "V" argument to
                ' PrintReport.
                If e.KeyCode = Keys.P AndAlso e.Modifiers = Keys.Control Then
                    If ReportFormat = 1 Then
                        If ExecuteScalar("Select Top 1 PatientId From TrnTestSub Where TestId > 0 And Result <> '' and  PatientId=" & dgvCollection.CurrentRow.Cells("PatientId").Value) Is Nothing Then
                            MsgBox("Record Not Found ! ! ! ")
                        Else
                            SelectiveCatagory = ""
                            CrystalReport()
                        End If
                    Else
                        frmTestReport.AccessibleDescription = Get_Right(UserCode, 1301)
                        If frmTestReport.AccessibleDescription.Contains("F") Then
                            frmTestReport.PrintReport(dgvCollection.CurrentRow.Cells("PatientId").Value, "V")
                        Else : Deny()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets up the shared frmReport for the current row's patient, with AccessibleName
    ''' "PatientReport", Tag set to the PatientId and rights from Get_Right code 1301. Those
    ''' properties are assigned even when access is denied, and the form is shown only if the rights
    ''' string contains "F" or "S".
    ''' </summary>
    Private Sub CrystalReport()
        frmReport.AccessibleName = "PatientReport"
        frmReport.AccessibleDescription = Get_Right(UserCode, 1301)
        frmReport.Tag = dgvCollection.CurrentRow.Cells("PatientId").Value
        frmReport.MdiParent = mdiParent1
        If frmReport.AccessibleDescription.Contains("F") OrElse frmReport.AccessibleDescription.Contains("S") Then
            frmReport.Show()
        Else : Deny()
        End If

    End Sub

    ''' <summary>
    ''' Same as CrystalReport, but sets AccessibleName "PatientBill" and takes rights from code
    ''' 1302.
    ''' </summary>
    Private Sub CrystalPatientBill()
        frmReport.AccessibleName = "PatientBill"
        frmReport.AccessibleDescription = Get_Right(UserCode, 1302)
        frmReport.Tag = dgvCollection.CurrentRow.Cells("PatientId").Value
        frmReport.MdiParent = mdiParent1
        If frmReport.AccessibleDescription.Contains("F") OrElse frmReport.AccessibleDescription.Contains("S") Then
            frmReport.Show()
        Else : Deny()
        End If

    End Sub
    Private Sub frmCollection_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.AccessibleName = "SHOWN"
    End Sub

    ''' <summary>
    ''' When the form becomes visible, the grid must show today's data. If the picker already holds
    ''' today, assigning it would raise no change event, so ShowCollection is called directly.
    ''' Otherwise assigning Date.Today fires dtpDate_TextChanged, which reloads. A picker value that
    ''' carries a time of day does not equal Date.Today and takes the assignment branch.
    ''' </summary>
    Private Sub frmCollection_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            If dtpDate.Value = Date.Today Then
                ShowCollection()
            Else : dtpDate.Value = Date.Today
            End If
            dtpDate.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The collection form hides itself even when NewEntry denies access.
    ''' </summary>
    Private Sub btnPatientEntry_Click(sender As Object, e As EventArgs) Handles btnPatientEntry.Click
        NewEntry()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' As with Patient Entry, this form hides regardless of whether frmTestReport was allowed to
    ''' open.
    ''' </summary>
    Private Sub btnPatientReport_Click(sender As Object, e As EventArgs) Handles btnPatientReport.Click
        frmTestReport.MdiParent = mdiParent1
        frmTestReport.AccessibleDescription = Get_Right(UserCode, 1301)
        frmTestReport.StartPosition = FormStartPosition.CenterScreen
        If frmTestReport.AccessibleDescription.Contains("F") Then
            frmTestReport.Show()
        Else
            Deny()
        End If

        Me.Hide()
    End Sub

    ''' <summary>
    ''' The context-menu View path matches Ctrl+V.
    ''' </summary>
    Private Sub ViewReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewReportToolStripMenuItem.Click
        If dgvCollection.RowCount > 0 Then
            If dgvCollection.CurrentRow.Index >= 0 Then
                If ReportFormat = 1 Then
                    If ExecuteScalar("Select Top 1 PatientId From TrnTestSub Where TestId > 0 And Result <> '' and  PatientId=" & dgvCollection.CurrentRow.Cells("PatientId").Value) Is Nothing Then
                        MsgBox("Record Not Found ! ! ! ")
                    Else
                        SelectiveCatagory = ""
                        CrystalReport()
                    End If
                Else
                    frmTestReport.AccessibleDescription = Get_Right(UserCode, 1301)
                    If frmTestReport.AccessibleDescription.Contains("F") Then
                        frmTestReport.PrintReport(dgvCollection.CurrentRow.Cells("PatientId").Value, "V")
                    Else : Deny()
                    End If
                End If

            End If
        End If
    End Sub

    Private Sub NewEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewEntryToolStripMenuItem.Click
        NewEntry()
    End Sub

    ''' <summary>
    ''' Same as the Ctrl+E/F4 path, except that EntryEditing is set after Show here, not before.
    ''' </summary>
    Private Sub EditEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditEntryToolStripMenuItem.Click
        If dgvCollection.RowCount > 0 Then
            If dgvCollection.CurrentRow.Index >= 0 Then
                If SoftwareType = "OPD" Then
                    frmOPDEntry.MdiParent = mdiParent1
                    frmOPDEntry.StartPosition = FormStartPosition.CenterScreen
                    frmOPDEntry.AccessibleDescription = Get_Right(UserCode, 1201)
                    If frmOPDEntry.AccessibleDescription.Contains("F") Then
                        frmOPDEntry.Show()
                    Else
                        Deny()
                        Exit Sub
                    End If
                    frmOPDEntry.lblmode.Text = "EDIT"
                    frmOPDEntry.EntryEditing = True
                    frmOPDEntry.dtpDate.Value = dtpDate.Value
                    frmOPDEntry.cmbCaseNo.Text = dgvCollection.CurrentRow.Cells("CaseNo").Value
                    frmOPDEntry.txtId.Text = dgvCollection.CurrentRow.Cells("PatientId").Value
                    frmOPDEntry.txtId.Tag = "Search"

                Else

                    frmTestResultEntry.MdiParent = mdiParent1
                    frmTestResultEntry.StartPosition = FormStartPosition.CenterScreen
                    frmTestResultEntry.AccessibleDescription = Get_Right(UserCode, 1201)
                    If frmTestResultEntry.AccessibleDescription.Contains("F") Then
                        frmTestResultEntry.Show()
                    Else
                        Deny()
                        Exit Sub
                    End If
                    frmTestResultEntry.lblmode.Text = "EDIT"
                    frmTestResultEntry.EntryEditing = True
                    frmTestResultEntry.dtpDate.Value = dtpDate.Value
                    frmTestResultEntry.cmbCaseNo.Text = dgvCollection.CurrentRow.Cells("CaseNo").Value
                    frmTestResultEntry.txtId.Text = dgvCollection.CurrentRow.Cells("PatientId").Value
                    frmTestResultEntry.txtId.Tag = "Search"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The bill menu item always goes through CrystalPatientBill, whatever ReportFormat is, unlike
    ''' Ctrl+B.
    ''' </summary>
    Private Sub PatientBillToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PatientBillToolStripMenuItem.Click
        If dgvCollection.RowCount > 0 Then
            If dgvCollection.CurrentRow.Index >= 0 Then CrystalPatientBill()
        End If
    End Sub

    Private Sub PrintReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintReportToolStripMenuItem.Click
        If dgvCollection.RowCount > 0 Then
            If dgvCollection.CurrentRow.Index >= 0 Then
                If ReportFormat = 1 Then
                    If ExecuteScalar("Select Top 1 PatientId From TrnTestSub Where TestId > 0 And Result <> '' and  PatientId=" & dgvCollection.CurrentRow.Cells("PatientId").Value) Is Nothing Then
                        MsgBox("Record Not Found ! ! ! ")
                    Else
                        ' cn is closed before the report form opens, and the next ShowCollection
                        ' reopens it because it opens cn whenever it finds it closed.
                        cn.Close()
                        SelectiveCatagory = ""
                        CrystalReport()
                    End If
                Else
                    frmTestReport.AccessibleDescription = Get_Right(UserCode, 1301)
                    If frmTestReport.AccessibleDescription.Contains("F") Then
                        frmTestReport.PrintReport(dgvCollection.CurrentRow.Cells("PatientId").Value, "V")
                    Else : Deny()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the entry form that matches SoftwareType, with no record loaded and without setting
    ''' EntryEditing. Access requires "F" in the Get_Right string for code 1201, and Deny is called
    ''' otherwise.
    ''' </summary>
    Private Sub NewEntry()
        If SoftwareType = "OPD" Then
            frmOPDEntry.AccessibleDescription = Get_Right(UserCode, 1201)
            frmOPDEntry.MdiParent = mdiParent1
            frmOPDEntry.StartPosition = FormStartPosition.CenterScreen
            If frmOPDEntry.AccessibleDescription.Contains("F") Then
                frmOPDEntry.Show()
            Else : Deny()
            End If
        Else
            frmTestResultEntry.AccessibleDescription = Get_Right(UserCode, 1201)
            frmTestResultEntry.MdiParent = mdiParent1
            frmTestResultEntry.StartPosition = FormStartPosition.CenterScreen
            If frmTestResultEntry.AccessibleDescription.Contains("F") Then
                frmTestResultEntry.Show()
            Else : Deny()
            End If
        End If
    End Sub

    Private Sub btnCollection_KeyDown(sender As Object, e As KeyEventArgs) Handles btnCollection.KeyDown
        ' The same Ctrl+N/F3 shortcut is wired onto each button so it works wherever focus sits.
        If e.KeyCode = Keys.N AndAlso e.Modifiers = Keys.Control OrElse e.KeyCode = Keys.F3 Then
            NewEntry()
        End If
    End Sub

    Private Sub btnPatientEntry_KeyDown(sender As Object, e As KeyEventArgs) Handles btnPatientEntry.KeyDown
        If e.KeyCode = Keys.N AndAlso e.Modifiers = Keys.Control OrElse e.KeyCode = Keys.F3 Then
            NewEntry()
        End If
    End Sub

    Private Sub btnPatientReport_KeyDown(sender As Object, e As KeyEventArgs) Handles btnPatientReport.KeyDown
        If e.KeyCode = Keys.N AndAlso e.Modifiers = Keys.Control OrElse e.KeyCode = Keys.F3 Then
            NewEntry()
        End If
    End Sub

    Private Sub dgvCollection_CellMousedown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvCollection.CellMouseDown
        ' Right-clicking a data row selects it and makes its cell at index 1 current. The
        ' context-menu items read CurrentRow, so this makes them act on the clicked row; header
        ' clicks with RowIndex -1 are ignored.
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso e.RowIndex >= 0 Then
            dgvCollection.Rows(e.RowIndex).Selected = True
            dgvCollection.CurrentCell = dgvCollection.Rows(e.RowIndex).Cells(1)
        End If
    End Sub
End Class
