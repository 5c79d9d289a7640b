' Lets the user browse and edit lab test definitions on the test master form. findrecord fills
' dgv1 with every test not flagged as a subgroup, and gives each row a tooltip naming the test
' groups it belongs to. Choosing a row by double-click or by key-up calls Fil_data, which reads
' one MstTest row into the edit controls and sets lblmode to EDIT. That text change makes
' lblmode_TextChanged enable Save and Delete from the letters in AccessibleDescription.
' ValidationChange enables only the range controls that fit cmbTestFor and the numeric/text
' choice. InsertCode splices bracketed test codes from dgvFormula into txtFormula.
Imports System.Management
Imports System.Data.Common
Imports Microsoft.Reporting.WinForms
Imports System.IO.Ports
Imports Laboratory.ClsGlobal
Imports System.Security.Cryptography

Partial Public Class FrmTestMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An empty filter lists every non-subgroup test, with no extra condition.
    ''' </summary>
    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click
        findrecord("")
    End Sub

    ''' <summary>
    ''' Whr is an optional extra SQL condition; when it is not empty it is joined with " And ", so
    ''' "TESTID NOT IN (...)" becomes " And TESTID NOT IN (...)" after the subgroup test.
    ''' </summary>
    Private Sub findrecord(ByVal Whr As String)
        Dim DrTestGroup As DataSet
        Dim str As String
        If Whr = "" Then
        Else
            Whr = " And " & Whr
        End If

        ' Rows whose IsSubGroup is Null or anything other than 'Y' are listed. ToolTip is an empty
        ' placeholder column that the loop below fills for each row.
        adp = DataAdapter("Select Testid,TestCode,TestName As [Test Name],PrintingName,'' As ToolTip from MstTest Where (IsSubGroup <>'Y' OR IsSubGroup is Null) " & Whr & " Order By TestName")
        ds = New DataSet
        adp.Fill(ds, "MstTest")
        dgv1.DataSource = ds.Tables(0)
        dgvControl(dgv1)
        With dgv1
            .Columns("TestCode").HeaderText = "Test Code"
            .Columns("TestId").Visible = False
            .Columns("Test Name").Width = 225
            .Columns("PrintingName").HeaderText = "Printing Name"
            .Columns("PrintingName").Width = 225
            .Columns("ToolTip").Visible = False
            ' TestId is hidden, so the grid is scrolled to start at the name column.
            .FirstDisplayedScrollingColumnIndex = .Columns("Test Name").Index
        End With
        dgv1.Sort(dgv1.Columns("Test Name"), System.ComponentModel.ListSortDirection.Ascending)
        ' The outer join starts from MstTestGroup, so a group with no members yields a row with a
        ' Null TestId, and that row never matches the numeric filters below.
        adp = DataAdapter("Select Distinct B.TestId,A.TestGroupName From MstTestGroup A Left Outer Join MstTestGroupSub B On A.TestGroupId=B.TestGroupId")
        DrTestGroup = New DataSet
        adp.Fill(DrTestGroup)
        cn.Close()
        Dim i As Integer
        Dim j As Integer
        ' For each grid row the tooltip is the header plus one group name per line. For example, a
        ' test in groups Lipid and Liver gets "Belonging Test Group", then "Lipid", then "Liver".
        ' A test in no group gives an empty Select result whose GetUpperBound(0) is -1, so only
        ' the header remains.
        For i = 0 To dgv1.RowCount - 1
            str = "Belonging Test Group "
            ' The filter string is built from the row's id, e.g. "TestId = 12". The same Select
            ' runs again inside the loop for each group name.
            For j = 0 To DrTestGroup.Tables(0).Select("TestId = " & dgv1.Rows(i).Cells("TestId").Value).GetUpperBound(0)
                str = str & vbNewLine & DrTestGroup.Tables(0).Select("TestId = " & dgv1.Rows(i).Cells("TestId").Value)(j).Item("TestGroupName")
            Next
            ' The text is stored in the hidden ToolTip column first and then copied from that cell
            ' onto the visible name cell's ToolTipText.
            ds.Tables(0).Rows(i).Item("ToolTip") = str
            dgv1.Rows(i).Cells("Test Name").ToolTipText = dgv1.Rows(i).Cells("ToolTip").Value
        Next i
        dgv1.Focus()
    End Sub


    ''' <summary>
    ''' Statements after Me.Close still run. When this form was opened with Tag "Help" and the
    ''' result entry form is showing, focus goes back to its result box.
    ''' </summary>
    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()

        If Me.Tag = "Help" Then
            If frmTestResultEntry.Visible = True Then
                frmTestResultEntry.txtResult.Visible = True
                frmTestResultEntry.txtResult.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cell 0 holds the hidden TestId, which is passed to Fil_data to load the full record for
    ''' editing.
    ''' </summary>
    Private Sub dgv1_DoubleClick(sender As Object, e As System.EventArgs) Handles dgv1.DoubleClick
        If dgv1.RowCount < 1 Then Exit Sub
        rowid = dgv1.CurrentRow.Index
        entno = dgv1.Rows(rowid).Cells(0).Value.ToString
        Call Fil_data(entno)
        Me.txtTestName.Focus()
    End Sub


    ''' <summary>
    ''' Loads a test only when AccessibleDescription contains "V"; otherwise it shows a message and
    ''' leaves every control untouched. txtValue is hidden before that check.
    ''' </summary>
    Private Sub Fil_data(ByVal id As Integer)
        txtValue.Visible = False
        If Not Me.AccessibleDescription.Contains("V") Then
            MsgBox("Access Denied")
            Exit Sub
        End If
        ' The query returns at most one row. If none is found, the controls keep their old values
        ' and lblmode is not changed, but the reader is still closed and chkNewTest is still
        ' shown.
        dr = ExecuteReader("select A.* from MstTest A where A.Testid= " & id.ToString)
        If dr.Read Then
            txtId.Text = dr("Testid").ToString
            txtTestCode.Text = dr("TestCode").ToString
            txtTestName.Text = dr("TestName").ToString
            txtPrintingName.Text = dr("PrintingName").ToString
            txtAddDesc.Text = dr("AdditionalDescription").ToString
            ' Stored codes C, B, M and F map to the combo items. Any other code leaves the current
            ' selection as it is. Changing the selection fires SelectedIndexChanged, which runs
            ' ValidationChange.
            Dim TestFor As String = dr("TestFor").ToString
            If TestFor = "C" Then
                cmbTestFor.SelectedItem = "Common"
            ElseIf TestFor = "B" Then
                cmbTestFor.SelectedItem = "Both"
            ElseIf TestFor = "M" Then
                cmbTestFor.SelectedItem = "Male"
            ElseIf TestFor = "F" Then
                cmbTestFor.SelectedItem = "Female"
            End If

            chkAgeRange.Checked = dr("AgeRange")
            ' Val turns a blank or null age into 0.
            txtAgeFrom.Text = Val(dr("AgeFrom").ToString)
            txtAgeTo.Text = Val(dr("AgeTo").ToString)

            ' A Null column comes back from the reader as DBNull, not Nothing, and its ToString is
            ' "". So Null, "N" and "" all mean numeric, and any other value means text.
            If dr("NorT") Is Nothing Then
                rdbNumeric.Checked = True
            ElseIf dr("NorT").ToString = "N" Then
                rdbNumeric.Checked = True
            ElseIf dr("NorT").ToString = "" Then
                rdbNumeric.Checked = True
            Else
                rdbText.Checked = True
            End If


            txtCNormalRange.Text = dr("CNormalRange").ToString
            ' Unlike the normal-range text, these columns are assigned without ToString, so they
            ' are expected to hold non-null values. The same applies to the male and female sets
            ' below.
            txtCLowerRange.Text = dr("CLowerRange")
            txtCUpperRange.Text = dr("CUpperRange")
            txtCMinRange.Text = dr("CMinRange")
            txtCMaxRange.Text = dr("CMaxRange")
            chkCValidation.Checked = dr("CValidation")

            txtMNormalRange.Text = dr("MNormalRange").ToString
            txtMLowerRange.Text = dr("MLowerRange")
            txtMUpperRange.Text = dr("MUpperRange")
            txtMMinRange.Text = dr("MMinRange")
            txtMMaxRange.Text = dr("MMaxRange")
            chkMValidation.Checked = dr("MValidation")

            txtFNormalRange.Text = dr("FNormalRange").ToString
            txtFLowerRange.Text = dr("FLowerRange")
            txtFUpperRange.Text = dr("FUpperRange")
            txtFMinRange.Text = dr("FMinRange")
            txtFMaxRange.Text = dr("FMaxRange")
            chkFValidation.Checked = dr("FValidation")

            txtTextRange.Text = dr("TextRange").ToString
            chkTValidation.Checked = dr("TValidation")

            ' Text results are stored one per line, split on LF. Each line is a value, optionally
            ' followed by CR and "A" for abnormal. For example, "Positive" CR "A" LF "Negative"
            ' gives two rows: Positive marked AbNormal and Negative marked Normal. The
            ' ResultSMSText lines line up with these rows by index.
            Dim aResult() As String = dr("ResultSMSText").ToString.Split(vbLf)
            Dim aVal() As String = dr("Tvalue").ToString.Split(vbLf)
            Dim k As Integer

            If rdbText.Checked = True Then
                ' The grid is rebuilt only when it already has rows. Checking rdbText above fires
                ' rdbText_CheckedChanged, which adds a starter row whenever the grid is empty.
                If dgvTest1.RowCount > 0 Then
                    dgvTest1.Rows.Clear()
                    For k = 0 To aVal.Length - 1
                        dgvTest1.Rows.Add()
                        Dim atest() As String = aVal(k).ToString.Split(vbCr)
                        dgvTest1.Rows(k).Cells("TestValue").Value = atest(0)
                        If atest.Length > 1 AndAlso atest(1) = "A" Then
                            dgvTest1.Rows(k).Cells("ValueType").Value = "AbNormal"
                        Else
                            dgvTest1.Rows(k).Cells("ValueType").Value = "Normal"
                        End If
                        ' SMS text is filled only while aResult has an entry at index k, so values
                        ' beyond its length get no SMS text.
                        If (aResult.Length - 1) >= k Then
                            dgvTest1.Rows(k).Cells("ResultSMSText").Value = aResult(k).ToString
                        End If
                    Next
                End If
            End If


            txtDefaultValue.Text = IIf(IsDBNull(dr("DefaultValue").ToString), "", dr("DefaultValue").ToString)
            txtCost.Text = dr("Cost").ToString
            ' A blank cost becomes 0, and the cost is then shown with two decimals; for example,
            ' 1500 becomes 1,500.00 where the culture groups digits with commas.
            If IsNothing(txtCost.Text) OrElse txtCost.Text = "" Then
                txtCost.Text = "0"
            End If
            txtCost.Text = CDbl(txtCost.Text).ToString("N2", info)

            txtFormula.Text = dr("Formula").ToString

            ' Result is the default choice. Display is chosen only when the column holds "Y".
            rdbResult.Checked = True
            If IsDBNull(dr("Display")) Then
            ElseIf dr("Display").ToString = "Y" Then
                rdbDisplay.Checked = True
            End If
            rdbDisplay.Checked = IIf(IsDBNull(dr("Display")), False, dr("Display").ToString = "Y")

            ' Null integer and decimal place counts show as 0.
            txtInteger.Text = IIf(IsDBNull(dr("ResultInteger")), 0, dr("ResultInteger"))
            txtDecimal.Text = IIf(IsDBNull(dr("ResultDecimal")), 0, dr("ResultDecimal"))

            chkEncryptFormula.Checked = IIf(IsDBNull(dr("EncryptFormula")), False, dr("EncryptFormula"))
            txtRemarks.Text = dr("Remarks").ToString
            ' The IsActive and PrintInReport flags are shown as YES/NO in their combos.
            CmbIsActive.Text = IIf(dr("IsActive"), "YES", "NO")
            cmbPrintInReport.Text = IIf(dr("PrintInReport"), "YES", "NO")
            chkFullLength.Checked = dr("PrintFullLength")
            grdUnit.TextBox1.Text = IIf(IsDBNull(dr("Unit").ToString), "", dr("Unit").ToString)
            chkDefaultValue.Checked = dr("DefaultValuePaste")
            txtGoToNext.Text = dr("GoToNext")
            chkUnitIfNumeric.Checked = dr("UnitIfNumeric")
            chkCompulsory.Checked = dr("Compulsory")
            chkAbNormal.Checked = dr("AbNormal")
            cmbHematologyAnalyser.Text = dr("HematologyAnalyser")
            txtHematologyCalculation.Text = dr("HematologyCalculation")
            txtHematologyDecimal.Text = dr("HematologyDecimal")
            txtHematologyInteger.Text = dr("HematologyInteger")
            ' Setting EDIT fires lblmode_TextChanged, which applies the E and D permissions to
            ' Save and Delete.
            lblmode.Text = "EDIT"
            ' The Unit-if-numeric box is visible only when the loaded test has it checked.
            If chkUnitIfNumeric.Checked = True Then
                chkUnitIfNumeric.Visible = True
            Else
                chkUnitIfNumeric.Visible = False
            End If
        End If
        dr.Close()


        ' Runs after every load that passed the V check, whether or not a row was found.
        chkNewTest.Visible = True
    End Sub


    Private Sub btnExit1_Click(sender As System.Object, e As System.EventArgs) Handles btnExit1.Click
        clr()
    End Sub

    ''' <summary>
    ''' INS always allows Save and blocks Delete. EDIT allows Save only with "E" and Delete only
    ''' with "D" in AccessibleDescription. Any other mode text leaves both buttons as they are.
    ''' </summary>
    Private Sub lblmode_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblmode.TextChanged
        If lblmode.Text = "INS" Then
            btnDelete.Enabled = False
            btnSave.Enabled = True
        ElseIf lblmode.Text = "EDIT" Then
            If Me.AccessibleDescription.Contains("E") = True Then
                btnSave.Enabled = True
            Else
                btnSave.Enabled = False
            End If
            If Me.AccessibleDescription.Contains("D") = True Then
                btnDelete.Enabled = True
            Else
                btnDelete.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The formula panel is shown while txtFormula or dgvFormula has focus. Moving focus between
    ''' them hides it on LostFocus and shows it again on GotFocus.
    ''' </summary>
    Private Sub txtFormula_GotFocus(sender As Object, e As System.EventArgs) Handles txtFormula.GotFocus
        pnlFormula.Visible = True
    End Sub

    ''' <summary>
    ''' Compulsory is offered only while at least one of the Common, Male or Female validation boxes
    ''' is checked.
    ''' </summary>
    Private Sub chkCheckedValidation_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkCValidation.CheckedChanged, chkFValidation.CheckedChanged, chkMValidation.CheckedChanged
        If chkCValidation.Checked = True OrElse chkMValidation.Checked = True OrElse chkFValidation.Checked = True Then
            chkCompulsory.Visible = True
        Else
            chkCompulsory.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Enter in any of these fields sends a Tab keystroke, which moves to the next control in tab
    ''' order.
    ''' </summary>
    Private Sub txt_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCNormalRange.KeyPress, txtCUpperRange.KeyPress, txtCLowerRange.KeyPress, txtFUpperRange.KeyPress, txtFNormalRange.KeyPress, txtFLowerRange.KeyPress, txtMUpperRange.KeyPress, txtMNormalRange.KeyPress, txtMLowerRange.KeyPress, txtTestName.KeyPress, txtTestCode.KeyPress, txtPrintingName.KeyPress, txtDefaultValue.KeyPress, txtCost.KeyPress, txtAddDesc.KeyPress, txtAgeFrom.KeyPress, chkCValidation.KeyPress, chkFValidation.KeyPress, chkMValidation.KeyPress, txtFMaxRange.KeyPress, txtFMinRange.KeyPress, txtMMaxRange.KeyPress, txtMMinRange.KeyPress, txtCMaxRange.KeyPress, txtCMinRange.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{Tab}")
    End Sub
    ''' <summary>
    ''' Enter in the unit picker jumps straight to the formula box.
    ''' </summary>
    Private Sub grdUnit_TKeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles grdUnit.TKeyPress
        If e.KeyChar = Chr(13) Then
            txtFormula.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Selecting text unchecks rdbNumeric, which also raises this event, so ValidationChange runs
    ''' when switching either way.
    ''' </summary>
    Private Sub rdbNumeric_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbNumeric.CheckedChanged
        Call ValidationChange()
    End Sub

    ''' <summary>
    ''' In numeric mode, only the range set matching cmbTestFor is enabled: Common enables C, Male
    ''' enables M, Female enables F, and Both enables M and F. With no matching item, the range
    ''' controls keep their previous state. In text mode all three range sets are disabled and the
    ''' text range, text validation and full-length box become available.
    ''' </summary>
    Private Sub ValidationChange()
        If rdbNumeric.Checked = True Then
            txtTextRange.Enabled = False
            chkTValidation.Enabled = False
            chkFullLength.Visible = False
            Select Case cmbTestFor.SelectedItem
                Case "Common"
                    txtCNormalRange.Enabled = True
                    txtCLowerRange.Enabled = True
                    txtCUpperRange.Enabled = True
                    txtCMinRange.Enabled = True
                    txtCMaxRange.Enabled = True
                    chkCValidation.Enabled = True

                    txtMNormalRange.Enabled = False
                    txtMLowerRange.Enabled = False
                    txtMUpperRange.Enabled = False
                    txtMMinRange.Enabled = False
                    txtMMaxRange.Enabled = False
                    chkMValidation.Enabled = False

                    txtFNormalRange.Enabled = False
                    txtFLowerRange.Enabled = False
                    txtFUpperRange.Enabled = False
                    txtFMinRange.Enabled = False
                    txtFMaxRange.Enabled = False
                    chkFValidation.Enabled = False
                Case "Both"
                    txtCNormalRange.Enabled = False
                    txtCLowerRange.Enabled = False
                    txtCUpperRange.Enabled = False
                    txtCMinRange.Enabled = False
                    txtCMaxRange.Enabled = False
                    chkCValidation.Enabled = False

                    txtMNormalRange.Enabled = True
                    txtMLowerRange.Enabled = True
                    txtMUpperRange.Enabled = True
                    txtMMinRange.Enabled = True
                    txtMMaxRange.Enabled = True
                    chkMValidation.Enabled = True

                    txtFNormalRange.Enabled = True
                    txtFLowerRange.Enabled = True
                    txtFUpperRange.Enabled = True
                    txtFMinRange.Enabled = True
                    txtFMaxRange.Enabled = True
                    chkFValidation.Enabled = True
                Case "Male"
                    txtCNormalRange.Enabled = False
                    txtCLowerRange.Enabled = False
                    txtCUpperRange.Enabled = False
                    txtCMinRange.Enabled = False
                    txtCMaxRange.Enabled = False
                    chkCValidation.Enabled = False

                    txtMNormalRange.Enabled = True
                    txtMLowerRange.Enabled = True
                    txtMUpperRange.Enabled = True
                    txtMMinRange.Enabled = True
                    txtMMaxRange.Enabled = True
                    chkMValidation.Enabled = True

                    txtFNormalRange.Enabled = False
                    txtFLowerRange.Enabled = False
                    txtFUpperRange.Enabled = False
                    txtFMinRange.Enabled = False
                    txtFMaxRange.Enabled = False
                    chkFValidation.Enabled = False
                Case "Female"
                    txtCNormalRange.Enabled = False
                    txtCLowerRange.Enabled = False
                    txtCUpperRange.Enabled = False
                    txtCMinRange.Enabled = False
                    txtCMaxRange.Enabled = False
                    chkCValidation.Enabled = False

                    txtMNormalRange.Enabled = False
                    txtMLowerRange.Enabled = False
                    txtMUpperRange.Enabled = False
                    txtMMinRange.Enabled = False
                    txtMMaxRange.Enabled = False
                    chkMValidation.Enabled = False

                    txtFNormalRange.Enabled = True
                    txtFLowerRange.Enabled = True
                    txtFUpperRange.Enabled = True
                    txtFMinRange.Enabled = True
                    txtFMaxRange.Enabled = True
                    chkFValidation.Enabled = True

            End Select
        Else
            chkFullLength.Visible = True
            txtTextRange.Enabled = True
            chkTValidation.Enabled = True

            txtCNormalRange.Enabled = False
            txtCLowerRange.Enabled = False
            txtCUpperRange.Enabled = False
            txtCMinRange.Enabled = False
            txtCMaxRange.Enabled = False
            chkCValidation.Enabled = False

            txtMNormalRange.Enabled = False
            txtMLowerRange.Enabled = False
            txtMUpperRange.Enabled = False
            txtMMinRange.Enabled = False
            txtMMaxRange.Enabled = False
            chkMValidation.Enabled = False

            txtFNormalRange.Enabled = False
            txtFLowerRange.Enabled = False
            txtFUpperRange.Enabled = False
            txtFMinRange.Enabled = False
            txtFMaxRange.Enabled = False
            chkFValidation.Enabled = False

        End If
    End Sub


    ''' <summary>
    ''' In EDIT mode Enter moves to whichever radio button is checked; otherwise it goes to Numeric.
    ''' </summary>
    Private Sub cmbTestFor_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTestFor.KeyPress
        If e.KeyChar = Chr(13) Then
            If lblmode.Text.ToUpper = "EDIT" Then
                If rdbNumeric.Checked = True Then
                    rdbNumeric.Focus()
                Else
                    rdbText.Focus()
                End If
            Else
                rdbNumeric.Focus()
            End If
        End If
    End Sub

    Private Sub cmbTestFor_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTestFor.SelectedIndexChanged
        ValidationChange()
    End Sub

    ''' <summary>
    ''' The age limits can be edited only while age range is checked.
    ''' </summary>
    Private Sub chkAgeRange_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAgeRange.CheckedChanged
        If chkAgeRange.Checked Then
            txtAgeFrom.Enabled = True
            txtAgeTo.Enabled = True
        Else
            txtAgeFrom.Enabled = False
            txtAgeTo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A blank printing name is copied from the test name. A blank code becomes the first 10
    ''' characters of the name with apostrophes removed, e.g. "Widal's Test" becomes "Widals Tes".
    ''' </summary>
    Private Sub txtTestName_Leave(sender As Object, e As System.EventArgs) Handles txtTestName.Leave
        If txtPrintingName.Text = "" Then txtPrintingName.Text = txtTestName.Text
        If txtTestCode.Text = "" Then txtTestCode.Text = Strings.Left(Replace(txtTestName.Text, "'", ""), 10)
    End Sub

    ''' <summary>
    ''' A blank cost becomes 0. Non-numeric text cancels validation, so focus stays in the box. Any
    ''' other value is reformatted to two decimals.
    ''' </summary>
    Private Sub txtCost_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCost.Validating
        If IsNothing(txtCost.Text) OrElse txtCost.Text = "" Then
            txtCost.Text = "0"
        End If
        If Not IsNumeric(txtCost.Text) Then
            e.Cancel = True
            Exit Sub
        End If
        txtCost.Text = CDbl(txtCost.Text).ToString("N2", info)
    End Sub

    Private Sub rdbNumeric_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles rdbNumeric.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Switching to text shows the value grid and adds one starter row marked Normal when the grid
    ''' is empty. That row is what Fil_data and txtTextRange_KeyPress rely on.
    ''' </summary>
    Private Sub rdbText_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbText.CheckedChanged
        If rdbText.Checked = True Then
            pnlText.Visible = True
            If dgvTest1.Rows.Count = 0 Then
                dgvTest1.Rows.Add()
                dgvTest1.Rows(dgvTest1.RowCount - 1).Cells("ValueType").Value = "Normal"
            End If
        Else
            pnlText.Visible = False
        End If
    End Sub

    Private Sub rdbText_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles rdbText.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Enter is marked handled here, and KeyUp below does the loading and moves focus to the test
    ''' name.
    ''' </summary>
    Private Sub dgv1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Fires on every key release, so arrow navigation loads each record as the selection moves.
    ''' Only Enter then moves focus to the test name.
    ''' </summary>
    Private Sub dgv1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyUp
        If dgv1.RowCount < 1 Then Exit Sub
        rowid = dgv1.CurrentRow.Index
        entno = dgv1.Rows(rowid).Cells(0).Value.ToString

        Call Fil_data(entno)
        Me.lbltitle.Text = "Test Master"
        If e.KeyCode = Keys.Enter Then
            txtTestName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Selecting Rows(0) requires dgvTest1 to have at least one row.
    ''' </summary>
    Private Sub txtTextRange_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTextRange.KeyPress
        If e.KeyChar = Chr(13) Then
            dgvTest1.CurrentCell = dgvTest1.Rows(0).Cells("TestValue")
            Call GetTestValue()
        End If
    End Sub

    Private Sub chkTValidation_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles chkTValidation.KeyPress
        If e.KeyChar = Chr(13) Then
            dgvTest1.Focus()
        End If
    End Sub

    Private Sub txtFormula_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFormula.KeyPress
        If e.KeyChar = Chr(13) Then
            rdbResult.Focus()
        End If
    End Sub

    Private Sub txtFormula_LostFocus(sender As Object, e As System.EventArgs) Handles txtFormula.LostFocus
        pnlFormula.Visible = False
    End Sub

    Private Sub dgvFormula_DoubleClick(sender As Object, e As System.EventArgs) Handles dgvFormula.DoubleClick
        Call InsertCode()
    End Sub

    Private Sub dgvFormula_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvFormula.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call InsertCode()
        End If
    End Sub

    ''' <summary>
    ''' Rejects rows with a Null or empty TestCode. Otherwise it inserts "[code]" at the caret and
    ''' moves the caret past the code plus two brackets. For example, text "[HB]*" with the caret at
    ''' 5 and code "PCV" becomes "[HB]*[PCV]" with the caret at 10. Refocusing txtFormula shows the
    ''' formula panel again.
    ''' </summary>
    Private Sub InsertCode()
        If dgvFormula.RowCount < 1 Then Exit Sub
        If IsDBNull(dgvFormula.CurrentRow.Cells("TestCode").Value) = True OrElse dgvFormula.CurrentRow.Cells("TestCode").Value = "" Then
            MsgBox("Formula Code Not For This Test ")
            Exit Sub
        End If
        Dim i As Integer
        i = txtFormula.SelectionStart
        txtFormula.Text = txtFormula.Text.Insert(i, "[" & Trim(dgvFormula.CurrentRow.Cells("TestCode").Value) & "]")
        txtFormula.SelectionStart = i + Trim(dgvFormula.CurrentRow.Cells("TestCode").Value).Length + 2
        txtFormula.Focus()
    End Sub

    Private Sub dgvFormula_GotFocus(sender As Object, e As System.EventArgs) Handles dgvFormula.GotFocus
        pnlFormula.Visible = True
    End Sub

    Private Sub dgvFormula_LostFocus(sender As Object, e As System.EventArgs) Handles dgvFormula.LostFocus
        pnlFormula.Visible = False
    End Sub

    ''' <summary>
    ''' "NONUSE" lists tests that appear in neither TrnTestSub nor MstTestGroupSub, and "ALLUSE"
    ''' lists every test. Enter with any other text leaves the list as it is. Down or Enter then
    ''' moves focus to the list.
    ''' </summary>
    Private Sub txtSearchTestName_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSearchTestName.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtSearchTestName.Text = "NONUSE" Then
                Call findrecord("TESTID NOT IN  (Select  DISTINCT TestId From TrnTestSub) AND TESTID NOT IN (Select DISTINCT TestId From MstTestGroupSub)")
            ElseIf txtSearchTestName.Text = "ALLUSE" Then
                Call findrecord("")
            End If
        End If
        If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Enter Then
            dgv1.Focus()
        End If
    End Sub

End Class
