' Loads a saved lab entry into the result-entry form, runs the patient search panel, builds the
' list of profiles offered for printing and fills the profile grid. LoadData turns a lab number
' into a PatientId using the lab-number series setting. It refills the profile grid through
' AddProfile and then hands the id to Fill_Patientdata, which reads the patient and its test rows
' through ReadRows and passes the rows to Add_Result. LoadingData and EntryEditing are raised
' while a load runs and lowered at its end. The search panel chains GenerateWhere into
' SearchRecord and reruns it on every filter change once ResultFormLoaded is set. Picking a row
' calls LoadData with Srch set, so the picked id is used instead of the lab-number lookup.
#Region "Import-Declaration"
Imports System.Data.Common
Imports System.Data.SqlClient
#End Region

Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dtp and LabNo locate the entry by lab number. When Srch is True, txtId already holds the
    ''' patient id and the lab-number query is built but not used to pick the entry.
    ''' </summary>
    Private Sub LoadData(ByVal Dtp As Date, ByVal LabNo As String, ByVal Srch As Boolean, ByVal PtId As String)
        Dim RowNo As Integer, FoundPosition As Integer, CheckResult As String
        Dim DrCatRowno As Integer

        ' Scroll bars are turned off while both grids are rebuilt and restored at the end.
        ' LoadingData stays True for the whole load.
        pnlPatient.Visible = False
        dgvTest.ScrollBars = ScrollBars.None
        dgvCatagory.ScrollBars = ScrollBars.None
        LoadingData = True

        ' AddProfile rebinds the profile grid with RowNo 0 on every profile. The heading loop
        ' further down then sets RowNo from the test rows that Fill_Patientdata adds.
        AddProfile()

        If dgvTest.RowCount > 0 Then dgvTest.Rows.Clear()
        dgvTest.Columns("ApproxResult").Visible = False

        ' Lab numbers restart per day ("Datewise"), per month ("Monthwise") or once per accounting
        ' period AccFrom..AccTo. SQL Server text is built with quoted dates, and the other back
        ' end with Access-style #date# literals. Val keeps only the leading number of LabNo, so
        ' "12A" gives 12 and "" gives 0.
        If LabNoSeries = "Datewise" Then
            If SqlData Then
                sql = "select PatientId from MstPatient where CaseNo=" & Val(LabNo) & " And EntDate = '" & OurDateFormat(Dtp, "yyyy/MM/dd") & "'"
            Else
                sql = "select PatientId from MstPatient where CaseNo=" & Val(LabNo) _
                    & " And EntDate = #" & OurDateFormat(Dtp, "yyyy/MM/dd") & "#"
            End If
        ElseIf LabNoSeries = "Monthwise" Then
            ' Matches the case number in the month of Dtp inside the accounting period. For
            ' example, LabNo 15 with Dtp in March finds case 15 entered in March between AccFrom
            ' and AccTo. The month test is DatePart on SQL Server and Format(EntDate,'M') on the
            ' other back end.
            If SqlData Then
                sql = "select PatientId from MstPatient where CaseNo=" & Val(LabNo) _
                    & " And DatePart(M,EntDate) = '" & Dtp.Month & "'" _
                    & " And EntDate >='" & OurDateFormat(AccFrom, "yyyy/MM/dd") & "'" _
                    & " AND ENTDATE<='" & OurDateFormat(AccTo, "yyyy/MM/dd") & "' "
            Else
                sql = "select PatientId from MstPatient where CaseNo=" & Val(LabNo) _
                    & " And Format(EntDate,'M') = '" & Dtp.Month & "'" _
                    & " And EntDate >=#" & OurDateFormat(AccFrom, "yyyy/MM/dd") & "#" _
                    & " AND ENTDATE<=#" & OurDateFormat(AccTo, "yyyy/MM/dd") & "# "
            End If
        Else
            ' Any date inside the period qualifies. Top 1 with Order By PatientId takes the lowest
            ' id when the same case number appears more than once.
            If SqlData Then
                sql = "select Top 1 PatientId from MstPatient where CaseNo=" & Val(LabNo) _
                    & " And EntDate >='" & OurDateFormat(AccFrom, "yyyy/MM/dd") & "'" _
                    & " AND ENTDATE<='" & OurDateFormat(AccTo, "yyyy/MM/dd") & "' " _
                    & " Order By PatientId"
            Else
                sql = "select Top 1 PatientId from MstPatient where CaseNo=" & Val(LabNo) _
                    & " And EntDate >=#" & OurDateFormat(AccFrom, "yyyy/MM/dd") & "#" _
                    & " AND ENTDATE<=#" & OurDateFormat(AccTo, "yyyy/MM/dd") & "# " _
                    & " Order By PatientId"
            End If
        End If
        ' Paging by PageUp/PageDown shows the lab number being loaded in the case-number box.
        If PageUpPageDown Then cmbCaseNo.Text = LabNo

        CheckResult = ""
        ' The id is chosen in this order: the search pick in txtId, then the lookup result when a
        ' patient was found and chkLabNo is unchecked. Failing both, the form is cleared for a new
        ' entry, which gets a fresh invoice number for dtpDate when every bill needs one. The
        ' lookup query runs a second time to read its value.
        If Srch Then
            CheckResult = txtId.Text
        ElseIf ExecuteScalar(sql) IsNot Nothing AndAlso Not chkLabNo.Checked Then
            CheckResult = ExecuteScalar(sql).ToString
        Else
            Clr()
            If InvoiceNoRequire AndAlso InvoiceNoOnEveryBill Then
                txtInvoiceNo.Text = CType(New_LabNo_Or_Invoice("InvoiceNo", dtpDate.Value), String)
            End If
        End If

        ' An empty CheckResult loads nothing. Otherwise the text must be a whole number, because
        ' Convert.ToInt64 throws on text such as "NEW".
        If CheckResult <> "" Then
            EntryEditing = True
            EntNo = Convert.ToInt64(CheckResult)
            Fill_Patientdata(EntNo)
        End If

        ' SHOW PROFILES / TEST WHICH HAVE TEST RECORD 

        RefreshChkBox()

        DrCatRowno = 0

        ' A dgvTest row with TestId 0 and TestGroupId 0 is a profile heading. Its profile's RowNo
        ' in dgvCatagory is set to the heading's 1-based position, so a heading at index 4 gives
        ' RowNo 5. The sort set in AddProfile uses RowNo, and profiles without a heading keep 0.
        For RowNo = 0 To dgvTest.RowCount - 1
            If dgvTest.Item("TestId", RowNo).Value = 0 AndAlso dgvTest.Item("TestGroupId", RowNo).Value = 0 Then
                DrCatRowno = dgvTest.Item("CatagoryId", RowNo).Value
                For FoundPosition = 0 To dgvCatagory.RowCount - 1
                    If dgvCatagory.Item("CatId", FoundPosition).Value = DrCatRowno Then
                        dgvCatagory.Item("RowNo", FoundPosition).Value = RowNo + 1
                        Exit For
                    End If
                Next
            End If
        Next

        ' For a saved entry, the per-profile charges are reread from TrnCharges into DtCharge,
        ' which is cleared first so rows from the previous entry do not stay. The values are added
        ' by position, so their order must match DtCharge's column order.
        If txtId.Text.ToUpper <> "NEW" Then
            DrCost = ExecuteReader("Select * From TrnCharges Where PatientId=" & Val(txtId.Text))
            DtCharge.Clear()
            Do While DrCost.Read
                DtCharge.Rows.Add(
                    DrCost.Item("CatagorySetId"), DrCost.Item("CatagoryId"),
                    DrCost.Item("Cost"), DrCost.Item("LabCharge"), DrCost.Item("UrgentCharge"),
                    DrCost.Item("Expenses"), DrCost.Item("Discount"),
                    DrCost.Item("CommissionPercent"), DrCost.Item("CommissionAmount"))
            Loop
            DrCost.Close()
        End If

        dgvTest.ScrollBars = ScrollBars.Both
        dgvCatagory.ScrollBars = ScrollBars.Both
        ' Both flags are lowered only after all grids and charges are in place.
        EntryEditing = False
        LoadingData = False
    End Sub

    ''' <summary>
    ''' Shows the saved patient Id: the details and amounts from MstPatient (the codes the save
    ''' writes turned back into the lists' texts) and then the profile, group and test rows with
    ''' their results from TrnTestSub in their saved order, through Add_Result with AddResult set so
    ''' the stored results and costs are taken.
    ''' </summary>
    Private Sub Fill_Patientdata(ByVal Id As Long)
        ' Outer joins keep the patient row when a doctor or collection man is not set, leaving
        ' that name Null so ToString gives "". The nested parentheses are the join form Access
        ' requires.
        sql = "Select A.*,B.DoctorName,C.DoctorName As DoctorName2,D.CollectionmanName From ((MstPatient A " & _
            "Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId) Left Outer Join MstDoctor C On A.DoctorId2=C.DoctorId) " & _
            "Left Outer Join MstCollectionman D On A.CollectionmanId=D.CollectionmanId Where A.PatientId=@Id"
        Dim Patient As DataTable = ReadRows(sql, Id)
        ' An unknown id leaves the form as it was.
        If Patient.Rows.Count = 0 Then Exit Sub
        With Patient.Rows(0)
            txtId.Text = Id
            lblmode.Text = "EDIT"
            dtpDate.Value = .Item("EntDate")
            cmbCaseNo.Text = .Item("CaseNo").ToString
            txtInvoiceNo.Text = .Item("InvoiceNo").ToString
            txtPatientName.Text = .Item("PatientName").ToString
            txtAddress.Text = .Item("Address").ToString
            txtMobNo.Text = .Item("MobNo").ToString
            ' A blank age part stays blank, as the save stores it as Null.
            txtAge.Text = IIf(IsDBNull(.Item("Age")), "", Val(.Item("Age").ToString))
            txtMonths.Text = IIf(IsDBNull(.Item("Months")), "", Val(.Item("Months").ToString))
            txtDays.Text = IIf(IsDBNull(.Item("Days")), "", Val(.Item("Days").ToString))
            ' The stored letter becomes an index by its position in "YMDN", so "D" gives 2. A
            ' letter not in the string gives -1, which Math.Max turns into 0, and an empty value
            ' also gives 0.
            cmbAgeType.SelectedIndex = Math.Max(0, "YMDN".IndexOf(.Item("AgeType").ToString))
            ' Only "F" selects the second gender and only "R" the second collection type. Any
            ' other value, Null included, selects index 0.
            cmbGender.SelectedIndex = IIf(.Item("Gender").ToString = "F", 1, 0)
            cmbCollectionType.SelectedIndex = IIf(.Item("CollectionType").ToString = "R", 1, 0)
            ' The charge type is mapped by position in "PLFU" the same way, so "F" gives 2 and an
            ' unknown letter gives 0.
            cmbChargeType.SelectedIndex = Math.Max(0, "PLFU".IndexOf(.Item("ChargeType").ToString))
            txtDoctor.Text = .Item("DoctorName").ToString
            txtDoctor2.Text = .Item("DoctorName2").ToString
            ' Saved doctors are shown as plain text, with the pick grids hidden.
            gridDoctor.Visible = False : txtDoctor.Visible = True
            gridDoctor2.Visible = False : txtDoctor2.Visible = True
            gridCollectionman.TextBox1.Text = .Item("CollectionmanName").ToString
            ' "N0" rounds to whole units with group separators from info, so 1234.6 shows as
            ' "1,235" when info groups by commas. The two percentages are left unformatted so that
            ' fractions such as 12.5 keep their decimals.
            txtCharge.Text = Dbl(.Item("Cost")).ToString("N0", info)
            txtDiscPer.Text = Dbl(.Item("DiscPer"))
            txtDiscount.Text = Dbl(.Item("Discount")).ToString("N0", info)
            txtServiceChargePer.Text = Dbl(.Item("ServiceChargePer"))
            txtServiceCharge.Text = Dbl(.Item("ServiceCharge")).ToString("N0", info)
            txtPayableAmount.Text = Dbl(.Item("PayableAmount")).ToString("N0", info)
            txtAdvance.Text = Dbl(.Item("Advance")).ToString("N0", info)
            txtDueAmount.Text = Dbl(.Item("DueAmount")).ToString("N0", info)
            txtExpenses.Text = Dbl(.Item("Expenses")).ToString("N0", info)
            cmbPageBreak.SelectedItem = IIf(.Item("PageBreak").ToString = "Y", "YES", "NO")
        End With

        ' Order By A.Sr returns the rows in saved order. MstTestGroup is joined on Revision as
        ' well as id, so the group name is the one for the revision that was saved.
        sql = "Select A.CatagoryId,A.TestGroupId,A.Revision,A.TestId,A.Result,A.Result2,A.Cost,A.NA,A.CatagorySetId," & _
            "D.CatagoryName,D.PrintingName As CatPrintingName,C.PrintingName,B.TestCode,B.PrintingName As TestName,B.Cost As TestCost," & _
            "B.Unit,B.Unit As Unit2,B.IsSubGroup,B.Tvalue,B.PrintInReport,B.Formula,B.Display,B.ResultInteger,B.ResultDecimal,B.NORT," & _
            "B.HematologyAnalyser,B.HematologyCalculation,B.HematologyInteger,B.HematologyDecimal,B.UnitIfNumeric,B.DefaultValuePaste," & _
            "B.DefaultValue,B.AbNormal,B.Compulsory,B.GoToNext From ((TrnTestSub A Left Outer Join MstTest B On A.TestId=B.TestId) " & _
            "Left Outer Join MstTestGroup C On A.TestGroupId=C.TestGroupId And A.Revision=C.Revision) " & _
            "Left Outer Join MstCatagory D On A.CatagoryId=D.CatagoryId Where A.PatientId=@Id Order By A.Sr"
        Dim Tests As DataTable = ReadRows(sql, Id)
        ' Heading rows have no MstTest row; Add_Result reads these flags as Booleans.
        For Each Test As DataRow In Tests.Rows
            For Each Flag As String In New String() {"UnitIfNumeric", "DefaultValuePaste", "AbNormal", "Compulsory"}
                If IsDBNull(Test(Flag)) Then Test(Flag) = False
            Next
        Next
        ' AddResult is raised only for this call so Add_Result takes the stored values.
        ' CreateDataReader lets it read the in-memory rows as it would read a database reader.
        AddResult = True
        Add_Result(Tests.CreateDataReader)
        AddResult = False
    End Sub

    ''' <summary>
    ''' The rows of a query in which @Id stands for Id.
    ''' </summary>
    Private Function ReadRows(ByVal Query As String, ByVal Id As Object) As DataTable
        ' The adapter's command gets @Id as a parameter and not as spliced text. Fill returns an
        ' empty table when no row matches.
        Dim Adp As DbDataAdapter = DataAdapter(Query)
        AddParameter(Adp.SelectCommand, "@Id", Id)
        ReadRows = New DataTable
        Adp.Fill(ReadRows)
    End Function

    ''' <summary>
    ''' The combo opens editable over the result. A result stored as a single space is shown as
    ''' empty, and the caret goes after the text.
    ''' </summary>
    Private Sub cmbResult_GotFocus(sender As Object, e As EventArgs) Handles cmbResult.GotFocus
        cmbResult.DroppedDown = True
        cmbResult.DropDownStyle = ComboBoxStyle.DropDown
        If txtResult.Text = " " Then cmbResult.Text = "" Else cmbResult.Text = txtResult.Text
        cmbResult.SelectionStart = cmbResult.Text.Length + 1
    End Sub

    ''' <summary>
    ''' Leaving the combo closes and hides it, so it only shows while a result is being picked.
    ''' </summary>
    Private Sub cmbResult_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResult.Leave
        cmbResult.DroppedDown = False
        cmbResult.Visible = False
    End Sub

    ''' <summary>
    ''' Opens an editor over the current attachment cell: the combo for Title, the text box for
    ''' Remark. Other columns do nothing.
    ''' </summary>
    Private Sub EnterImage()
        If dgvAttachment.RowCount <= 0 Then Exit Sub
        ' dgvRow keeps the edited row index.
        dgvRow = dgvAttachment.CurrentRow.Index

        If dgvAttachment.Columns(dgvAttachment.CurrentCell.ColumnIndex).Name = "Title" Then
            cmbImage.Text = CType(dgvAttachment("Title", dgvRow).Value, String)

        ElseIf dgvAttachment.Columns(dgvAttachment.CurrentCell.ColumnIndex).Name = "Remark" Then
            txtImage.Text = CType(dgvAttachment("Remark", dgvRow).Value, String)
        Else
            Exit Sub
        End If
        txtImage.Visible = False
        cmbImage.Visible = False
        If dgvAttachment.CurrentCell.ColumnIndex = dgvAttachment.Columns("Title").Index Then
            cmbImage.Visible = True
            Dim x As Integer
            Dim y As Integer
            ' The cell rectangle is relative to the grid, so the grid's Left and Top are added to
            ' place the overlay in the grid's container.
            x = dgvAttachment.GetCellDisplayRectangle(dgvAttachment.CurrentCell.ColumnIndex, dgvAttachment.CurrentCell.RowIndex, False).Left + dgvAttachment.Left
            y = dgvAttachment.GetCellDisplayRectangle(dgvAttachment.CurrentCell.ColumnIndex, dgvAttachment.CurrentCell.RowIndex, False).Top + dgvAttachment.Top
            cmbImage.Location = New Point(x, y)
            With dgvAttachment.Columns(dgvAttachment.CurrentCell.ColumnIndex)
                Dim CharWidth As Integer
                ' The width is counted in characters of point size: a 200-pixel column with an
                ' 8-point font gives 25. A longer item, say 30 characters, raises this to 30, and
                ' the combo becomes 30 × 8 = 240 wide.
                CharWidth = .Width / CInt(cmbImage.Font.SizeInPoints)
                For RowNo As Integer = 0 To cmbImage.Items.Count - 1
                    If cmbImage.Items(RowNo).ToString.Length > CharWidth Then CharWidth = cmbImage.Items(RowNo).ToString.Length
                Next
                If CharWidth > 0 Then cmbImage.Width = CharWidth * CInt(cmbImage.Font.SizeInPoints)
            End With
            cmbImage.Focus()
        Else
            txtImage.Visible = True
            txtImage.Size = dgvAttachment.CurrentCell.Size
            Dim x As Integer
            Dim y As Integer
            x = dgvAttachment.GetCellDisplayRectangle(dgvAttachment.CurrentCell.ColumnIndex, dgvAttachment.CurrentCell.RowIndex, False).Left + dgvAttachment.Left
            y = dgvAttachment.GetCellDisplayRectangle(dgvAttachment.CurrentCell.ColumnIndex, dgvAttachment.CurrentCell.RowIndex, False).Top + dgvAttachment.Top
            txtImage.Location = New Point(x, y)
            txtImage.Focus()
        End If

        ' Both editors end up holding the current cell's value, whichever one is shown.
        txtImage.Text = dgvAttachment.CurrentCell.Value
        cmbImage.Text = dgvAttachment.CurrentCell.Value

    End Sub

    ''' <summary>
    ''' The result box is only an overlay and hides when focus leaves it.
    ''' </summary>
    Private Sub txtResult_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtResult.Leave
        txtResult.Visible = False
    End Sub

    ''' <summary>
    ''' An unsaved new entry, or one with pending patient or result changes, is saved before
    ''' printing. If the save was abandoned (QuitFromSave), the print list is not shown.
    ''' </summary>
    Private Sub btnPrintReport_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnPrintReport.Click
        Dim SetBackColor As String, SkipRow As Boolean

        SelectivePrintPatientId = txtId.Text
        If (UCase(txtId.Text) = "NEW") OrElse AskForResultSave OrElse AskForPatientSave Then
            btnSave_Click(sender, e)
            AskForResultSave = False : AskForPatientSave = False
            If QuitFromSave Then Exit Sub
        End If

        dgvPrint.Rows.Clear()
        ' Lists the patient's profile heading rows: CatagoryId above 0 and TestGroupId 0.
        sql = "select B.CatagoryId,B.CatagoryName,B.BioChemistry From TrnTestSub A " & _
            "Left Outer Join MstCatagory B On A.CatagoryId =B.CatagoryId Where " & _
            "A.CatagoryId>0 And A.TestGroupId=0 And " & _
            " A.PatientId=" & Val(SelectivePrintPatientId)
        rd = ExecuteReader(sql)
        ' Bio-chemistry profiles are listed with SkipRow False and back colour "1". All other
        ' profiles are listed with SkipRow True, the tick the Chk1 column shows.
        SetBackColor = "0" : SkipRow = True : BioChemistryExist = False
        Do While rd.Read
            ' BioChemistry is matched as "-1" or "1", covering a true value stored either as -1 or
            ' as 1.
            If rd.Item("BioChemistry") = "-1" OrElse rd.Item("BioChemistry") = "1" Then
                SkipRow = False : SetBackColor = "1" : BioChemistryExist = True
            Else
                SkipRow = True : SetBackColor = "0"
            End If
            Dim Dtr() As Object = {SkipRow, rd.Item("CatagoryId"), rd.Item("CatagoryName"), SetBackColor}
            dgvPrint.Rows.Add(Dtr)
        Loop
        rd.Close()
        ' When any bio-chemistry profile is present, one extra ticked row with id "000000" is
        ' added after the others for the bio-chemistry set as a whole.
        If BioChemistryExist Then
            Dim Dtr() As Object = {True, "000000", "Bio - Chemistry", "0"}
            dgvPrint.Rows.Add(Dtr)
        End If

        pnlPrint.Show()
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnShow.Click
        ' A period that ends before it starts is refused, and focus goes back to the start date.
        If dtpTo.Value < dtpFrom.Value Then
            MsgBox("Check Period ! ! !")
            dtpFrom.Focus()
            Exit Sub
        End If
        SearchRecord()
        dgvSearch.Focus()
    End Sub

    Private Sub dgvSearch_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvSearch.DoubleClick
        ' Opens the picked patient by its id, whatever its lab number, and closes the search.
        If dgvSearch.CurrentRow Is Nothing Then Exit Sub
        txtId.Text = dgvSearch.CurrentRow.Cells("PatientId").Value
        pnlSearch.Visible = False
        ' Appending "" turns a Null case number into an empty string before it reaches LoadData.
        LoadData(dgvSearch.CurrentRow.Cells("EntDate").Value, dgvSearch.CurrentRow.Cells("CaseNo").Value & "", True, txtId.Text)
        ' The entry was just loaded, so nothing is pending to save.
        AskForResultSave = False : AskForPatientSave = False
        ' Focus goes to the first test when there are test rows, otherwise to the patient name.
        If dgvTest.RowCount > 0 Then TestFocus(0) Else txtPatientName.Focus()
    End Sub

    Private Sub dgvSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvSearch.KeyDown
        ' Enter is marked handled so the grid does not move to the next row before the current one
        ' is opened.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            dgvSearch_DoubleClick(sender, e)
        End If
    End Sub

    Private Sub btnExit2_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnExit2.Click
        ' Search cleared the entry, so leaving it without a pick starts a new one.
        pnlSearch.Visible = False
        btnNew_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Enter moves through the search panel in a fixed order: name, reference, mobile number,
    ''' dates, then Show. Both option buttons of a pair lead to the same next field.
    ''' </summary>
    Private Sub chkPatientName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkPatientName.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then txtSearchPatientName.Focus()
    End Sub
    Private Sub txtSearchPatientName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearchPatientName.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then rdbSPatient.Focus()
    End Sub
    Private Sub rdbSPatient_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rdbSPatient.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then chkReferenceBy.Focus()
    End Sub
    Private Sub rdbCPatient_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rdbCPatient.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then chkReferenceBy.Focus()
    End Sub

    Private Sub chkDoctorName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkReferenceBy.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then txtSearchReferenceBy.Focus()
    End Sub
    Private Sub txtSearchDoctorName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearchReferenceBy.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then rdbSReferenceBy.Focus()
    End Sub
    Private Sub rdbSDoctor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rdbSReferenceBy.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then chkMobileNo.Focus()
    End Sub
    Private Sub rdbCDoctor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rdbCReferenceBy.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then chkMobileNo.Focus()
    End Sub

    Private Sub chkmobileno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkMobileNo.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then txtSearchMobileNo.Focus()
    End Sub
    Private Sub txtSearchmobileno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearchMobileNo.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then rdbSMobile.Focus()
    End Sub
    Private Sub rdbSmobile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rdbSMobile.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then dtpFrom.Focus()
    End Sub
    Private Sub rdbCmobile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rdbCMobile.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then dtpFrom.Focus()
    End Sub

    Private Sub dtpFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpFrom.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then dtpTo.Focus()
    End Sub
    Private Sub dtpTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpTo.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then btnShow.Focus()
    End Sub

    ''' <summary>
    ''' CndWhere starts with "1=1" so every filter can be appended with "And". A filter applies only
    ''' when its box is ticked and its text is not blank.
    ''' </summary>
    Private Sub GenerateWhere()
        CndWhere = " Where 1=1 "

        If chkPatientName.Checked AndAlso txtSearchPatientName.Text.Trim.Length > 0 Then
            ' The first option button matches from the start (text%), otherwise the text may
            ' appear anywhere (%text%). Quotes are doubled, so D'Souza becomes 'D''Souza%'.
            If rdbSPatient.Checked Then
                CndWhere = CndWhere & " And  A.PatientName Like '" & txtSearchPatientName.Text.Replace("'", "''") & "%'"
            Else
                CndWhere = CndWhere & " And  A.PatientName Like '%" & txtSearchPatientName.Text.Replace("'", "''") & "%'"
            End If
        End If

        If chkReferenceBy.Checked AndAlso txtSearchReferenceBy.Text.Trim.Length > 0 Then
            If rdbSReferenceBy.Checked Then
                CndWhere = CndWhere & " And  B.DoctorName Like '" & txtSearchReferenceBy.Text.Replace("'", "''") & "%'"
            Else
                CndWhere = CndWhere & " And  B.DoctorName Like '%" & txtSearchReferenceBy.Text.Replace("'", "''") & "%'"
            End If
        End If

        If chkMobileNo.Checked AndAlso txtSearchMobileNo.Text.Trim.Length > 0 Then
            If rdbSMobile.Checked Then
                CndWhere = CndWhere & " And  A.MobNo Like '" & txtSearchMobileNo.Text.Replace("'", "''") & "%'"
            Else
                CndWhere = CndWhere & " And  A.MobNo Like '%" & txtSearchMobileNo.Text.Replace("'", "''") & "%'"
            End If
        End If

        ' Both ends of the period are included. The dates are quoted for SQL Server and written as
        ' #...# literals for the other back end.
        If chkDate.Checked Then
            If SqlData Then
                CndWhere = CndWhere & " And EntDate >= '" & OurDateFormat(dtpFrom.Value, "yyyy/MM/dd") & "'" _
                & " And EntDate <= '" & OurDateFormat(dtpTo.Value, "yyyy/MM/dd") & "'"
            Else
                CndWhere = CndWhere & " And EntDate >= #" & OurDateFormat(dtpFrom.Value, "yyyy/MM/dd") & "#" _
                    & " And EntDate <= #" & OurDateFormat(dtpTo.Value, "yyyy/MM/dd") & "#"
            End If
        End If

        If chkProfileName.Checked AndAlso gridProfileName.TextBox1.Text.Trim.Length > 0 Then
            ' Keeps patients with at least one TrnTestSub row in the chosen profile, found by the
            ' pick grid's RetCode.
            CndWhere = CndWhere & " And  A.PatientId In (Select PatientId From TrnTestSub Where CatagoryId = " & gridProfileName.RetCode & ")"
        End If

    End Sub

    ''' <summary>
    ''' Lists in dgvSearch the patients that the search panel's filters (GenerateWhere) let through,
    ''' by date and lab number; Enter or a double click opens one.
    ''' </summary>
    Private Sub SearchRecord()
        GenerateWhere()
        sql = "Select A.PatientId,A.EntDate,A.CaseNo,A.PatientName,A.Age,A.AgeType,A.Gender,A.MobNo,B.DoctorName As ReferenceBy," & _
            "A.PayableAmount,A.DueAmount From MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId " & CndWhere & " Order By A.EntDate,A.CaseNo"
        ' The grid is rebound to a new table on each search, so columns are regenerated and their
        ' headers and widths set again below.
        adp = DataAdapter(sql)
        Dim Found As New DataTable
        adp.Fill(Found)
        dgvSearch.DataSource = Found
        dgvControl(dgvSearch)
        dgvSearch.Columns("PatientId").Visible = False
        dgvSearch.Columns("EntDate").HeaderText = "Date"
        dgvSearch.Columns("EntDate").DefaultCellStyle.Format = "dd/MM/yyyy"
        ' The lab-number column is labelled "Case No." when MultiLab is set.
        dgvSearch.Columns("CaseNo").HeaderText = IIf(MultiLab, "Case No.", "Lab No.")
        dgvSearch.Columns("PatientName").HeaderText = "Patient Name"
        dgvSearch.Columns("PatientName").Width = 250
        ' The age-type letter gets no header so it reads as part of the age beside it.
        dgvSearch.Columns("AgeType").HeaderText = ""
        dgvSearch.Columns("MobNo").HeaderText = "Mobile No."
        dgvSearch.Columns("ReferenceBy").HeaderText = "Reference By"
        dgvSearch.Columns("ReferenceBy").Width = 200
        dgvSearch.Columns("PayableAmount").HeaderText = "Charge"
        dgvSearch.Columns("DueAmount").HeaderText = "Due"
    End Sub

    Private Sub chk_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkPatientName.CheckedChanged, chkMobileNo.CheckedChanged, chkReferenceBy.CheckedChanged, chkDate.CheckedChanged, chkProfileName.CheckedChanged

        ' ResultFormLoaded keeps these handlers from searching while the form is still being set
        ' up. Each change reruns the whole query.
        If ResultFormLoaded Then SearchRecord()
    End Sub
    ''' <summary>
    ''' Only one button of each pair is handled, because switching a pair raises CheckedChanged on
    ''' that button whether it becomes checked or unchecked.
    ''' </summary>
    Private Sub rdb_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbSPatient.CheckedChanged, rdbSReferenceBy.CheckedChanged, rdbSMobile.CheckedChanged
        If ResultFormLoaded Then SearchRecord()
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSearchPatientName.TextChanged, txtSearchMobileNo.TextChanged, txtSearchReferenceBy.TextChanged, dtpFrom.ValueChanged, dtpTo.ValueChanged

        ' Each keystroke and each date change reruns the search.
        If ResultFormLoaded Then SearchRecord()
    End Sub

    ''' <summary>
    ''' Rebinds the profile grid from MstCatagory, active profiles only. CatSel, RowNo and CatSetId
    ''' start at 0 and are filled in later, RowNo by LoadData.
    ''' </summary>
    Private Sub AddProfile()
        txtSearchCatagory.Text = ""
        If dgvCatagory.RowCount > 0 Then dgvCatagory.DataSource = Nothing

        ' Alphabetic order leaves CatCount at 0. Otherwise CatCount is the number of patients who
        ' had the profile: the inner query counts each patient once, so three patients with four
        ' rows between them give 3. Never-used profiles get a Null count from the outer join.
        If ProfileSortOrder = "Alphabatic" Then
            sql = "Select " & _
            " 0 As CatSel, " & _
            " 0 As CatCount, " & _
            " A.CatagoryId As CatId, " & _
            " A.CatagoryName As CatName, " & _
            " A.Cost As CatCost, " & _
            " A.PrintingName As CatPrintingName, " & _
            " A.LabCharge As CatLabCharge, " & _
            " A.UrgentCharge As CatUrgentCharge, " & _
            " A.Expenses As CatExpenses, " & _
            " A.Commission As CatCommission, " & _
            " A.Discount As CatDiscount, " & _
            " 0 As RowNo, " & _
            " 0 As CatSetId " & _
            " From MstCatagory A  Where A.IsActive<>0 "
        Else
            sql = "Select " & _
            " 0 As CatSel, " & _
            " B.CatCount, " & _
            " A.CatagoryId As CatId, " & _
            " A.CatagoryName As CatName, " & _
            " A.Cost As CatCost, " & _
            " A.PrintingName As CatPrintingName, " & _
            " A.LabCharge As CatLabCharge, " & _
            " A.UrgentCharge As CatUrgentCharge, " & _
            " A.Expenses As CatExpenses, " & _
            " A.Commission As CatCommission, " & _
            " A.Discount As CatDiscount, " & _
            " 0 As RowNo, " & _
            " 0 As CatSetId " & _
            " From MstCatagory A" & _
            " Left Outer Join (Select CatagoryId,Count(CatagoryId) As CatCount From" & _
            " (Select CatagoryId,Count(CatagoryId) As CatCount From TrnTestSub " & _
            " Group By PatientId,CatagoryId) " & _
            " As X Group By CatagoryId ) As B on A.CatagoryId=B.CatagoryId " & _
            " Where A.IsActive<>0 "
        End If

        AdpCatagory = DataAdapter(sql)
        ' The dataset is cleared before Fill so reloads do not pile up rows.
        DsCatagory.Clear()
        AdpCatagory.Fill(DsCatagory, "Catagory")
        dgvCatagory.DataSource = DsCatagory.Tables("Catagory")

        dgvCatagory.Columns("CatSel").Visible = False
        dgvCatagory.Columns("RowNo").Visible = False
        dgvCatagory.Columns("CatCount").Visible = False
        dgvCatagory.Columns("CatId").Visible = False

        dgvCatagory.Columns("CatPrintingName").Width = 308
        dgvCatagory.Columns("CatPrintingName").ReadOnly = True

        ' With rates shown, the name column narrows by the width of the cost column so the two
        ' together stay 308 wide.
        If RateDisplay = "1" Then
            dgvCatagory.Columns("CatName").Width = 258
            dgvCatagory.Columns("CatCost").Width = 50
            dgvCatagory.Columns("CatCost").DefaultCellStyle.Format = "N0"
            dgvCatagory.Columns("CatCost").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Else
            dgvCatagory.Columns("CatName").Width = 308
            dgvCatagory.Columns("CatCost").Visible = False
        End If
        dgvCatagory.Columns("CatName").ReadOnly = True

        dgvCatagory.Columns("CatLabCharge").Visible = False
        dgvCatagory.Columns("CatUrgentCharge").Visible = False
        dgvCatagory.Columns("CatExpenses").Visible = False
        dgvCatagory.Columns("CatCommission").Visible = False
        dgvCatagory.Columns("CatDiscount").Visible = False
        dgvCatagory.Columns("CatSetId").Visible = False

        dgvCatagory.Columns("CatName").HeaderText = "Test Profile"
        dgvCatagory.Columns("CatPrintingName").HeaderText = "Printing Name"

        ' Selected profiles come first, then profiles by RowNo, their heading position. Ties are
        ' broken by name, or by usage count and then name.
        If ProfileSortOrder = "Alphabatic" Then
            DsCatagory.Tables("Catagory").DefaultView.Sort = "CatSel Desc,RowNo,Catname Asc"
        Else
            DsCatagory.Tables("Catagory").DefaultView.Sort = "CatSel Desc,RowNo,CatCount Desc,CatName Asc"
        End If

    End Sub
End Class
