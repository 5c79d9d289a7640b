' Runs the main window's day view and its menus. Choosing a date in dtpDate rebuilds dgvCollection
' from the patient tables: each patient gets one expandable header row, with hidden category rows
' beneath it, and the patient count and amount labels are refilled. Grid keys, clicks and the
' context menu read the current row's PatientId or CaseNo and open entry, report, bill or SMS
' windows, each checked against the user's rights string from Get_Right. The panel steps aside
' while a child window is open and is rebuilt when the last one closes or when TimerRefresh sees
' the day's patient count change. A selective print panel fills SelectiveCatagory with a
' comma-separated profile list before CrystalReport runs, and most menu handlers go through
' OpenForm.
Partial Public Class mdiParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the collection grid for dtpDate's date and shows the panel. It is called on a date
    ''' change, on first show, by TimerRefresh and when the last child window closes, so it must
    ''' bear repeating: grid rows are cleared each time, and both labels and the scrollbars are
    ''' rewritten on every path.
    ''' </summary>
    Private Sub ShowCollection()
        ' Centres the panel in the client area. For example, a 1000-pixel area and a 600-pixel
        ' panel give x = 200. An odd difference halves to a fraction, which is converted to a
        ' whole pixel.
        pnlCollection.Location = New Point((Me.DisplayRectangle.Width - pnlCollection.Width) / 2, (Me.DisplayRectangle.Height - pnlCollection.Height) / 2)
        pnlCollection.Show()
        dtpDate.Focus()
        ' Scrollbars are switched off while rows are rebuilt and turned back on afterwards, also
        ' for an empty day.
        dgvCollection.ScrollBars = ScrollBars.None
        'Get the data from database '
        '-------------------------'
        If SqlData = True Then
            ' There are three query shapes. SqlData puts the date in single quotes and the other
            ' two wrap it in # delimiters. Every shape orders by CaseNo and then PatientId, which
            ' keeps each patient's rows next to each other, as the grouping loop below requires.
            ' DISTINCT leaves one row per patient and category.
            sql = "Select distinct D.CatagoryName,A.PatientId,A.InvoiceNo,A.CaseNo,A.PatientName,B.DoctorName,B.ReferenceType,A.PayableAmount,A.Advance,A.Discount,A.DueAmount From MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId  Left Outer Join TrnTestSub C On A.PatientId=C.PatientId Left Outer Join MstCatagory D On C.CatagoryId=D.CatagoryId Where  C.TestId>10 And A.EntDate = '" & OurDateFormat(dtpDate.Value, "yyyy/MM/dd") & "' Order By A.CaseNo,A.PatientId"
        ElseIf SoftwareType = "OPD" Then
            ' The OPD shape has no C.TestId>10 filter, so in OPD mode every patient of the date is
            ' listed, including one with no test rows; that patient gets a child row with an empty
            ' category name.
            sql = "Select distinct D.CatagoryName,A.PatientId,A.InvoiceNo,A.CaseNo,A.PatientName,B.DoctorName,B.ReferenceType,A.PayableAmount,A.Advance,A.Discount,A.DueAmount From (((MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId) Left Outer Join TrnTestSub C On A.PatientId=C.PatientId) Left Outer Join MstCatagory D On C.CatagoryId=D.CatagoryId) Where A.EntDate = #" & OurDateFormat(dtpDate.Value, "yyyy/MM/dd") & "# Order By A.CaseNo,A.PatientId"
        Else
            sql = "Select distinct D.CatagoryName,A.PatientId,A.InvoiceNo,A.CaseNo,A.PatientName,B.DoctorName,B.ReferenceType,A.PayableAmount,A.Advance,A.Discount,A.DueAmount From (((MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId) Left Outer Join TrnTestSub C On A.PatientId=C.PatientId) Left Outer Join MstCatagory D On C.CatagoryId=D.CatagoryId) Where C.TestId>10 And A.EntDate = #" & OurDateFormat(dtpDate.Value, "yyyy/MM/dd") & "# Order By A.CaseNo,A.PatientId"
        End If
        Dim ds As New DataSet
        adpCol = DataAdapter(sql)
        ' The connection is reopened here when it is closed, for example after
        ' PrintReportToolStripMenuItem_Click has closed cn before printing.
        If cn.State = ConnectionState.Closed Then cn.Open()
        adpCol.Fill(ds)
        ' Old rows are cleared before the new ones are added, so a rebuild never keeps rows from
        ' the previous date.
        If dgvCollection.Rows.Count > 0 Then dgvCollection.Rows.Clear()
        ' The column layout is reapplied on every rebuild. InvoiceNo and Discount stay hidden,
        ' although each header row still carries their values.
        dgvCollection.Columns("InvoiceNo").Visible = False
        dgvCollection.Columns("CaseNo").Width = 40
        dgvCollection.Columns("Amount").Width = 55
        dgvCollection.Columns("Advance").Width = 45
        dgvCollection.Columns("Advance").Visible = True
        dgvCollection.Columns("ReferenceName").Width = 185
        dgvCollection.Columns("Discount").Visible = False

        ' On an empty result the Else branch writes zero totals and still turns the scrollbars
        ' back on.
        If ds.Tables(0).Rows.Count > 0 Then
            Dim TotalAmount As Double = 0
            Dim DrName As String = ""
            ' Holds the previous row's patient as text. Because it starts empty, the first result
            ' row always starts a new patient.
            Dim PatientId As String = ""
            Dim PatientId1 As Integer
            Dim TotalPatient As Integer = 0
            Dim PatientId2 As Integer
            '**************************************************************
            With ds.Tables(0)
                For i As Integer = 0 To .Rows.Count - 1
                    With .Rows(i)
                        ' A null DoctorName becomes empty text. ReferenceType "D" puts "Dr." in
                        ' front of the name; a null type or any other value leaves the name
                        ' unchanged.
                        DrName = .Item("DoctorName").ToString
                        If IsDBNull(.Item("ReferenceType")) Then
                        ElseIf .Item("ReferenceType") = "D" Then
                            DrName = "Dr." & DrName
                        End If
                        ' A new PatientId starts a new patient: a header row with "[+]" in the
                        ' second position and the money values, followed by the row's category as
                        ' a child row. Example: result rows (7,A), (7,B), (9,C) give header 7,
                        ' child A, child B, header 9, child C. That is five grid rows, with
                        ' TotalPatient 2.
                        If PatientId <> .Item("PatientId").ToString Then
                            ' Values are placed by column position. Advance and DueAmount are
                            ' formatted as whole numbers with group separators, so those cells
                            ' hold text, not numbers.
                            dgvCollection.Rows.Add(.Item("PatientId").ToString, "[+]", .Item("InvoiceNo").ToString, .Item("CaseNo").ToString, .Item("PatientName").ToString, DrName, Format(.Item("Advance"), "##,##,##0"), .Item("Discount"), Format(.Item("DueAmount"), "##,##,##0"))
                            ' PayableAmount is added only once per patient, on the header row,
                            ' because the query repeats it on every category row of that patient.
                            TotalAmount = TotalAmount + Dbl(.Item("PayableAmount").ToString)
                            TotalPatient = TotalPatient + 1
                            ' A child row puts the category name in the fifth position and leaves
                            ' PlusMinus empty. DispRecord tells headers from children by that
                            ' empty cell.
                            dgvCollection.Rows.Add(.Item("PatientId").ToString, "", "", "", .Item("CatagoryName").ToString, "", "", "", "")
                            PatientId1 = dgvCollection.RowCount - 1
                            ' A child row's PlusMinus is always empty at this point, so every
                            ' child row starts hidden until its header is expanded.
                            If dgvCollection.Rows(PatientId1).Cells("PlusMinus").Value <> "[+]" Then dgvCollection.Rows(PatientId1).Visible = False
                        Else
                            ' Further rows of the same patient add only a hidden child row;
                            ' nothing is added to the totals.
                            dgvCollection.Rows.Add(.Item("PatientId").ToString, "", "", "", .Item("CatagoryName").ToString, "", "", "", "")
                            PatientId2 = dgvCollection.RowCount - 1
                            If dgvCollection.Rows(PatientId2).Cells("PlusMinus").Value <> "[+]" Then dgvCollection.Rows(PatientId2).Visible = False
                        End If
                        ' Remembered so the next result row can be compared with this patient.
                        PatientId = .Item("PatientId").ToString
                    End With
                Next
            End With
            '**************************************************************
            lblTotal.Text = TotalPatient
            ' N0 applies only to numeric values; the header rows already put formatted text into
            ' the Amount position.
            dgvCollection.Columns("Amount").DefaultCellStyle.Format = "N0"
            ' The total is written as the plain Double, without group separators. For example,
            ' 1500 + 250.5 gives "Rs.1750.5".
            lblCol.Text = "Rs." & TotalAmount
            dgvCollection.ScrollBars = ScrollBars.Both
        Else
            lblCol.Text = "Rs.0"
            lblTotal.Text = "0"
            dgvCollection.ScrollBars = ScrollBars.Both
        End If
    End Sub

    ''' <summary>
    ''' Only clicks in the PlusMinus column expand or collapse a patient. The nested checks guard
    ''' against a grid with no columns or no current cell.
    ''' </summary>
    Private Sub dgvCollection_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCollection.CellClick
        If dgvCollection.Columns.Count > 0 Then
            If dgvCollection.CurrentCell IsNot Nothing Then
                If dgvCollection.CurrentCell.ColumnIndex = dgvCollection.Columns("PlusMinus").Index Then
                    DispRecord()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Expands or collapses the current header row. "[+]" becomes "[-]" with the larger font, and
    ''' every row with an empty PlusMinus and the same PatientId is shown; "[-]" does the reverse
    ''' and hides them. On a child row, whose PlusMinus is empty, neither branch runs. Each toggle
    ''' scans the whole grid, so its cost grows with the day's row count.
    ''' </summary>
    Private Sub DispRecord()
        If dgvCollection.RowCount > 0 Then
            ' Read from the current row and converted to Integer, then compared with each row's
            ' PatientId text.
            Dim PatientId As Integer = dgvCollection.CurrentRow.Cells("PatientId").Value
            If dgvCollection.CurrentRow.Cells("PlusMinus").Value = "[+]" Then
                dgvCollection.CurrentRow.Cells("PlusMinus").Style.Font = New Font("Verdana", 10.0F)
                dgvCollection.CurrentRow.Cells("PlusMinus").Value = "[-]"
                For i As Integer = 0 To dgvCollection.RowCount - 1
                    ' Rows with any PlusMinus text are headers and are skipped, so a header row is
                    ' never hidden or shown by a toggle.
                    If dgvCollection.Rows(i).Cells("PlusMinus").Value.length > 0 Then
                    ElseIf dgvCollection.Rows(i).Cells("PatientId").Value = PatientId Then
                        dgvCollection.Rows(i).Visible = True
                    End If
                Next
            ElseIf dgvCollection.CurrentRow.Cells("PlusMinus").Value = "[-]" Then
                dgvCollection.CurrentRow.Cells("PlusMinus").Value = "[+]"
                dgvCollection.CurrentRow.Cells("PlusMinus").Style.Font = New Font("Verdana", 9.0F)
                For i As Integer = 0 To dgvCollection.RowCount - 1
                    ' The collapse pass uses the same header test, so only that patient's child
                    ' rows are hidden.
                    If dgvCollection.Rows(i).Cells("PlusMinus").Value.length > 0 Then
                    ElseIf dgvCollection.Rows(i).Cells("PatientId").Value = PatientId Then
                        dgvCollection.Rows(i).Visible = False
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub dtpDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpDate.KeyPress
        ' Enter (character 13) in the date picker moves focus to the grid.
        If e.KeyChar = Chr(13) Then dgvCollection.Focus()
    End Sub

    ''' <summary>
    ''' Handles both TextChanged and ValueChanged, so a single date change can rebuild the grid more
    ''' than once. When the Collection setting is anything other than "1", a date change does
    ''' nothing here.
    ''' </summary>
    Private Sub dtpDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.TextChanged, dtpDate.ValueChanged
        Dim Collection As String = Get_Setting("Collection", "IsEnabled", "", 1, 0, 0, 0, 0)
        If Collection = "1" Then ShowCollection()
    End Sub

    Private Sub dgvCollection_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvCollection.KeyDown
        ' The numeric keypad's plus and minus toggle the current patient. Handled keeps the grid
        ' from also processing the key.
        If e.KeyCode = Keys.Add Or e.KeyCode = Keys.Subtract Then
            e.Handled = True
            DispRecord()
        ElseIf e.KeyCode = Keys.E And e.Modifiers = Keys.Control Or e.KeyCode = Keys.F4 Then
        ElseIf dgvCollection.RowCount > 0 Then
            ' In the branch above, And binds tighter than Or, so it reads (Ctrl+E) or F4. The grid
            ' takes no action on those keys; mdiParent1_KeyDown maps the same keys to editing.
            ' Every remaining shortcut needs a current row.
            If dgvCollection.CurrentRow.Index >= 0 Then
                If e.KeyCode = Keys.B And e.Modifiers = Keys.Control Then
                    ' With ReportFormat 1, CrystalPatientBill is used, which accepts either the F
                    ' or the S right. Other formats need the F right on menu id 1302 and call
                    ' frmTestReport directly.
                    If ReportFormat = 1 Then
                        CrystalPatientBill()
                    Else
                        frmTestReport.AccessibleDescription = Get_Right(UserCode, 1302)
                        If frmTestReport.AccessibleDescription.Contains("F") Then
                            frmTestReport.PatientBill(dgvCollection.CurrentRow.Cells("PatientId").Value)
                        Else
                            Deny()
                        End If
                    End If
                ElseIf e.KeyCode = Keys.V And e.Modifiers = Keys.Control Then
                    If ReportFormat = 1 Then
                        ' A report is offered only when the patient has at least one test row with
                        ' TestId above 0 and a non-empty Result. Otherwise the message is shown
                        ' and nothing opens.
                        If ExecuteScalar("Select Top 1 PatientId From TrnTestSub Where TestId > 0 And Result <> '' and  PatientId=" & dgvCollection.CurrentRow.Cells("PatientId").Value) Is Nothing Then
                            MsgBox("Record Not Found ! ! ! ")
                            Exit Sub
                        End If
                        ' Cleared so that a profile list left by the selective print panel doesn't
                        ' narrow this report.
                        SelectiveCatagory = ""
                        CrystalReport()
                    Else
                        frmTestReport.AccessibleDescription = Get_Right(UserCode, 1301)
                        If frmTestReport.AccessibleDescription.Contains("F") Then
                            frmTestReport.PrintReport(dgvCollection.CurrentRow.Cells("PatientId").Value, "V")
                        Else
                            Deny()
                        End If
                    End If
                ElseIf e.KeyCode = Keys.P And e.Modifiers = Keys.Control Then
                    ' Ctrl+P follows the same steps as Ctrl+V, including the "V" argument to
                    ' PrintReport.
                    If ReportFormat = 1 Then
                        If ExecuteScalar("Select Top 1 PatientId From TrnTestSub Where TestId > 0 And Result <> '' and  PatientId=" & dgvCollection.CurrentRow.Cells("PatientId").Value) Is Nothing Then
                            MsgBox("Record Not Found ! ! ! ")
                            Exit Sub
                        End If
                        SelectiveCatagory = ""
                        CrystalReport()
                    Else
                        frmTestReport.AccessibleDescription = Get_Right(UserCode, 1301)
                        If frmTestReport.AccessibleDescription.Contains("F") Then
                            frmTestReport.PrintReport(dgvCollection.CurrentRow.Cells("PatientId").Value, "V")
                        Else
                            Deny()
                        End If
                    End If
                ElseIf e.KeyCode = Keys.S And e.Modifiers = Keys.Control Then
                    ' Ignored silently unless IsSMS is "Y".
                    If IsSMS = "Y" Then
                        frmReport.SendSms(dgvCollection.CurrentRow.Cells("PatientId").Value)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens frmReport for the patient in the collection grid's current row. AccessibleName picks
    ''' the report, AccessibleDescription holds the rights on menu id 1301, and Tag holds the
    ''' PatientId; all are set before the form is shown or PatientReport runs. Either the F or the S
    ''' letter lets it through. With ShowPreview "1" the form is shown; any other value calls
    ''' PatientReport without showing the form. Callers set SelectiveCatagory first.
    ''' </summary>
    Private Sub CrystalReport()
        frmReport.AccessibleName = "PatientReport"
        frmReport.AccessibleDescription = Get_Right(UserCode, 1301)
        frmReport.Tag = dgvCollection.CurrentRow.Cells("PatientId").Value
        frmReport.MdiParent = Me
        ' OrElse lets either right through; a rights string with neither letter is refused.
        If frmReport.AccessibleDescription.Contains("F") OrElse frmReport.AccessibleDescription.Contains("S") Then
            If Get_Setting("ShowPreview", "IsEnabled", "", 1, 0, 0, 0, 0) = "1" Then
                frmReport.Show()
            Else
                frmReport.PatientReport()
            End If
        Else
            Deny()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as CrystalReport, but uses menu id 1302 and the "PatientBill" name,
    ''' and always shows the form whatever ShowPreview says.
    ''' </summary>
    Private Sub CrystalPatientBill()
        frmReport.AccessibleName = "PatientBill"
        frmReport.AccessibleDescription = Get_Right(UserCode, 1302)
        frmReport.Tag = dgvCollection.CurrentRow.Cells("PatientId").Value
        frmReport.MdiParent = Me
        If frmReport.AccessibleDescription.Contains("F") OrElse frmReport.AccessibleDescription.Contains("S") Then
            frmReport.Show()
        Else
            Deny()
        End If
    End Sub

    Private Sub btnPatientEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientEntry.Click
        NewEntry()
    End Sub

    ''' <summary>
    ''' frmTestReport is the default instance, so its Tag and other state remain from earlier uses;
    ''' PatientReport_Click clears Tag before calling this.
    ''' </summary>
    Private Sub btnPatientReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientReport.Click
        frmTestReport.MdiParent = Me
        frmTestReport.AccessibleDescription = Get_Right(UserCode, 1301)
        frmTestReport.StartPosition = FormStartPosition.CenterScreen
        If frmTestReport.AccessibleDescription.Contains("F") Then
            frmTestReport.Show()
        Else
            Deny()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps as Ctrl+V in dgvCollection_KeyDown.
    ''' </summary>
    Private Sub ViewReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewReportToolStripMenuItem.Click
        If dgvCollection.RowCount > 0 Then
            If dgvCollection.CurrentRow.Index >= 0 Then
                If ReportFormat = 1 Then
                    If ExecuteScalar("Select Top 1 PatientId From TrnTestSub Where TestId > 0 And Result <> '' and  PatientId=" & dgvCollection.CurrentRow.Cells("PatientId").Value) Is Nothing Then
                        MsgBox("Record Not Found ! ! ! ")
                        Exit Sub
                    End If
                    SelectiveCatagory = ""
                    CrystalReport()
                Else
                    frmTestReport.AccessibleDescription = Get_Right(UserCode, 1301)
                    If frmTestReport.AccessibleDescription.Contains("F") Then
                        frmTestReport.PrintReport(dgvCollection.CurrentRow.Cells("PatientId").Value, "V")
                    Else
                        Deny()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub NewEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewEntryToolStripMenuItem.Click
        NewEntry()
    End Sub

    ''' <summary>
    ''' Opens the current row's patient for editing in the OPD entry window or the test result entry
    ''' window, chosen by SoftwareType, under right 1201. This handler is also reached by Ctrl+E, F4
    ''' and a double click on the grid.
    ''' </summary>
    Private Sub EditEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditEntryToolStripMenuItem.Click
        If dgvCollection.RowCount > 0 Then
            If dgvCollection.CurrentRow.Index >= 0 Then
                ' Date, CaseNo and EntryEditing are set before Show. The EDIT mode, txtId and its
                ' "Search" tag are set only after Show has succeeded; a refused right exits before
                ' them.
                If SoftwareType = "OPD" Then
                    frmOPDEntry.MdiParent = Me
                    frmOPDEntry.StartPosition = FormStartPosition.CenterScreen
                    frmOPDEntry.AccessibleDescription = Get_Right(UserCode, 1201)
                    frmOPDEntry.EntryEditing = True
                    frmOPDEntry.dtpDate.Value = dtpDate.Value
                    frmOPDEntry.cmbCaseNo.Tag = dgvCollection.CurrentRow.Cells("CaseNo").Value
                    If frmOPDEntry.AccessibleDescription.Contains("F") Then
                        frmOPDEntry.Show()
                    Else
                        Deny()
                        Exit Sub
                    End If
                    ' These assignments run after Show, so they reach a window that has already
                    ' loaded.
                    frmOPDEntry.lblmode.Text = "EDIT"
                    frmOPDEntry.txtId.Text = dgvCollection.CurrentRow.Cells("PatientId").Value
                    frmOPDEntry.txtId.Tag = "Search"
                Else
                    frmTestResultEntry.MdiParent = Me
                    frmTestResultEntry.StartPosition = FormStartPosition.CenterScreen
                    frmTestResultEntry.AccessibleDescription = Get_Right(UserCode, 1201)
                    frmTestResultEntry.EntryEditing = True
                    frmTestResultEntry.dtpDate.Value = dtpDate.Value
                    frmTestResultEntry.cmbCaseNo.Tag = dgvCollection.CurrentRow.Cells("CaseNo").Value
                    If frmTestResultEntry.AccessibleDescription.Contains("F") Then
                        frmTestResultEntry.Show()
                    Else
                        Deny()
                        Exit Sub
                    End If
                    frmTestResultEntry.lblmode.Text = "EDIT"
                    frmTestResultEntry.txtId.Text = dgvCollection.CurrentRow.Cells("PatientId").Value
                    frmTestResultEntry.txtId.Tag = "Search"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The bill menu item always goes through CrystalPatientBill, whatever ReportFormat is.
    ''' </summary>
    Private Sub PatientBillToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PatientbillToolStripMenuItem1.Click
        If dgvCollection.RowCount > 0 Then
            If dgvCollection.CurrentRow.Index >= 0 Then
                CrystalPatientBill()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the view item, except that cn is closed before CrystalReport. ShowCollection reopens
    ''' the connection when it finds it closed.
    ''' </summary>
    Private Sub PrintReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintReportToolStripMenuItem.Click
        If dgvCollection.RowCount > 0 Then
            If dgvCollection.CurrentRow.Index >= 0 Then
                If ReportFormat = 1 Then
                    If ExecuteScalar("Select Top 1 PatientId From TrnTestSub Where TestId > 0 And Result <> '' and  PatientId=" & dgvCollection.CurrentRow.Cells("PatientId").Value) Is Nothing Then
                        MsgBox("Record Not Found ! ! ! ")
                        Exit Sub
                    End If
                    cn.Close()
                    SelectiveCatagory = ""
                    CrystalReport()
                Else
                    frmTestReport.AccessibleDescription = Get_Right(UserCode, 1301)
                    If frmTestReport.AccessibleDescription.Contains("F") Then
                        frmTestReport.PrintReport(dgvCollection.CurrentRow.Cells("PatientId").Value, "V")
                    Else
                        Deny()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a fresh entry window under right 1201: the OPD window in OPD mode, and the test result
    ''' entry window for any other SoftwareType.
    ''' </summary>
    Private Sub NewEntry()
        If SoftwareType = "OPD" Then
            frmOPDEntry.AccessibleDescription = Get_Right(UserCode, 1201)
            frmOPDEntry.MdiParent = Me
            frmOPDEntry.StartPosition = FormStartPosition.CenterScreen
            If frmOPDEntry.AccessibleDescription.Contains("F") Then
                frmOPDEntry.Show()
            Else
                Deny()
            End If
        Else
            'LAB
            frmTestResultEntry.AccessibleDescription = Get_Right(UserCode, 1201)
            frmTestResultEntry.MdiParent = Me
            frmTestResultEntry.StartPosition = FormStartPosition.CenterScreen
            If frmTestResultEntry.AccessibleDescription.Contains("F") Then
                frmTestResultEntry.Show()
            Else
                Deny()
            End If
        End If
    End Sub

    Private Sub dgvCollection_CellMousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvCollection.CellMouseDown
        ' A right click selects the row under the pointer and makes it current. The context menu
        ' handlers read CurrentRow, so they then act on that row. Clicks on the column header
        ' (RowIndex -1) are ignored.
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso e.RowIndex >= 0 Then ' When Clicked With RIGHT Mouse Button
            dgvCollection.Rows(e.RowIndex).Selected = True
            dgvCollection.CurrentCell = dgvCollection.Rows(e.RowIndex).Cells(1)
        End If
    End Sub

    Private Sub MstTestGroupToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MstTestGroupToolStripMenuItem.Click
        ' Each master window checks the F right on its own menu id, the same id mdiParent1_Load
        ' uses to hide its menu item.
        FrmTestGroupMaster.AccessibleDescription = Get_Right(UserCode, 1103)
        FrmTestGroupMaster.MdiParent = Me
        FrmTestGroupMaster.StartPosition = FormStartPosition.CenterScreen
        If FrmTestGroupMaster.AccessibleDescription.Contains("F") Then
            FrmTestGroupMaster.Show()
        Else
            Deny()
        End If
    End Sub

    Private Sub TestMasterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TestMasterToolStripMenuItem.Click
        ' Cleared so the test master opens without a Tag value left by an earlier caller.
        FrmTestMaster.Tag = ""
        FrmTestMaster.AccessibleDescription = Get_Right(UserCode, 1101)
        FrmTestMaster.MdiParent = Me
        FrmTestMaster.StartPosition = FormStartPosition.CenterScreen
        If FrmTestMaster.AccessibleDescription.Contains("F") Then
            FrmTestMaster.Show()
        Else
            Deny()
        End If
    End Sub

    Private Sub UnitMasterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnitMasterToolStripMenuItem.Click
        frmUnitMaster.AccessibleDescription = Get_Right(UserCode, 1106)
        frmUnitMaster.MdiParent = Me
        frmUnitMaster.StartPosition = FormStartPosition.CenterScreen
        If frmUnitMaster.AccessibleDescription.Contains("F") Then
            frmUnitMaster.Show()
        Else
            Deny()
        End If
    End Sub

    Private Sub UserMasterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UserMasterToolStripMenuItem.Click
        FrmUserMaster.AccessibleDescription = Get_Right(UserCode, 1110)
        FrmUserMaster.MdiParent = Me
        FrmUserMaster.StartPosition = FormStartPosition.CenterScreen
        If FrmUserMaster.AccessibleDescription.Contains("F") Then
            FrmUserMaster.Show()
        Else
            Deny()
        End If
    End Sub

    ''' <summary>
    ''' Set by LogOffToolStripMenuItem_Click, so that FormClosing closes only this window instead of
    ''' ending the application.
    ''' </summary>
    Private LoggingOff As Boolean

    ''' <summary>
    ''' Opens a form as the menu handlers above do: the user's rights on MenuId go into its
    ''' AccessibleDescription, and without the F letter it is refused.
    ''' </summary>
    Private Sub OpenForm(ByVal Frm As Form, ByVal MenuId As Integer, Optional ByVal FormTag As Object = Nothing)
        ' With no FormTag the form's existing Tag is kept, so callers that need an empty Tag pass
        ' "" explicitly.
        If FormTag IsNot Nothing Then Frm.Tag = FormTag
        Frm.AccessibleDescription = Get_Right(UserCode, MenuId)
        Frm.MdiParent = Me
        Frm.StartPosition = FormStartPosition.CenterScreen
        If Frm.AccessibleDescription.Contains("F") Then
            Frm.Show()
            ' BringToFront lifts a child window that is already open above the others; Show on a
            ' window that is already visible would leave it behind them.
            Frm.BringToFront()
        Else
            Deny()
        End If
    End Sub

    Private Sub mdiParent1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The settings every form reads, loaded once after sign-in (empty counts as on, as the
        ' Application setting screen reads them).
        ChargeOn = Get_Setting("Application", "ChargeOn", "", 1, 0, 0, 0, 0)
        ' These values are read into shared settings once per sign-in; later changes to the
        ' setting tables reach them only after the next load.
        LabNoSeries = Get_Setting("Application", "LabNo", "", 1, 0, 0, 0, 0)
        ProfileSortOrder = Get_Setting("Application", "ProfileSortOrder", "", 1, 0, 0, 0, 0)
        DoctorSortOrder = Get_Setting("Application", "DoctorSortOrder", "", 1, 0, 0, 0, 0)
        RateDisplay = Get_Setting("RateDisplay", "IsEnabled", "", 1, 0, 0, 0, 0)
        ' A value counts as on when "|1" contains it. Both "" and "1" give True, and "0" gives
        ' False.
        InvoiceNoRequire = "|1".Contains(Get_Setting("Application", "InvoiceNo", "", 1, 0, 0, 0, 0))
        InvoiceNoOnEveryBill = "|1".Contains(Get_Setting("Application", "InvoiceOnEveryBill", "", 1, 0, 0, 0, 0))
        NewProfile = "|1".Contains(Get_Setting("NewProfile", "YesNo", "", 1, 0, 0, 0, 0))
        HematologyData = Get_Setting("Hematology", "IsEnabled", "", 1, 0, 0, 0, 0) = "1"
        ' ReportFormat is read with the SetAsDefault value passed in as an argument. Val turns a
        ' non-numeric result into 0, which selects the non-1 report paths above.
        ReportFormat = Val(Get_Setting("TestReport", "ReportFormat", "1", 1, Val(Get_Setting("TestReport", "SetAsDefault", "1", 1, 0, 0, 0, 0)), 0, 0, 0))
        ' A menu the user has no F (form) right on is hidden.
        Dim Menus As Object() = {TestMasterToolStripMenuItem, 1101, SubGroupMasterToolStripMenuItem, 1102, MstTestGroupToolStripMenuItem, 1103, _
            InvestigationCatagoryMasterToolStripMenuItem, 1104, ProfileSToolStripMenuItem, 1105, UnitMasterToolStripMenuItem, 1106, _
            DoctorMasterToolStripMenuItem, 1107, LabMasterToolStripMenuItem, 1108, RateMasterToolStripMenuItem, 1109, UserMasterToolStripMenuItem, 1110, _
            CompanyMasterToolStripMenuItem, 1111, AccountMasterToolStripMenuItem, 1112, ItemMasterToolStripMenuItem, 1113, TaxMasterToolStripMenuItem, 1114, _
            TestResultEntryVedicToolStripMenuItem, 1201, OPDEntryToolStripMenuItem, 1201, PurchaseEntryToolStripMenuItem, 1202, _
            TestReportToolStripMenuItem, 1301, PatientBillToolStripMenuItem, 1302, CollectionReportToolStripMenuItem, 1303, CommissionReportToolStripMenuItem, 1304, _
            SettingToolStripMenuItem, 1401, SetSystemDateToolStripMenuItem, 1402, BackupDatabaseToolStripMenuItem, 1403, UserRightsToolStripMenuItem, 1404}
        ' Menus alternates menu item and menu id, so the loop steps by 2. Both entry menu items
        ' share id 1201, so both are hidden or both stay visible.
        For i As Integer = 0 To Menus.Length - 1 Step 2
            If Not Get_Right(UserCode, Menus(i + 1)).Contains("F") Then CType(Menus(i), ToolStripMenuItem).Visible = False
        Next
    End Sub

    Private Sub mdiParent1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Setting the date raises dtpDate.TextChanged, which shows the day's collection when enabled.
        dtpDate.Value = Date.Today
        ' ShowCollection is still called directly, because assigning the date already set raises
        ' no change event. TimerRefresh runs only when the collection is enabled.
        If Get_Setting("Collection", "IsEnabled", "", 1, 0, 0, 0, 0) = "1" Then
            ShowCollection()
            TimerRefresh.Enabled = True
        Else
            ' With the collection switched off, the panel stays hidden and no timer refresh is
            ' started.
            pnlCollection.Hide()
        End If
    End Sub

    Private Sub mdiParent1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The keys lblHelp names: Ctrl+N new entry, Ctrl+E or F4 edit entry, while the
        ' panel is up; a child window's keys are its own.
        If Not pnlCollection.Visible Then Exit Sub
        ' Ctrl+N needs no current row; the edit keys fall to EditEntryToolStripMenuItem_Click,
        ' which checks for a row itself.
        If e.KeyCode = Keys.N And e.Modifiers = Keys.Control Then
            NewEntry()
        ElseIf (e.KeyCode = Keys.E And e.Modifiers = Keys.Control) Or e.KeyCode = Keys.F4 Then
            EditEntryToolStripMenuItem_Click(sender, e)
        End If
    End Sub

    Private Sub mdiParent1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The login window stays hidden behind the main window, so closing this one ends the program,
        ' unless the user is logging off.
        NotifyIcon1.Visible = False
        ' Application.Exit closes forms with CloseReason.ApplicationExitCall, so this check keeps
        ' the handler from calling it a second time. The tray icon is hidden first so it doesn't
        ' stay behind after exit.
        If Not LoggingOff AndAlso e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        ' Brings the window back from the tray, maximised and active.
        Show()
        WindowState = FormWindowState.Maximized
        Activate()
    End Sub

    Private Sub TimerRefresh_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerRefresh.Tick
        ' The collection is shown again, while no other window is open over it, only when a patient
        ' was added or removed for its date.
        Dim Count As String = ExecuteScalar("Select Count(*) From MstPatient Where EntDate=" & IIf(SqlData, "'", "#") & OurDateFormat(dtpDate.Value, "yyyy/MM/dd") & IIf(SqlData, "'", "#")).ToString
        ' lblPatientDetail.Tag keeps the last count seen. It starts empty, so the first qualifying
        ' tick always rebuilds. The Tag is updated only when a rebuild happens, so a change made
        ' while a child window or the print panel is open is picked up on the first tick after it
        ' closes. Example: Tag "12" and a count of 13 rebuild the grid and store "13".
        If pnlCollection.Visible AndAlso Not pnlPrint.Visible AndAlso ActiveMdiChild Is Nothing AndAlso Count <> lblPatientDetail.Tag Then
            lblPatientDetail.Tag = Count
            ShowCollection()
        End If
    End Sub

    Private Sub mdiParent1_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MdiChildActivate
        ' The panel lies on the main window above its child windows: it steps aside while one is
        ' open and comes back, brought up to date, when the last one closes.
        If ActiveMdiChild IsNot Nothing Then
            ' The handler is removed and added again, so a child window that is activated many
            ' times still gets MdiChild_FormClosed only once.
            pnlCollection.Hide()
            RemoveHandler ActiveMdiChild.FormClosed, AddressOf MdiChild_FormClosed
            AddHandler ActiveMdiChild.FormClosed, AddressOf MdiChild_FormClosed
        End If
    End Sub

    Private Sub MdiChild_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' Rebuilds only when every remaining child is either the closing one or hidden. For
        ' example, with two children open, closing one leaves the panel hidden, and closing the
        ' other brings it back. The sender test excludes the closing window in case it is still
        ' listed.
        If MdiChildren.All(Function(c) c Is sender OrElse Not c.Visible) AndAlso Get_Setting("Collection", "IsEnabled", "", 1, 0, 0, 0, 0) = "1" Then ShowCollection()
    End Sub

    Private Sub dgvCollection_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvCollection.MouseDoubleClick
        ' A double click anywhere on the grid edits the current row.
        EditEntryToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub LogOffToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LogOffToolStripMenuItem.Click
        ' The main window is closed, so the next sign-in builds it anew with that user's menus.
        LoggingOff = True
        ' Close runs FormClosing with LoggingOff already True, so the login window is shown
        ' instead of the program ending.
        Close()
        frmLogin.Show()
        frmLogin.txtuserid.Focus()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub BulkProcessToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BulkProcessToolStripMenuItem.Click
        ' Sends the SMS that the reports released (TrnSMS rows still pending).
        OpenForm(frmSMS, 1401)
        ' Visible is true only once OpenForm has shown frmSMS, now or earlier, so a refused right
        ' skips BulkProcess.
        If frmSMS.Visible Then frmSMS.BulkProcess()
    End Sub

    Private Sub TimerUploadReport_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerUploadReport.Tick
        ' Reports are queued for upload under the Automatic ("A") and Ask ("E") modes only; under
        ' any other the timer stays stopped, as the setting screens leave it.
        TimerUploadReport.Stop()
        ' The timer is stopped during the upload so that ticks can't overlap. It is restarted only
        ' while UploadReport is "A" or "E"; any other value leaves it stopped until something
        ' starts it again.
        If "A|E".Split("|"c).Contains(Get_Setting("TestReport", "UploadReport", "", 1, 0, 0, 0, 0)) Then
            frmUploadFile.UploadReport()
            TimerUploadReport.Start()
        End If
    End Sub

#Region "Selective print"
    Private Sub PrintReportSelectiveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintReportSelectiveToolStripMenuItem.Click
        ' Both guards are checked before any query, so an empty grid or a missing current row
        ' opens nothing.
        If dgvCollection.RowCount = 0 OrElse dgvCollection.CurrentRow Is Nothing Then Exit Sub
        ' The patient's id is kept in SelectivePrintPatientId, and Val turns it into a number for
        ' the queries. The & "" turns a missing name into empty text.
        SelectivePrintPatientId = dgvCollection.CurrentRow.Cells("PatientId").Value
        lblPatient.Text = ExecuteScalar("Select PatientName From MstPatient Where PatientId=" & Val(SelectivePrintPatientId)) & ""
        ' The panel's rows are rebuilt from scratch, and the bio-chemistry flag is reset for this
        ' patient.
        dgvPrint.Rows.Clear()
        BioChemistryExist = False
        ' The patient's profiles, as in the patient entry's print panel: bio-chemistry profiles are
        ' also offered together as one "Bio - Chemistry" row with id 000000.
        rd = ExecuteReader("select B.CatagoryId,B.CatagoryName,B.BioChemistry From TrnTestSub A Left Outer Join MstCatagory B On A.CatagoryId =B.CatagoryId Where A.CatagoryId>0 And A.TestGroupId=0 And  A.PatientId=" & Val(SelectivePrintPatientId))
        Do While rd.Read
            ' BioChemistry counts as set for "-1", "1" or "True", so both numeric and Boolean
            ' column values match.
            Dim Bio As Boolean = "-1|1|True".Split("|"c).Contains(rd.Item("BioChemistry").ToString)
            If Bio Then BioChemistryExist = True
            ' Profiles that are not bio-chemistry start ticked, and bio-chemistry ones start
            ' unticked with BioChem "1". For example, profiles 12 (not bio) and 15 (bio) give the
            ' rows (ticked, 12) and (unticked, 15), with the ticked combined row 000000 below
            ' them.
            dgvPrint.Rows.Add(Not Bio, rd.Item("CatagoryId"), rd.Item("CatagoryName"), IIf(Bio, "1", "0"))
        Loop
        ' The shared reader is closed before any other query can use the connection.
        rd.Close()
        ' The combined row has BioChem "0", so TogglePrintRow treats it apart from the single
        ' bio-chemistry profiles.
        If BioChemistryExist Then dgvPrint.Rows.Add(True, "000000", "Bio - Chemistry", "0")
        pnlPrint.Show()
        dgvPrint.Focus()
    End Sub

    Private Sub pnlPrint_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlPrint.VisibleChanged
        If pnlPrint.Visible Then
            ' When shown, the panel is lifted above pnlCollection; when hidden, focus returns to
            ' the collection grid.
            pnlPrint.BringToFront()
            lblPrint.Text = "Press Up Arrow Key For Selection"
        Else
            dgvCollection.Focus()
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        SelectiveCatagory = ""
        For j As Integer = 0 To dgvPrint.RowCount - 1
            ' Ticked ProfileIds are joined with commas. For example, rows 12 and 000000 ticked
            ' give "12,000000".
            If dgvPrint("Chk1", j).Value Then SelectiveCatagory &= IIf(SelectiveCatagory = "", "", ",") & dgvPrint("ProfileId", j).Value
        Next
        pnlPrint.Hide()
        ' Nothing prints when no row is ticked. CrystalReport takes the patient from
        ' dgvCollection's current row, not from SelectivePrintPatientId, so that row must still be
        ' the one the panel was opened for.
        If SelectiveCatagory <> "" Then CrystalReport()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        pnlPrint.Hide()
    End Sub

    Private Sub PrintButtons_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.GotFocus, btnCancel.GotFocus
        GotColor(sender)
    End Sub

    Private Sub PrintButtons_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.LostFocus, btnCancel.LostFocus
        ' sender is late bound, so each handled button gets the default control colour back.
        sender.BackColor = SystemColors.Control
    End Sub

    Private Sub PrintButtons_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnPrint.KeyDown, btnCancel.KeyDown
        ' Up returns to the profile list, Escape closes the panel, and Left/Right move between the
        ' two buttons.
        If e.KeyCode = Keys.Up Then dgvPrint.Focus()
        If e.KeyCode = Keys.Escape Then pnlPrint.Hide()
        If e.KeyCode = Keys.Right And sender Is btnPrint Then btnCancel.Focus()
        If e.KeyCode = Keys.Left And sender Is btnCancel Then btnPrint.Focus()
    End Sub

    Private Sub dgvPrint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvPrint.GotFocus
        lblPrint.Text = "Press Enter to Select / Deselect"
    End Sub

    Private Sub dgvPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvPrint.KeyDown
        ' Enter toggles the current row, and Handled keeps the grid from moving to the next row.
        ' On the last row, Enter or Down moves on to the Print button.
        If dgvPrint.RowCount = 0 Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            TogglePrintRow(dgvPrint.CurrentRow.Index)
            If dgvPrint.CurrentRow.Index = dgvPrint.RowCount - 1 Then btnPrint.Focus()
        ElseIf e.KeyCode = Keys.Down AndAlso dgvPrint.CurrentRow.Index = dgvPrint.RowCount - 1 Then
            btnPrint.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            pnlPrint.Hide()
        End If
    End Sub

    Private Sub dgvPrint_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvPrint.MouseClick
        ' Only clicks in the Chk1 column toggle a row; TogglePrintRow sets the value itself.
        If dgvPrint.CurrentCell IsNot Nothing AndAlso dgvPrint.Columns(dgvPrint.CurrentCell.ColumnIndex).Name = "Chk1" Then TogglePrintRow(dgvPrint.CurrentRow.Index)
    End Sub

    ''' <summary>
    ''' Ticks or clears a row. While the combined bio-chemistry row is ticked its single
    ''' bio-chemistry profiles can't be, and ticking it clears them.
    ''' </summary>
    Private Sub TogglePrintRow(ByVal Row As Integer)
        ' The combined row's tick is read first. While it is ticked, Enter on an unticked
        ' bio-chemistry row does nothing, and ticking the combined row clears every bio-chemistry
        ' row. Unticking a row is always allowed.
        Dim ParentChk As Boolean = False
        For i As Integer = 0 To dgvPrint.RowCount - 1
            ' When no 000000 row exists, ParentChk stays False and bio-chemistry rows toggle
            ' freely.
            If dgvPrint("ProfileId", i).Value = "000000" Then ParentChk = dgvPrint("Chk1", i).Value
        Next
        If dgvPrint("Chk1", Row).Value Then
            dgvPrint("Chk1", Row).Value = False
        ElseIf Not (ParentChk AndAlso dgvPrint("BioChem", Row).Value = "1") Then
            dgvPrint("Chk1", Row).Value = True
            If dgvPrint("ProfileId", Row).Value = "000000" Then
                For j As Integer = 0 To dgvPrint.RowCount - 1
                    If dgvPrint("BioChem", j).Value = "1" Then dgvPrint("Chk1", j).Value = False
                Next
            End If
        End If
    End Sub

    Private Sub SendSMSToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SendSMSToolStripMenuItem.Click
        ' Does nothing unless there is a current row and IsSMS is "Y".
        If dgvCollection.RowCount > 0 AndAlso dgvCollection.CurrentRow IsNot Nothing AndAlso IsSMS = "Y" Then frmReport.SendSms(dgvCollection.CurrentRow.Cells("PatientId").Value)
    End Sub
#End Region

#Region "Menus"
    Private Sub TestResultEntryVedicToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TestResultEntryVedicToolStripMenuItem.Click
        ' Goes through NewEntry, so the window follows SoftwareType.
        NewEntry()
    End Sub

    Private Sub OPDEntryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPDEntryToolStripMenuItem.Click
        ' Always opens the OPD window under right 1201, whatever SoftwareType is.
        OpenForm(frmOPDEntry, 1201)
    End Sub

    Private Sub SubGroupMasterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubGroupMasterToolStripMenuItem.Click
        OpenForm(FrmSubGroupMaster, 1102)
    End Sub

    Private Sub ProfileMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InvestigationCatagoryMasterToolStripMenuItem.Click, ProfileMasterToolStripMenuItem.Click
        ' Opened with an empty Tag; both menu items share right 1104, as does the profile note
        ' master.
        OpenForm(frmProfileMaster, 1104, "")
    End Sub

    Private Sub ProfileSToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileSToolStripMenuItem.Click
        OpenForm(frmProfileSetMaster, 1105)
    End Sub

    Private Sub ProfileNoteMasterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileNoteMasterToolStripMenuItem.Click
        OpenForm(frmProfileNoteMaster, 1104)
    End Sub

    Private Sub UnitMasterToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnitMasterToolStripMenuItem1.Click
        ' The accounts menu's units are the item units, in a window of their own.
        OpenForm(New frmUnitMaster With {.UnitTable = "MstItemUnit"}, 1106)
    End Sub

    Private Sub RateMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RateMasterToolStripMenuItem.Click, RateMasterToolStripMenuItem1.Click
        ' Both rate menu items open the same default window under right 1109.
        OpenForm(frmRateMaster, 1109)
    End Sub

    Private Sub ReferenceMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DoctorMasterToolStripMenuItem.Click, ReferenceMasterToolStripMenuItem.Click
        OpenForm(frmDoctorMaster, 1107)
    End Sub

    Private Sub LabMasterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabMasterToolStripMenuItem.Click
        OpenForm(FrmLabMaster, 1108)
    End Sub

    Private Sub CompanyMasterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CompanyMasterToolStripMenuItem.Click
        OpenForm(CompanyDetails, 1111)
    End Sub

    Private Sub AccountMasterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccountMasterToolStripMenuItem.Click
        OpenForm(frmAccountMaster, 1112)
    End Sub

    Private Sub ItemMasterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemMasterToolStripMenuItem.Click
        OpenForm(frmItemMaster, 1113)
    End Sub

    Private Sub TaxMasterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TaxMasterToolStripMenuItem.Click
        ' The taxes share the collectionmen's form, with their category and the books' tax lines.
        OpenForm(New frmCollectionmanMaster With {.MasterTable = "MstTax"}, 1114)
    End Sub

    Private Sub CollectionmanMasterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CollectionmanMasterToolStripMenuItem.Click
        ' The collectionman, staff expenses and SMS text masters are all gated by 1401, the same
        ' id as the settings menu.
        OpenForm(frmCollectionmanMaster, 1401)
    End Sub

    Private Sub StaffExpensesMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        OpenForm(frmStaffExpensesMaster, 1401)
    End Sub

    Private Sub SMSTextSettingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SMSTextSettingToolStripMenuItem.Click
        OpenForm(frmTestSMSText, 1401)
    End Sub

    Private Sub PurchaseEntryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PurchaseEntryToolStripMenuItem.Click
        ' Each of the four stock entries opens a fresh frmSalePurchase, so several can be open at
        ' once. The Tag code tells them apart, and all use right 1202.
        OpenForm(New frmSalePurchase, 1202, "PUR")
    End Sub

    Private Sub InwardEntryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InwardEntryToolStripMenuItem.Click
        OpenForm(New frmSalePurchase, 1202, "INW")
    End Sub

    Private Sub OutwardEntryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OutwardEntryToolStripMenuItem.Click
        OpenForm(New frmSalePurchase, 1202, "OUT")
    End Sub

    Private Sub ConsumptionEntryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConsumptionEntryToolStripMenuItem.Click
        OpenForm(New frmSalePurchase, 1202, "CON")
    End Sub

    Private Sub PatientReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TestReportToolStripMenuItem.Click
        ' Tag is cleared, unlike the bill menu's "Bill", before the default frmTestReport instance
        ' opens.
        frmTestReport.Tag = ""
        btnPatientReport_Click(sender, e)
    End Sub

    Private Sub PatientBillToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PatientBillToolStripMenuItem.Click
        ' The same default instance as the report window, tagged "Bill" and gated by 1302.
        OpenForm(frmTestReport, 1302, "Bill")
    End Sub

    Private Sub CollectionReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CollectionReportToolStripMenuItem.Click
        OpenForm(frmCollection, 1303)
    End Sub

    Private Sub CommissionReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommissionReportToolStripMenuItem.Click
        ' The title tag is set before OpenForm, so it is already in place when the form shows.
        frmDoctorReport.lblTitle.Tag = "Commission"
        OpenForm(frmDoctorReport, 1304)
    End Sub

    ' The Reports submenu shows the reports configured for each report type (Generate RDLC).
    Private Sub CollectionReportToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CollectionReportToolStripMenuItem2.Click
        ' Report configuration windows are new instances, told apart by their Tag code.
        OpenForm(New frmReportConfiguration, 1303, "CLR")
    End Sub

    Private Sub CommissionReportToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommissionReportToolStripMenuItem2.Click
        OpenForm(New frmReportConfiguration, 1304, "CMR")
    End Sub

    Private Sub PatientReportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PatientReportToolStripMenuItem.Click
        OpenForm(New frmReportConfiguration, 1301, "PTR")
    End Sub

    Private Sub CollectionReportToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CollectionReportToolStripMenuItem1.Click
        ' frmComCol serves both collection and commission; its title tag is rewritten on each
        ' open.
        frmComCol.lblTitle.Tag = "Collection"
        OpenForm(frmComCol, 1303)
    End Sub

    Private Sub CommissionReportToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommissionReportToolStripMenuItem1.Click
        frmComCol.lblTitle.Tag = "Commission"
        OpenForm(frmComCol, 1304)
    End Sub

    Private Sub ChangeChargesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChangeChargesToolStripMenuItem.Click
        ' Changing doctor charges falls under the commission report right 1304.
        OpenForm(frmChangeDoctorCharge, 1304)
    End Sub

    Private Sub GenerateRDLC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GenerateRDLCToolStripMenuItem.Click, RDLCToolStripMenuItem.Click
        ' Opens the configuration at the "CLR" type under the settings right 1401.
        OpenForm(New frmReportConfiguration, 1401, "CLR")
    End Sub

    Private Sub ApplicationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ApplicationToolStripMenuItem.Click
        OpenForm(frmApplicationSetting, 1401)
    End Sub

    Private Sub PatientReportSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PatientReportToolStripMenuItem1.Click, GroupFooterSettingToolStripMenuItem1.Click
        OpenForm(frmPatientReportSetting, 1401)
    End Sub

    Private Sub PatientBillToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PatientBillToolStripMenuItem2.Click
        OpenForm(frmPatientBillSetting, 1401)
    End Sub

    Private Sub SettingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SettingToolStripMenuItem.Click
        ' The settings window opens with Tag "A".
        OpenForm(frmSettings, 1401, "A")
    End Sub

    Private Sub SMSSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SMSSettingToolStripMenuItem.Click, SMSSettingToolStripMenuItem1.Click
        OpenForm(frmSMSSetting, 1401)
    End Sub

    Private Sub MailSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MailSettingToolStripMenuItem.Click, EMailSettingToolStripMenuItem.Click
        OpenForm(FrmMail, 1401)
    End Sub

    Private Sub UserRights_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UserRightsToolStripMenuItem.Click, UserRightsToolStripMenuItem1.Click
        OpenForm(frmUserRights, 1404)
    End Sub

    Private Sub SetSystemDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetSystemDateToolStripMenuItem.Click, SetSystemDateToolStripMenuItem1.Click
        ' The system date window has its own right, 1402.
        OpenForm(frmChangeDate, 1402)
    End Sub

    Private Sub BackupDatabaseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackupDatabaseToolStripMenuItem.Click
        ' Backup and database transfer share right 1403.
        OpenForm(frmBackup, 1403)
    End Sub

    Private Sub RS232ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RS232ToolStripMenuItem.Click
        OpenForm(frmRS232, 1401)
    End Sub

    Private Sub TransferDatabaseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransferDatabaseToolStripMenuItem.Click
        OpenForm(frmTransferDatabase, 1403)
    End Sub

    Private Sub TestImportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TestImportToolStripMenuItem.Click
        ' Test import falls under the test master right 1101.
        OpenForm(frmTestImport, 1101)
    End Sub

    Private Sub SMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SMSToolStripMenuItem.Click
        ' Opens the SMS window without starting a bulk run.
        OpenForm(frmSMS, 1401)
    End Sub

#End Region

End Class
