' Shows a doctor-wise patient report in one of two modes chosen by lblTitle.Tag: commission
' calculation or counter collection. Each filter change (doctor name, date range, the due-only
' box, charge or profit basis) calls ShowData to refill dgv1 from MstPatient and rebuild the
' one-row totals grid dgv2. Cal_Total then recomputes commissions and writes the sums into dgv2,
' so ShowData must have run first. The LoadingData flag holds back these reloads until the Shown
' handler has set the default dates. Charges can be typed into the grid through an overlaid text
' box, and PrintReport saves them to MstPatient and writes a paged HTML file opened in FrmBrowser.
Imports System.IO

Public Class frmDoctorReport

    ''' <summary>
    ''' Running sum of the Charges column while PrintReport writes rows. PageFooter prints it. It is
    ''' reset once per report, not per page, so each page footer shows the total of all rows up to
    ''' that page.
    ''' </summary>
    Dim Total As Double
    ''' <summary>
    ''' Grid row that EnterResult opened txtCharges on. txtCharges_KeyDown writes the typed value
    ''' back into this row.
    ''' </summary>
    Dim dgvRow As Integer
    ''' <summary>
    ''' While True, the filter and percentage handlers skip ShowData and Cal_Total. This stops
    ''' reloads from firing while the Shown handler is still setting the date pickers and radio
    ''' buttons.
    ''' </summary>
    Dim LoadingData As Boolean = True

    Private Sub frmDoctorReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape closes the form through the same path as the Close button.
            btnClose_Click(Me, EventArgs.Empty)
            Return
        End If

    End Sub

    Private Sub frmDoctorReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadingData = True
        ' Only active doctors are offered in the lookup. The report itself filters by the name
        ' text typed, not by DoctorId.
        grdDoctorName.DbQuery = "Select DoctorId,DoctorName From MstDoctor Where IsActive=True"

    End Sub
    Private Sub frmDoctorReport_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        grdDoctorName.TextBox1.Focus()
        ' DateSerial with day 1 gives the first of the current month, and DateAdd moves it back
        ' one month. In month 3 this gives the 1st of month 2.
        dtpFrom.Value = DateAdd("m", -1, DateSerial(Year(Date.Today), Month(Date.Today), 1))
        ' Day 0 in DateSerial rolls back to the last day of the previous month. In month 3 this is
        ' the last day of month 2, so the default range covers the whole previous month.
        dtpTo.Value = DateAdd("m", 0, DateSerial(Year(Date.Today), Month(Date.Today), 0))
        ' The "Collection" mode hides the percentage and basis controls because commissions are
        ' neither computed nor shown there.
        Select Case lblTitle.Tag
            Case "Commission"
                lblTitle.Text = "Commission Calculation"
                chkDueAmount.Visible = False
            Case "Collection"
                lblTitle.Text = "Counter Collection"
                chkDueAmount.Visible = True
                rdbTotalCharge.Visible = False
                rdbTotalProfit.Visible = False
                txtPercentage.Visible = False
                lblPercentage.Visible = False
        End Select
        ' Setting the basis here still happens under LoadingData = True, so its CheckedChanged
        ' handler does not reload yet.
        rdbTotalCharge.Checked = True
        LoadingData = False
        ' ShowData creates dgv2's single row, and Cal_Total writes into it, so this order is
        ' required.
        ShowData()
        Cal_Total()
    End Sub

    Private Sub ShowData()
        Dim str As String
        ' "1=1" lets every optional filter below be appended with a leading And.
        Dim Wh As String = " Where 1=1 "

        If grdDoctorName.TextBox1.Text.Length > 0 Then
            ' Single quotes in the typed name are doubled so the name stays inside the SQL string
            ' literal.
            Wh = Wh & " And B.DoctorName = '" & Replace(grdDoctorName.TextBox1.Text, "'", "''") & "' "
        End If

        If chkDueAmount.Checked = True Then
            Wh = Wh & " And A.DueAmount<>0 "
        End If

        ' SqlData picks the date literal style: quoted text for the SQL Server query and
        ' #-delimited dates for the Access query. Both use yyyy/MM/dd and include both end dates.
        If SqlData Then
            Wh &= " And A.EntDate >='" & OurDateFormat(dtpFrom.Value, "yyyy/MM/dd") & "' AND A.ENTDATE<='" & OurDateFormat(dtpTo.Value, "yyyy/MM/dd") & "' "
        Else
            Wh &= " And A.EntDate >=#" & OurDateFormat(dtpFrom.Value, "yyyy/MM/dd") & "# AND A.ENTDATE<=#" & OurDateFormat(dtpTo.Value, "yyyy/MM/dd") & "# "
        End If

        ' The payable column is spliced into both queries through this variable. It yields the
        ' PayableAmount column that the formatting and totals code refers to by that name.
        str = "A.PayableAmount"
        If SqlData Then
            ' The SQL Server branch converts EntDate with style 103 and maps PatientType O/I with
            ' CASE. The Access branch below formats the date as dd/MM/yyyy text and uses SWITCH.
            ' Both return the same column names, which the rest of the form depends on.
            sql = "Select A.PatientId,Convert(DateTime,A.EntDate,103) As EntDate,A.CaseNo,Case When A.PatientType='O' Then 'OPD' When A.PatientType='I' Then 'IPD' End  As PatientType,A.PatientName,A.Address,A.Cost As [Total Charges],A.DoctorCharge As Charges,A.Discount," & str & ",A.Advance,A.DueAmount,A.Expenses,A.Commission,A.Age,A.AgeType,A.Gender From MstPatient A  Left Outer Join MstDoctor B on A.DoctorId=B.DoctorId " & Wh & " Order By A.EntDate,A.CaseNo"
        Else
            sql = "Select A.PatientId,Format(A.EntDate,'dd/MM/yyyy') As EntDate,A.CaseNo,SWITCH(A.PatientType='O','OPD',A.PatientType='I','IPD') As PatientType,A.PatientName,A.Address,A.Cost As [Total Charges],A.DoctorCharge As Charges,A.Discount," & str & ",A.Advance,A.DueAmount,A.Expenses,A.Commission,A.Age,A.AgeType,A.Gender From MstPatient A  Left Outer Join MstDoctor B on A.DoctorId=B.DoctorId " & Wh & " Order By A.EntDate,A.CaseNo"
        End If

        adp = DataAdapter(sql)
        ds = New Data.DataSet
        ' The table is named "Doctor". PrintReport reads rows from ds.Tables("Doctor"), so the
        ' printed report always reflects the last ShowData run.
        adp.Fill(ds, "Doctor")

        dgv1.DataSource = ds.Tables(0)

        dgvControl(dgv1)
        dgv1.Columns("PatientId").Visible = False
        dgv1.Columns("EntDate").HeaderText = "Date"
        If MultiLab Then
            dgv1.Columns("CaseNo").HeaderText = "Case No."
        Else
            dgv1.Columns("CaseNo").HeaderText = "Lab No."
        End If
        dgv1.Columns("PatientType").HeaderText = "Patient Type"
        dgv1.Columns("PatientName").HeaderText = "Patient Name"

        dgv1.Columns("EntDate").Width = 65
        dgv1.Columns("CaseNo").Width = 65
        dgv1.Columns("PatientType").Width = 50
        dgv1.Columns("PatientName").Width = 250
        dgv1.Columns("Address").Width = 210
        dgv1.Columns("Total Charges").Width = 70
        dgv1.Columns("Charges").Width = 70
        dgv1.Columns("Discount").Width = 70
        dgv1.Columns("PayableAmount").Width = 70
        dgv1.Columns("PayableAmount").HeaderText = "Payable Amount"
        dgv1.Columns("Advance").Width = 70
        dgv1.Columns("Advance").HeaderText = "Paid"
        dgv1.Columns("DueAmount").Width = 80
        dgv1.Columns("DueAmount").HeaderText = "Due Amount"
        dgv1.Columns("Expenses").Width = 70
        dgv1.Columns("Commission").Width = 80

        dgv1.Columns("Age").Visible = False
        dgv1.Columns("AgeType").Visible = False
        dgv1.Columns("Gender").Visible = False

        dgv1.Columns("Total Charges").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Charges").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Discount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("PayableAmount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Advance").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Expenses").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Commission").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        dgv1.Columns("Total Charges").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Discount").DefaultCellStyle.Format = "N0"
        dgv1.Columns("PayableAmount").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Advance").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Expenses").DefaultCellStyle.Format = "N0"
        dgv1.Columns("DueAmount").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Commission").DefaultCellStyle.Format = "N0"
        dgv1.Columns("DueAmount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Address, Charges and Advance start hidden. The mode switch below re-shows Advance for
        ' Collection.
        dgv1.Columns("Address").Visible = False
        dgv1.Columns("Charges").Visible = False
        dgv1.Columns("Advance").Visible = False

        If LabType.ToUpper = "LAB" Then
            dgv1.Columns("PatientType").Visible = False
        End If
        ' Column visibility decides which columns dgv2 gets below. Cal_Total writes only to
        ' summary cells whose source column is visible in the current mode, such as SAdvance and
        ' SDueAmount in Collection, or SExpenses only on the profit basis.
        Select Case lblTitle.Tag
            Case "Collection"
                dgv1.Columns("Advance").Visible = True
                dgv1.Columns("DueAmount").Visible = True
                dgv1.Columns("Expenses").Visible = False
                dgv1.Columns("Commission").Visible = False
            Case "Commission"
                dgv1.Columns("DueAmount").Visible = False

                If rdbTotalCharge.Checked = True Then
                    dgv1.Columns("Expenses").Visible = False
                Else
                    dgv1.Columns("Expenses").Visible = True
                End If
            Case "Bill"
        End Select

        ' dgv2 is rebuilt from scratch on every reload so its columns match dgv1's current visible
        ' set.
        If dgv2.Rows.Count > 0 Then dgv2.Rows.Clear()
        If dgv2.Columns.Count > 0 Then dgv2.Columns.Clear()
        dgvControl(dgv2)
        Dim i As Integer
        Dim txt As DataGridViewTextBoxColumn
        ' Each visible dgv1 column gets a twin in dgv2 named with an "S" prefix, with the same
        ' header, width and style. This keeps the totals row lined up under the data columns.
        For i = 0 To dgv1.ColumnCount - 1
            If dgv1.Columns(i).Visible = True Then
                txt = New DataGridViewTextBoxColumn
                txt.Name = "S" & dgv1.Columns(i).Name
                txt.HeaderText = dgv1.Columns(i).HeaderText
                txt.Width = dgv1.Columns(i).Width
                txt.DefaultCellStyle = dgv1.Columns(i).DefaultCellStyle
                dgv2.Columns.Add(txt)
            End If
        Next
        ' dgv2 always holds exactly one row, the totals row that Cal_Total fills.
        dgv2.Rows.Add()
        dgv2.Rows(0).Cells("SPatientName").Value = "Total :-"

    End Sub

    Private Sub dtpFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpFrom.KeyPress
        ' Enter moves focus along the chain doctor name → From date → To date → Show.
        If e.KeyChar = Chr(13) Then
            dtpTo.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub dtpTo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpTo.KeyPress
        If e.KeyChar = Chr(13) Then
            btnShow.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    Private Sub btnViewLastReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewLastReport.Click
        ' "V" skips saving and regeneration and reopens whatever DoctorReport.html was last
        ' written.
        PrintReport(0, "V")

    End Sub
    Private Sub grdDoctorName_TKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdDoctorName.TKeyPress
        If e.KeyChar = Chr(13) Then
            dtpFrom.Focus()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The grid already follows the filters, so Show saves the entered charges and writes the page.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        PrintReport(0, "G")
    End Sub

    Public Sub PrintReport(ByVal Id As Integer, ByVal GenerateOrView As String)
        Dim Path As String
        Dim ReportWidth As Integer = 100
        Dim PageTopMargin As Integer = 100
        Dim TotalPages As Integer
        Dim PageNo As Integer
        Dim ReportPageWidth As Integer = 550
        Dim HandleLimit As Integer = 0
        Dim ExitPage As Integer
        Dim clsSW As StreamWriter
        Dim PageTableHead As String
        Dim Dir As String

        ' The report always goes to the same file under the application folder, so each generation
        ' overwrites the previous one.
        Dir = Application.StartupPath & "\TestReport"
        If My.Computer.FileSystem.DirectoryExists(Dir) = False Then
            My.Computer.FileSystem.CreateDirectory(Dir)
        End If

        Path = Dir & "\DoctorReport.html"
        If GenerateOrView = "V" Then

        Else

            ' Before any HTML is written, every row's Charges value is saved to
            ' MstPatient.DoctorCharge by PatientId. With no rows, the method shows a message and
            ' returns without opening the browser.
            If ds.Tables("Doctor").Rows.Count > 0 Then
                For i As Integer = 0 To ds.Tables("Doctor").Rows.Count - 1
                    sql = "Update MstPatient Set DoctorCharge = " & Dbl(ds.Tables("Doctor").Rows(i)("Charges").ToString) & " Where PatientId=" & ds.Tables("Doctor").Rows(i)("PatientId")
                    ExecuteNonQuery(sql)
                Next
            Else
                MsgBox("Record Not Found ! ! !")
                Exit Sub
            End If

            clsSW = New StreamWriter(Path)

            clsSW.WriteLine("<html>")
            clsSW.WriteLine("<head>")

            clsSW.WriteLine("<style>")
            clsSW.WriteLine(".A10L { font-size: 9pt; font-family:Arial narrow; Text-Align:left;margin-top=0;margin-bottom=0;}")
            clsSW.WriteLine(".H14R { font-size: 5pt; margin-top=0;margin-bottom=0;}")

            clsSW.WriteLine(".H14L {font-size: 14pt; font-family:HARIKRISHNA; Text-Align:LEFT; border-style: none; border-width:non}")
            clsSW.WriteLine(".H14R_L {padding-right:12px;font-size: 14pt; font-family:HARIKRISHNA; Text-Align: RIGHT; border-style: none; border-width:non;border-right-style: solid; border-right-width: 1px}")
            clsSW.WriteLine(".G14L_B {font-size: 14pt; font-family:GujratiLys 020 Thin ; Text-Align: Left; border-style: none; border-width:non;border-bottom-style: solid; border-bottom-width: 1px}")
            clsSW.WriteLine(".G14R {font-size: 14pt; font-family:GujratiLys 020 Thin ; Text-Align: right; border-style: none; border-width:non}")
            clsSW.WriteLine(".G14C_B {font-size: 14pt; font-family:GujratiLys 020 Thin ; Text-Align: CENTER; border-style: none; border-width:non}")
            clsSW.WriteLine(".E10R { font-size: 10pt; font-family:Arial; Text-Align:right;border-style: none; border-width:non }")
            clsSW.WriteLine(".E10L { font-size: 10pt; font-family:Arial; Text-Align:left;border-style: none; border-width:non }")

            clsSW.WriteLine("</style>")

            clsSW.WriteLine("<meta http-equiv=""Content-Language""content=""en-us"">")
            clsSW.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=windows-1252"">")
            clsSW.WriteLine("<title>Patient</title>")
            clsSW.WriteLine("</head>")
            ' Each page begins with ItemHeading, and only the PatientName, date and Charges
            ' columns are printed. The other grid columns do not appear in the HTML.
            clsSW.WriteLine("<body topmargin=" & PageTopMargin & ">")

            ' NewPage requests a heading before the next row. rowNo records whether rows have been
            ' written since the last page footer.
            Dim NewPage As Boolean = True
            Dim rowNo As Boolean = True

            HandleLimit = 0
            Total = 0
            For i As Integer = 0 To ds.Tables("Doctor").Rows.Count - 1
                Dim dr As DataRow
                dr = ds.Tables("Doctor").Rows(i)

                If NewPage = True Then
                    ItemHeading(clsSW, ReportPageWidth)
                    NewPage = False
                End If
                ' The counter is checked after the row is written, so a full page holds 26 rows.
                ' For example, 60 rows give pages of 26, 26 and 8.
                HandleLimit = HandleLimit + 1

                clsSW.WriteLine("<tr>")
                clsSW.WriteLine("<td align=left >&nbsp" & OurDateFormat(dr("EntDate"), "dd/MM/yyyy") & "</td>")
                clsSW.WriteLine("<td align=left >&nbsp" & dr("PatientName") & "</td>")

                Dim CHG As Double
                ' A null charge prints as 0 and adds 0 to Total on the next line.
                CHG = IIf(IsDBNull(dr("Charges")), "0", Dbl(dr("Charges").ToString))
                clsSW.WriteLine("<td align=right >" & CHG.ToString("N0", info) & " &nbsp</td>")
                Total = Total + IIf(IsDBNull(dr("Charges")), 0, dr("Charges"))
                clsSW.WriteLine("</tr>")
                rowNo = True

                ' A footer and a page break are written once HandleLimit exceeds 25, and the count
                ' starts again for the next page.
                If HandleLimit > 25 Then
                    PageFooter(clsSW, ReportPageWidth)
                    clsSW.WriteLine("<p style = page-break-after:always></p>")
                    HandleLimit = 0
                    NewPage = True
                    rowNo = False
                End If

            Next
            ' The last footer is written only if rows followed the last page break. With exactly
            ' 26 rows, the break's footer already closed the report, so no second footer is added.
            If rowNo = True Then PageFooter(clsSW, ReportPageWidth)

            clsSW.WriteLine("</body>")
            clsSW.WriteLine("</html>")
            clsSW.Close()

        End If
        ' The browser form is given the file path through iERepoFileName before it opens modally,
        ' in both generate and view modes.
        iERepoFileName = Path
        FrmBrowser.ShowDialog()

    End Sub

    ''' <summary>
    ''' Writes the per-page header. It shows the doctor text from the lookup box and the selected
    ''' date range, then opens the table and writes its three column headings. The ReportWidth
    ''' argument sets the table width; PrintReport passes 550.
    ''' </summary>
    Private Sub ItemHeading(ByVal sw As StreamWriter, ByVal ReportWidth As Integer)
        sw.WriteLine("<p class='A10L' >Doctor's Name : <b>" & grdDoctorName.TextBox1.Text & "</b></p>")
        sw.WriteLine("<p class='A10L' >&nbsp</p>")
        sw.WriteLine("<p class='A10L' >Report Period : " & OurDateFormat(dtpFrom.Value, "dd/MM/yyyy") & " To " & OurDateFormat(dtpTo.Value, "dd/MM/yyyy") & " </p>")
        sw.WriteLine("<p class='A10L' >&nbsp</p>")
        sw.WriteLine("<table border=""1"" width=" & ReportWidth & "px id=""table6"" height=""34""class='a10l'>")
        sw.WriteLine("<tr>")
        sw.WriteLine("<td align=left width=""80px"" style=""text-decoration:underline; font-weight:bold"">&nbspDate</td>")
        sw.WriteLine("<td align=left style=""text-decoration:underline; font-weight:bold"">&nbspPatient Name</td>")
        sw.WriteLine("<td align=right width=""70px"" style=""text-decoration:underline; font-weight:bold"">Charges</td>")
        sw.WriteLine("</tr>")

    End Sub

    ''' <summary>
    ''' Adds a totals row spanning the date and name columns. It prints the running Total at the
    ''' moment of the call.
    ''' </summary>
    Private Sub PageFooter(ByVal sw As StreamWriter, ByVal ReportWidth As Integer)
        sw.WriteLine("<tr>")
        sw.WriteLine("<td align=right colspan=2 >&nbsp;Total:&nbsp; </td>")
        sw.WriteLine("<td align=right style=font-weight:bold >" & Total.ToString("N0", info) & "&nbsp&nbsp;</td>")
        sw.WriteLine("</tr>")

    End Sub

    Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode = Keys.Escape Then
            btnShow.Focus()
            Exit Sub
        End If
        ' Enter is marked handled so the grid does not move to the next row before the editor
        ' opens.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            EnterResult()
        End If
    End Sub
    Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick
        EnterResult()
    End Sub
    Private Sub EnterResult()
        With dgv1
            ' The charge editor opens only on a non-empty grid and only when the current cell is
            ' in the Charges column.
            If .RowCount > 0 Then Else Exit Sub
            dgvRow = .CurrentRow.Index
            If .Columns(.CurrentCell.ColumnIndex).Name = "Charges" Then Else Exit Sub
            txtCharges.Visible = True
            txtCharges.Size = .CurrentCell.Size
            ' Cell rectangles are relative to the grid, so the grid's own Left and Top are added
            ' to place txtCharges in the form's coordinates, exactly over the cell.
            Dim xPos As Integer = .GetCellDisplayRectangle(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex, False).Left + dgv1.Left
            Dim yPos As Integer = .GetCellDisplayRectangle(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex, False).Top + dgv1.Top
            txtCharges.Location = New Point(xPos, yPos)
            ' An empty charge is prefilled with the row's Total Charges, so pressing Enter accepts
            ' the full charge by default.
            txtCharges.Text = IIf(IsDBNull(.CurrentCell.Value), dgv1.Item("Total Charges", dgvRow).Value, .CurrentCell.Value)
            txtCharges.Focus()
        End With

    End Sub

    Private Sub txtCharges_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCharges.KeyDown
        If e.KeyCode = Keys.Enter Then
            dgv1.Item("Charges", dgvRow).Value = txtCharges.Text
            txtCharges.Visible = False
            ' On the last row focus goes to the Show button. Otherwise, focus returns to the grid
            ' and a Down key is sent to move to the next row for the next entry.
            If dgv1.CurrentRow.Index = dgv1.RowCount - 1 Then
                btnShow.Focus()
            Else
                dgv1.Focus()
                SendKeys.Send("{Down}")
            End If
        End If
    End Sub

    Private Sub grdDoctorName_TTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDoctorName.TTextChanged
        ' In Commission mode, the doctor's stored Commission percentage is loaded from the topmost
        ' visible row of the lookup's list. Filling txtPercentage also triggers Cal_Total through
        ' its own handler once loading is done.
        If lblTitle.Tag = "Commission" Then
            Dim intTopRow As Integer = grdDoctorName.DataGridView1.FirstDisplayedScrollingRowIndex
            Dim DoctorName As String = grdDoctorName.DataGridView1.Rows(intTopRow).Cells("DoctorName").Value

            sql = "Select Top 1 Commission From MstDoctor Where DoctorName='" & Replace(DoctorName, "'", "''") & "'"
            ' txtPercentage is left unchanged when no doctor row matches, so the previous
            ' percentage stays in effect.
            If ExecuteScalar(sql) Is Nothing = False Then
                txtPercentage.Text = ExecuteScalar(sql)
            End If

        End If
        If LoadingData = False Then
            ShowData()
            Cal_Total()
        End If
    End Sub

    ''' <summary>
    ''' Every filter change reloads the rows and recalculates, except while the form is still
    ''' loading. Mono's pickers raise no TextChanged when their value changes, so ValueChanged is
    ''' joined too.
    ''' </summary>
    Private Sub TextChange_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDueAmount.CheckedChanged, rdbTotalCharge.CheckedChanged, rdbTotalProfit.CheckedChanged, dtpTo.TextChanged, dtpFrom.TextChanged, dtpTo.ValueChanged, dtpFrom.ValueChanged
        If LoadingData = False Then
            ShowData()
            Cal_Total()
        End If
    End Sub

    ''' <summary>
    ''' A new percentage needs only a recalculation, not a reload, because it does not change which
    ''' rows are shown.
    ''' </summary>
    Private Sub txtPercentage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPercentage.TextChanged
        If LoadingData = False Then
            Cal_Total()
        End If
    End Sub
    ''' <summary>
    ''' Computes the per-row Commission from the payable amount, the expenses, txtPercentage and the
    ''' chosen basis. It applies the same rules as the commission branch in Cal_Total.
    ''' </summary>
    Private Sub Cal_Commission()
        Dim PayAmount As Double = 0
        Dim Expen As Double = 0
        With dgv1
            For i As Integer = 0 To .RowCount - 1
                With .Rows(i)
                    If IsDBNull(.Cells("PayableAmount").Value) Then PayAmount = 0 Else PayAmount = Dbl(.Cells("PayableAmount").Value)
                    If IsDBNull(.Cells("Expenses").Value) Then Expen = 0 Else Expen = Dbl(.Cells("Expenses").Value)

                    ' When the NoCommission setting is "1", a discounted row earns no commission.
                    ' If its expenses exceed the payable amount, it gets that negative difference
                    ' instead. Continue For skips the percentage rule.
                    Dim strNoComm As String = Get_Setting("NoCommission", "IsEnabled", "", 1, 0, 0, 0, 0)
                    If strNoComm = "1" Then
                        If Dbl(dgv1.Rows(i).Cells("Discount").Value) > 0 Then
                            .Cells("Commission").Value = 0
                            If Expen > PayAmount Then .Cells("Commission").Value = PayAmount - Expen
                            Continue For
                        End If
                    End If

                    If rdbTotalCharge.Checked = True Then
                        ' On the charge basis, a payable amount of 1500 at 10 gives
                        ' Math.Round(150) = 150. Math.Round rounds halves to even, so 125 at 10%
                        ' gives 12.
                        .Cells("Commission").Value = Dbl(Math.Round(PayAmount * Dbl(txtPercentage.Text) / 100, 0))
                    Else
                        ' On the profit basis, 1500 payable with 400 expenses at 10 gives 110.
                        ' With expenses of 1800, the result is replaced by 1500 - 1800 = -300, so
                        ' a loss is carried as a negative commission.
                        .Cells("Commission").Value = Dbl(Math.Round((PayAmount - Expen) * Dbl(txtPercentage.Text) / 100, 0))
                        If Expen > PayAmount Then
                            .Cells("Commission").Value = PayAmount - Expen
                        End If
                    End If
                End With
            Next

        End With

    End Sub
    ''' <summary>
    ''' Recomputes each row's commission in Commission mode, then sums every money column over all
    ''' rows. It writes into dgv2 only the sums whose summary columns exist in the current mode.
    ''' </summary>
    Private Sub Cal_Total()
        Dim TotCharg As Double = 0
        Dim Discount As Double = 0
        Dim PayAmount As Double = 0
        Dim adv As Double = 0
        Dim Expen As Double = 0
        Dim comm As Double = 0
        Dim Due As Double = 0
        Dim PayAmt As Double = 0
        Dim Expe As Double = 0

        With dgv1
            For i As Integer = 0 To .RowCount - 1

                With .Rows(i)

                    If lblTitle.Tag = "Commission" Then
                        If IsDBNull(.Cells("PayableAmount").Value) Then PayAmt = 0 Else PayAmt = Dbl(.Cells("PayableAmount").Value)
                        If IsDBNull(.Cells("Expenses").Value) Then Expe = 0 Else Expe = Dbl(.Cells("Expenses").Value)

                        Dim strNoComm As String = Get_Setting("NoCommission", "IsEnabled", "", 1, 0, 0, 0, 0)
                        ' AndAlso falls through to the percentage rules when the setting is off or
                        ' the row has no discount. This gives the same outcome as Cal_Commission's
                        ' Continue For path.
                        If strNoComm = "1" AndAlso Dbl(dgv1.Rows(i).Cells("Discount").Value) > 0 Then
                            .Cells("Commission").Value = 0
                            If Expe > PayAmt Then .Cells("Commission").Value = PayAmt - Expe
                        ElseIf rdbTotalCharge.Checked = True Then
                            .Cells("Commission").Value = Dbl(Math.Round(PayAmt * Dbl(txtPercentage.Text) / 100, 0))
                        Else
                            .Cells("Commission").Value = Dbl(Math.Round((PayAmt - Expe) * Dbl(txtPercentage.Text) / 100, 0))
                            If Expe > PayAmt Then
                                .Cells("Commission").Value = PayAmt - Expe
                            End If
                        End If
                    End If


                    TotCharg = TotCharg + Dbl(.Cells("Total Charges").Value)
                    Discount = Discount + Dbl(.Cells("Discount").Value)
                    PayAmount = PayAmount + Dbl(.Cells("PayableAmount").Value)
                    adv = adv + Dbl(.Cells("Advance").Value)
                    Expen = Expen + Dbl(.Cells("Expenses").Value)
                    ' Commission is checked for DBNull explicitly, since a row whose commission
                    ' has never been set can still hold a database null.
                    comm = comm + Dbl(IIf(IsDBNull(.Cells("Commission").Value), 0, .Cells("Commission").Value))
                    Due = Due + Dbl(.Cells("DueAmount").Value)
                End With
            Next
            dgv2.Rows(0).Cells("STotal Charges").Value = TotCharg
            dgv2.Rows(0).Cells("SDiscount").Value = Discount
            dgv2.Rows(0).Cells("SPayableAmount").Value = PayAmount
            If lblTitle.Tag = "Commission" Then
                If rdbTotalProfit.Checked = True Then
                    ' SExpenses is written only on the profit basis, because ShowData adds the
                    ' Expenses summary column only when that basis is selected.
                    dgv2.Rows(0).Cells("SExpenses").Value = Expen
                End If
                dgv2.Rows(0).Cells("SCommission").Value = comm
            ElseIf lblTitle.Tag = "Collection" Then
                dgv2.Rows(0).Cells("SAdvance").Value = adv
                dgv2.Rows(0).Cells("SDueAmount").Value = Due
            End If
        End With

    End Sub

    Private Sub dgv1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgv1.Scroll
        If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then
            ' dgv2 mirrors dgv1's column widths, so copying the horizontal offset keeps each total
            ' under its column while scrolling.
            dgv2.HorizontalScrollingOffset = e.NewValue
        End If
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        Dim str As String = "5"

    End Sub
End Class
