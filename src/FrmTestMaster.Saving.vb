Imports System.Runtime.InteropServices
Imports System.Data.OleDb

Partial Public Class FrmTestMaster
    Inherits System.Windows.Forms.Form

    ' The saved test's values, handed to the result entry row when the form was opened for help.
    Private T_TestId As Integer
    Private T_TestCode, T_PrintingName, T_Unit, T_Unit2, T_Value, T_NORT, T_PrintInReport, T_Formula, T_Display As String
    Private T_ResultInteger, T_ResultDecimal, T_HInteger, T_HDecimal, T_GoToNext As String
    Private T_Cost As Double
    Private T_UnitIfNumeric, T_Compulsory, T_AbNormal As CheckState
    Private SaveOk As Boolean

    Private Sub ProcessData()
        ' SaveOk is cleared first, so it stays False on every path that does not reach the Commit
        ' below, including the cancelled delete and any failure.
        SaveOk = False
        ' Closing before opening lets the save start even if ConCommit was left open, since
        ' opening a connection that is already open throws.
        ConCommit.Close()
        ConCommit.Open()
        ' The transaction, the command and the parameter list are all new for each save. BindText
        ' adds its parameters to CmdCommit, so the command must exist before any SQL text is
        ' built, and its numbering starts again at @p0.
        Trans = ConCommit.BeginTransaction
        CmdCommit = ConCommit.CreateCommand
        CmdCommit.Transaction = Trans
        CmdCommit.Connection = ConCommit

        Dim I As Integer
        Dim CRes As String
        Dim Ntype As String
        Dim NORT As String
        Dim CRange As String

        Try
            If lblmode.Text = "DEL" Then
                ' When DoesRecordExist returns True for this id, the delete is abandoned with no
                ' message. The mode goes back to EDIT and the transaction is rolled back. Exit Sub
                ' still runs the Finally block, which disposes the command and closes the
                ' connection.
                If DoesRecordExist("MstTest", CInt(txtId.Text)) Then
                    lblmode.Text = "EDIT"
                    Trans.Rollback()
                    Exit Sub
                Else
                    ' The id text is concatenated straight into the statement, so txtId must hold
                    ' a plain number here.
                    CmdCommit.CommandText = "Delete from MstTest where Testid=" & txtId.Text & ""
                    CmdCommit.ExecuteNonQuery()
                End If
            Else

                If lblmode.Text = "INS" Then
                    ' An insert puts in a row holding only the new TestId and then falls through
                    ' to the same UPDATE used for editing. Both statements share the transaction,
                    ' so a failing UPDATE also removes the inserted row on rollback.
                    txtId.Text = Get_Id("MstTest", "TestId")
                    CmdCommit.CommandText = "Insert Into MstTest (TestId) " & "Values (" & txtId.Text & ")"
                    CmdCommit.ExecuteNonQuery()
                End If
                ' TF stays "C" when no listed item is selected, so a blank choice saves as Common.
                Dim TF As String = "C"

                Select Case cmbTestFor.SelectedItem
                    Case "Common"
                        TF = "C"

                    Case "Both"
                        TF = "B"

                    Case "Male"
                        TF = "M"

                    Case "Female"
                        TF = "F"
                End Select
                ' An empty cost becomes "0" so the CDbl calls below do not throw. Text that is not
                ' a number still throws, and that takes the rollback path.
                If IsNothing(txtCost.Text) Or txtCost.Text = "" Then txtCost.Text = "0"
                ' NORT is "T" whenever rdbNumeric is unchecked, and Ntype is "Y" only when
                ' rdbDisplay is checked. Both are stored and also reused for the result entry row.
                NORT = "N"
                If rdbNumeric.Checked Then
                    NORT = "N"
                Else
                    NORT = "T"
                End If
                Ntype = "N"
                If rdbDisplay.Checked Then
                    Ntype = "Y"
                Else
                    Ntype = "N"
                End If
                CRes = ""
                CRange = ""
                ' For text tests ResultSMSText is reset before the loop. When the grid has rows,
                ' the loop below replaces it for either kind of test.
                If NORT = "T" Then ResultSMSText = ""

                ' Each grid row becomes "value CR flag", and rows are joined with LF. The flag is
                ' "A" only for a ValueType of "Abnormal" in any letter case, otherwise "N". For
                ' example, rows (Positive, Abnormal) and (Negative, Normal) give "Positive" CR "A"
                ' LF "Negative" CR "N". An empty ValueType cell makes ToUpper throw, which rolls
                ' the save back.
                For I = 0 To dgvTest1.RowCount - 1
                    CRange = dgvTest1.Rows(I).Cells("ValueType").Value
                    If CRange.ToUpper = "ABNORMAL" Then
                        CRange = "A"
                    Else
                        CRange = "N"
                    End If
                    If CRes.Length > 0 Then
                        CRes = CRes & vbLf & dgvTest1.Rows(I).Cells("TestValue").Value & Chr(13) & CRange
                    Else
                        CRes = dgvTest1.Rows(I).Cells("TestValue").Value & Chr(13) & CRange
                    End If

                    ' ResultSMSText gets one LF-separated line per row, in the same order as CRes,
                    ' so line i of each belongs to the same grid row.
                    If I = 0 Then
                        ResultSMSText = dgvTest1.Rows(I).Cells("ResultSMSText").Value
                    Else
                        ResultSMSText = ResultSMSText & vbLf & dgvTest1.Rows(I).Cells("ResultSMSText").Value

                    End If
                Next

                ' Both branches build the same statement text and the same parameters.
                If SqlData Then
                    ' Text fields become parameters through BindText, and the numeric fields use
                    ' Val, which reads only leading digits, so "12abc" saves as 12 and blank text
                    ' as 0. A CheckState concatenates as its number: Unchecked '0', Checked '1',
                    ' Indeterminate '2'. Because OleDb placeholders are positional, the
                    ' left-to-right order of the BindText calls must match their order in the
                    ' text.
                    sql = " Update MstTest Set  " & _
                    "TestId='" & txtId.Text & "'," & _
                    " TestCode=" & BindText(txtTestCode.Text.Trim()) & "," & _
                    " TestName=" & BindText(txtTestName.Text) & "," & _
                    " PrintingName=" & BindText(txtPrintingName.Text) & "," & _
                    " AdditionalDescription=" & BindText(txtAddDesc.Text) & "," & _
                    " TestFor='" & TF & "'," & _
                    " AgeRange='" & chkAgeRange.CheckState & "'," & _
                    " AgeFrom= " & Val(txtAgeFrom.Text) & "," & _
                    " AgeTo= " & Val(txtAgeTo.Text) & "," & _
                    " NorT= '" & NORT & "'," & _
                    " CNormalRange=" & BindText(txtCNormalRange.Text) & "," & _
                    " CLowerRange=" & Val(txtCLowerRange.Text) & "," & _
                    " CUpperRange=" & Val(txtCUpperRange.Text) & "," & _
                    " CMinRange=" & Val(txtCMinRange.Text) & "," & _
                    " CMaxRange=" & Val(txtCMaxRange.Text) & "," & _
                    " CValidation='" & chkCValidation.CheckState & "'," & _
                    " MNormalRange=" & BindText(txtMNormalRange.Text) & "," & _
                    " MLowerRange=" & Val(txtMLowerRange.Text) & "," & _
                    " MUpperRange=" & Val(txtMUpperRange.Text) & "," & _
                    " MMinRange=" & Val(txtMMinRange.Text) & "," & _
                    " MMaxRange=" & Val(txtMMaxRange.Text) & "," & _
                    " MValidation='" & chkMValidation.CheckState & "'," & _
                    " FNormalRange=" & BindText(txtFNormalRange.Text) & "," & _
                    " FLowerRange=" & Val(txtFLowerRange.Text) & "," & _
                    " FUpperRange=" & Val(txtFUpperRange.Text) & "," & _
                    " FMinRange=" & Val(txtFMinRange.Text) & "," & _
                    " FMaxRange=" & Val(txtFMaxRange.Text) & "," & _
                    " FValidation='" & chkFValidation.CheckState & "'," & _
                    " Compulsory='" & chkCompulsory.CheckState & "'," & _
                    " TextRange=" & BindText(txtTextRange.Text) & "," & _
                    " TValidation='" & chkTValidation.CheckState & "'," & _
                    " Tvalue=" & BindText(CRes) & "," & _
                     " ResultSMSText=" & BindText(ResultSMSText) & "," & _
                    " AbNormal='" & chkAbNormal.CheckState & "'," & _
                    " DefaultValue=" & BindText(txtDefaultValue.Text) & "," & _
                    " DefaultValuePaste='" & chkDefaultValue.CheckState & "'," & _
                    " GoToNext=" & BindText(txtGoToNext.Text) & "," & _
                    " Unit=" & BindText(grdUnit.TextBox1.Text) & "," & _
                    " UnitIfNumeric='" & chkUnitIfNumeric.CheckState & "'," & _
                    " Cost=" & CDbl(txtCost.Text) & "," & _
                    " Formula=" & BindText(Replace(txtFormula.Text, "'", Chr(34))) & "," & _
                    " Display='" & Ntype & "'," & _
                     " ResultInteger=" & BindText(txtInteger.Text) & "," & _
                      " ResultDecimal=" & BindText(txtDecimal.Text) & "," & _
                      " EncryptFormula='" & chkEncryptFormula.CheckState & "'," & _
                      " Remarks=" & BindText(txtRemarks.Text) & "," & _
                    " IsActive='" & IIf(CmbIsActive.SelectedItem = "YES", "1", "0") & "'," & _
                    " PrintInReport='" & IIf(cmbPrintInReport.SelectedItem = "YES", "1", "0") & "'," & _
                    " PrintFullLength='" & chkFullLength.CheckState & "'," & _
                    " HematologyAnalyser=" & BindText(cmbHematologyAnalyser.Text) & "," & _
                    " HematologyCalculation=" & BindText(txtHematologyCalculation.Text) & "," & _
                    " HematologyInteger=" & BindText(txtHematologyInteger.Text) & "," & _
                    " HematologyDecimal=" & BindText(txtHematologyDecimal.Text) & "," & _
                    " IsSubGroup='N'" & _
                    " Where TestId = " & txtId.Text
                Else
                    ' This keeps the same column order and BindText order as the other branch. Any
                    ' change to one statement has to be made to both.
                    sql = " Update MstTest Set  " & _
                    "TestId='" & txtId.Text & "'," & _
                    " TestCode=" & BindText(txtTestCode.Text.Trim()) & "," & _
                    " TestName=" & BindText(txtTestName.Text) & "," & _
                    " PrintingName=" & BindText(txtPrintingName.Text) & "," & _
                    " AdditionalDescription=" & BindText(txtAddDesc.Text) & "," & _
                    " TestFor='" & TF & "'," & _
                    " AgeRange='" & chkAgeRange.CheckState & "'," & _
                    " AgeFrom= " & Val(txtAgeFrom.Text) & "," & _
                    " AgeTo= " & Val(txtAgeTo.Text) & "," & _
                    " NorT= '" & NORT & "'," & _
                    " CNormalRange=" & BindText(txtCNormalRange.Text) & "," & _
                    " CLowerRange=" & Val(txtCLowerRange.Text) & "," & _
                    " CUpperRange=" & Val(txtCUpperRange.Text) & "," & _
                    " CMinRange=" & Val(txtCMinRange.Text) & "," & _
                    " CMaxRange=" & Val(txtCMaxRange.Text) & "," & _
                    " CValidation='" & chkCValidation.CheckState & "'," & _
                    " MNormalRange=" & BindText(txtMNormalRange.Text) & "," & _
                    " MLowerRange=" & Val(txtMLowerRange.Text) & "," & _
                    " MUpperRange=" & Val(txtMUpperRange.Text) & "," & _
                    " MMinRange=" & Val(txtMMinRange.Text) & "," & _
                    " MMaxRange=" & Val(txtMMaxRange.Text) & "," & _
                    " MValidation='" & chkMValidation.CheckState & "'," & _
                    " FNormalRange=" & BindText(txtFNormalRange.Text) & "," & _
                    " FLowerRange=" & Val(txtFLowerRange.Text) & "," & _
                    " FUpperRange=" & Val(txtFUpperRange.Text) & "," & _
                    " FMinRange=" & Val(txtFMinRange.Text) & "," & _
                    " FMaxRange=" & Val(txtFMaxRange.Text) & "," & _
                    " FValidation='" & chkFValidation.CheckState & "'," & _
                    " Compulsory='" & chkCompulsory.CheckState & "'," & _
                    " TextRange=" & BindText(txtTextRange.Text) & "," & _
                    " TValidation='" & chkTValidation.CheckState & "'," & _
                    " Tvalue=" & BindText(CRes) & "," & _
                    " ResultSMSText=" & BindText(ResultSMSText) & "," & _
                    " AbNormal='" & chkAbNormal.CheckState & "'," & _
                    " DefaultValue=" & BindText(txtDefaultValue.Text) & "," & _
                    " DefaultValuePaste='" & chkDefaultValue.CheckState & "'," & _
                    " GoToNext=" & BindText(txtGoToNext.Text) & "," & _
                    " Unit=" & BindText(grdUnit.TextBox1.Text) & "," & _
                    " UnitIfNumeric='" & chkUnitIfNumeric.CheckState & "'," & _
                    " Cost=" & CDbl(txtCost.Text) & "," & _
                    " Formula=" & BindText(Replace(txtFormula.Text, "'", Chr(34))) & "," & _
                    " Display='" & Ntype & "'," & _
                     " ResultInteger=" & BindText(txtInteger.Text) & "," & _
                      " ResultDecimal=" & BindText(txtDecimal.Text) & "," & _
                      " EncryptFormula='" & chkEncryptFormula.CheckState & "'," & _
                      " Remarks=" & BindText(txtRemarks.Text) & "," & _
                    " IsActive='" & IIf(CmbIsActive.SelectedItem = "YES", "1", "0") & "'," & _
                    " PrintInReport='" & IIf(cmbPrintInReport.SelectedItem = "YES", "1", "0") & "'," & _
                    " PrintFullLength='" & chkFullLength.CheckState & "'," & _
                    " HematologyAnalyser=" & BindText(cmbHematologyAnalyser.Text) & "," & _
                    " HematologyCalculation=" & BindText(txtHematologyCalculation.Text) & "," & _
                    " HematologyInteger=" & BindText(txtHematologyInteger.Text) & "," & _
                    " HematologyDecimal=" & BindText(txtHematologyDecimal.Text) & "," & _
                     " IsSubGroup='N'" & _
                    " Where TestId = " & txtId.Text

                End If

                CmdCommit.CommandText = sql
                ' Everything since BeginTransaction is still uncommitted at this point. The values
                ' copied below are taken only after the UPDATE succeeded.
                CmdCommit.ExecuteNonQuery()
                ' These copies feed the result entry row in the help path. They reuse the same
                ' derivations as the stored values, such as the YES-to-"1" mapping and the quote
                ' replacement in the formula.
                T_TestId = CInt(txtId.Text)
                T_TestCode = txtTestCode.Text.Trim()
                T_PrintingName = txtPrintingName.Text
                T_Unit = grdUnit.TextBox1.Text
                T_Value = CRes

                T_NORT = NORT
                T_Cost = CDbl(txtCost.Text)
                T_PrintInReport = IIf(cmbPrintInReport.SelectedItem = "YES", "1", "0")
                T_Formula = Replace(txtFormula.Text, "'", Chr(34)) & "'"
                T_Display = Ntype
                T_HInteger = txtHematologyInteger.Text
                T_HDecimal = txtHematologyDecimal.Text
                T_ResultInteger = txtInteger.Text
                T_ResultDecimal = txtDecimal.Text
                T_UnitIfNumeric = chkUnitIfNumeric.CheckState
                T_Compulsory = chkCompulsory.CheckState
                T_AbNormal = chkAbNormal.CheckState
                ' T_Unit2 holds the same unit text as T_Unit and is written to a different cell.
                T_Unit2 = grdUnit.TextBox1.Text
                T_GoToNext = txtGoToNext.Text
            End If
            ' The commit covers the delete, or the insert together with the update, as one unit.
            Trans.Commit()
            SaveOk = True
            ' A delete cancelled by DoesRecordExist has already exited, so "Data Deleted" appears
            ' only when the DELETE ran.
            If lblmode.Text = "INS" Then
                MsgBox("Data Inserted Successfully")
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Updated Successfully")
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Deleted Successfully")
            End If
            ' When the form was opened for help from a visible result entry form, the current row
            ' of that form's grid is refreshed from the saved test. The reader runs after the
            ' commit and looks the test up by the TestId held in that row.
            If Me.Tag = "Help" AndAlso frmTestResultEntry.Visible Then
                If frmTestResultEntry.dgvTest.CurrentRow.Index >= 0 Then
                    Dim RowIndex As Integer = frmTestResultEntry.dgvTest.CurrentRow.Index
                    dr = ExecuteReader("Select * From MstTest Where TestId=" & frmTestResultEntry.dgvTest.Item("TestId", RowIndex).Value)
                    If dr.Read Then

                        ' The range cells below are filled from N_Range, L_Range, U_Range,
                        ' MIN_Range, Max_Range and R_Validation, so Normal_Range runs first with
                        ' this test and the first letter of the gender text. An empty gender text
                        ' makes Substring throw.
                        frmTestResultEntry.Normal_Range(dr.Item("TestId"), frmTestResultEntry.cmbGender.Text.Substring(0, 1))
                        With frmTestResultEntry.dgvTest.Rows(RowIndex)
                            .Cells("TestCode").Value = T_TestCode
                            .Cells("TestName").Value = T_PrintingName
                            .Cells("Unit").Value = T_Unit
                            .Cells("TestRange").Value = N_Range
                            .Cells("Tvalue").Value = T_Value
                            .Cells("NORT").Value = T_NORT
                            Dim T_Cost1 As Double = IIf(IsDBNull(T_Cost) = True, 0, T_Cost)
                            .Cells("TestCost").Value = T_Cost1
                            .Cells("TLowerRange").Value = L_Range
                            .Cells("TUpperRange").Value = U_Range
                            .Cells("TMinRange").Value = MIN_Range
                            .Cells("TMaxRange").Value = Max_Range
                            .Cells("TValidation").Value = R_Validation
                            .Cells("PrintInReport").Value = T_PrintInReport
                            .Cells("Formula").Value = T_Formula
                            .Cells("Display").Value = T_Display
                            .Cells("TResultInteger").Value = T_ResultInteger
                            .Cells("TResultDecimal").Value = T_ResultDecimal
                            .Cells("TResultInteger").Tag = T_HInteger
                            .Cells("TResultDecimal").Tag = T_HDecimal
                            ' Only Checked (1) counts as true. Indeterminate (2) is treated like
                            ' Unchecked.
                            If T_UnitIfNumeric = 1 Then
                                .Cells("TUnitIfNumeric").Value = True
                            Else
                                .Cells("TUnitIfNumeric").Value = False

                            End If
                            ' The compulsory flag is kept in the Tag of the TValidation cell as 1
                            ' or 0, separate from the cell's value.
                            If T_Compulsory = 1 Then
                                .Cells("TValidation").Tag = 1
                            Else
                                .Cells("TValidation").Tag = 0
                            End If
                            ' The TValue cell's Tag holds the abnormal CheckState itself, not a
                            ' Boolean.
                            .Cells("TValue").Tag = T_AbNormal
                            .Cells("TUnit2").Value = (T_Unit2)
                            .Cells("TGoToNext").Value = (T_GoToNext)
                            ' ApproxResult is only ever made visible here, never hidden again.
                            If T_Display = "Y" AndAlso Not frmTestResultEntry.dgvTest.Columns("ApproxResult").Visible Then
                                frmTestResultEntry.dgvTest.Columns("ApproxResult").Visible = True
                            End If
                            If Not IsDBNull(T_TestCode) Then
                                If Trim(T_TestCode).Length > 0 Then
                                    Dim CCommand As String = ""
                                    ' The statement is built as "[code]=result". For example, code
                                    ' HB with result 12.5 gives "[HB]=12.5", and a result that is
                                    ' not numeric gives "[HB]=0".
                                    If IsNumeric(.Cells("TestResult").Value) Then
                                        CCommand = "[" & .Cells("TestCode").Value & "]=" & IIf(.Cells("TestResult").Value.ToString = "", 0, .Cells("TestResult").Value)

                                    Else
                                        CCommand = "[" & .Cells("TestCode").Value & "]=0"
                                    End If
                                    frmTestResultEntry.Rslt.ExecuteStatement(CCommand)
                                End If
                            End If
                            ' For a text test, cmbResult's list is rebuilt from the row's Tvalue.
                            ' Each LF-separated entry is split on CR into text and flag, and an
                            ' entry without CR gets flag "N". So "Positive" CR "A" LF "Negative"
                            ' becomes the rows (Positive, A) and (Negative, N).
                            If frmTestResultEntry.dgvTest.Item("NORT", frmTestResultEntry.dgvTest.CurrentRow.Index).Value.ToString = "T" Then
                                Dim rp() As String = frmTestResultEntry.dgvTest.Item("Tvalue", frmTestResultEntry.dgvTest.CurrentRow.Index).Value.ToString.Split(vbLf.ToCharArray)
                                With frmTestResultEntry.cmbResult
                                    ' The member names are set before DataSource, so the binding
                                    ' picks up the Text and Value columns when the table is
                                    ' assigned.
                                    .DisplayMember = "Text"
                                    .ValueMember = "Value"
                                    Dim dt As New DataTable
                                    dt.Columns.Add("Text", GetType(String))
                                    dt.Columns.Add("Value", GetType(String))
                                    Dim p As Integer
                                    For p = 0 To rp.Length - 1
                                        Dim vl() As String = rp(p).Split(vbCr.ToCharArray)
                                        If vl.Length > 1 Then
                                            dt.Rows.Add(New Object() {vl(0), vl(1)})
                                        Else
                                            dt.Rows.Add(New Object() {vl(0), "N"})
                                        End If
                                    Next
                                    .DataSource = dt
                                    Dim cl As DataGridViewColumn = frmTestResultEntry.dgvTest.Columns(frmTestResultEntry.dgvTest.CurrentCell.ColumnIndex)
                                    ' The width is counted in characters and is at least the
                                    ' current column's width divided by the whole-point font size.
                                    ' For example, a 150-pixel column at 8.25 points gives 150 / 8
                                    ' = 18.75, stored as 19, and the combo becomes 19 × 8 = 152
                                    ' pixels wide. Items with a longer ToString raise the count.
                                    Dim ProposedWidth As Integer = cl.Width / CInt(.Font.SizeInPoints)
                                    Dim J As Integer
                                    For J = 0 To .Items.Count - 1
                                        If .Items.Item(J).ToString.Length > ProposedWidth Then
                                            ProposedWidth = .Items.Item(J).ToString.Length
                                        End If
                                    Next
                                    If ProposedWidth > 0 Then
                                        .Width = ProposedWidth * CInt(.Font.SizeInPoints)
                                    End If
                                End With
                            End If
                        End With

                    End If
                    ' The reader is closed whether or not a row was found.
                    dr.Close()

                End If
                frmTestResultEntry.dgvTest.Update()
                frmTestResultEntry.txtResult.Visible = True
            End If
            ' In help mode the list grid's table is not touched and the form is not cleared.
            If Me.Tag = "Help" Then Exit Sub
            Try
                ' The key on TestId is what lets Rows.Find below locate the edited or deleted row.
                ds.Tables(0).PrimaryKey = New DataColumn() {ds.Tables(0).Columns("TestId")}

                ' Only four columns of the list table are kept in step with the database, so the
                ' list reflects the save without reloading. Its name column is "Test Name", not
                ' TestName.
                If lblmode.Text = "INS" Then
                    Dim dr As DataRow = ds.Tables(0).NewRow
                    dr.Item("TestId") = CStr(txtId.Text)
                    dr.Item("TestCode") = CStr(txtTestCode.Text)
                    dr.Item("Test Name") = CStr(txtTestName.Text)
                    dr.Item("PrintingName") = CStr(txtPrintingName.Text)
                    ds.Tables(0).Rows.Add(dr)
                ElseIf lblmode.Text = "EDIT" Then
                    ' Rows.Find returns Nothing when the id is not in the table. BeginEdit then
                    ' throws into the inner Catch, and the database change is already committed.
                    Dim dr As DataRow = ds.Tables(0).Rows.Find(CStr(txtId.Text))
                    dr.BeginEdit()
                    dr.Item("TestId") = CStr(txtId.Text)
                    dr.Item("TestCode") = CStr(txtTestCode.Text)
                    dr.Item("Test Name") = CStr(txtTestName.Text)
                    dr.Item("PrintingName") = CStr(txtPrintingName.Text)
                    dr.EndEdit()
                ElseIf lblmode.Text = "DEL" Then
                    Dim dr As DataRow = ds.Tables(0).Rows.Find(CStr(txtId.Text))
                    dr.Delete()
                End If
                ' The form is cleared only when the list table update succeeded. The inner Catch
                ' skips clearing.
                clr()
                txtTestName.Focus()
            Catch ex As Exception
                ' Errors here only show a message, because the save was committed before this
                ' point.
                MsgBox(ex.ToString)
            End Try
        Catch excon As Exception
            ' After Commit the transaction's Connection is Nothing, so an error raised in the
            ' later help or list steps skips the rollback and still shows the "Not" message.
            Try
                If Trans.Connection IsNot Nothing Then
                    Trans.Rollback()
                End If
            Catch exrol As Exception
                If Trans.Connection IsNot Nothing Then
                    MsgBox("An exception of type " & exrol.GetType().ToString() & " was encountered while attempting to roll back the transaction.")
                End If
            End Try

            ' A failed delete puts the mode back to EDIT, just like a cancelled one.
            If lblmode.Text = "INS" Then
                MsgBox("Data Not Inserted " & vbCr & excon.ToString)
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Not Updated " & vbCr & excon.ToString)
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Not Deleted " & vbCr & excon.ToString)
                lblmode.Text = "EDIT"
            End If
        Finally
            ' This runs on every exit, including the early Exit Sub calls. The next save creates a
            ' new transaction and command.
            CmdCommit.Dispose()
            ConCommit.Close()
            Trans.Dispose()
        End Try
    End Sub

    Private Function BindText(ByVal value As String) As String
        Dim prm As System.Data.IDbDataParameter = CmdCommit.CreateParameter()
        prm.ParameterName = "@p" & CmdCommit.Parameters.Count
        ' Nothing becomes an empty string, so a missing text saves as empty text rather than a
        ' null value.
        prm.Value = If(value, String.Empty)
        CmdCommit.Parameters.Add(prm)
        If TypeOf CmdCommit Is OleDbCommand Then Return "?"
        ' For command types other than OleDb the named placeholder is returned, matching the
        ' parameter just added.
        Return prm.ParameterName
    End Function


End Class
