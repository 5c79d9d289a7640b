' Commits a test result typed into the inline editor controls back into the test grid, then brings
' the rest of the grid in line with it. Rows whose formulas name the edited test are re-evaluated
' through the shared Rslt evaluator, and each new value is written back into it for later rows.
' Two panels instead derive coded text results from option lists held in their Tvalue cells.
' Abnormal results are then coloured red, the editors are cleared and the selection moves on.
' AcceptResult expects the editors to hold the values for row dgvRow, and the RefreshData flag
' links it to InsertData, which clears the flag after a successful save.
Imports System.Management
Imports System.Data.SqlClient
Imports System.Data.Common
Imports Microsoft.Reporting.WinForms
Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks every grid row to update the rows that depend on row dgvRow, then stores the editor
    ''' values in that row. UpDown is sent to SendKeys inside braces, so it must be a key name such
    ''' as Up or Down.
    ''' </summary>
    Private Sub AcceptResult(UpDown As String)
        ' On Error Resume Next

        Dim Result As String
        Dim IsTyphiTest As Boolean
        Dim ShowRemark As Boolean = False
        Dim ChkTotDLCActive As Boolean
        Dim Antibody As String
        ChkTotDLCActive = False
        Result = ""
        Antibody = "N"
        ' For either typhi code, every row enters the loop below and is recoloured, but formula
        ' recalculation is skipped. Only the result rows and the remark row get new values.
        Select Case dgvTest.Item("TestCode", dgvRow).Value
            Case "s. typhio", "s. typhiot"
                IsTyphiTest = True
            Case Else
                IsTyphiTest = False
        End Select
        ' For platelatec, every row enters the loop as well. Rows whose formula does not name the
        ' edited code jump straight to the smear check at label 22.
        If dgvTest.Item("TestCode", dgvRow).Value = "platelatec" Then
            ChkTotDLCActive = True
        End If
        ' The trimmed code is wrapped in brackets, the same form used inside formulas, so a code
        ' that is a prefix of another does not match by accident.
        If TotalDlcCode.Contains("[" & dgvTest.Item("TestCode", dgvRow).Value.ToString.Trim & "]") Then
            TotalDlcLastRow = dgvRow
            TotalDlcActive = True
        End If
        For Counter = 0 To dgvTest.RowCount - 1
            ' Null and DBNull formulas are tested before Contains is called. The typhi and
            ' platelet flags let a row through even without a matching formula.
            If (dgvTest.Item("Formula", Counter).Value IsNot Nothing AndAlso Not IsDBNull(dgvTest.Item("Formula", Counter).Value) = True AndAlso dgvTest.Item("Formula", Counter).Value.CONTAINS("[" & dgvTest.Item("TestCode", dgvRow).Value & "]")) Or IsTyphiTest Or ChkTotDLCActive Then

                If IsTyphiTest Then
                Else
                    If ChkTotDLCActive Then
                        ' The GoTo skips formula evaluation and the typhi and remark steps, but
                        ' the row still reaches the smear classification and the colouring.
                        If dgvTest.Item("Formula", Counter).Value Is Nothing OrElse IsDBNull(dgvTest.Item("Formula", Counter).Value) OrElse Not dgvTest.Item("Formula", Counter).Value.CONTAINS("[" & dgvTest.Item("TestCode", dgvRow).Value & "]") = True Then GoTo 22
                    End If
                    If Not Trim(dgvTest.Item("Formula", Counter).Value).Length > 0 Then Continue For


                    If dgvTest.Item("Display", Counter).Value = "Y" Then

                        ' Rows shown as approximate only receive ApproxResult. Their value is not
                        ' written back to the evaluator, so later formulas do not see it. With
                        ' TResultDecimal "2", an evaluated 12.3456 becomes 12.35.
                        dgvTest("ApproxResult", Counter).Value = Math.Round(Rslt.Eval(dgvTest.Item("Formula", Counter).Value), CInt(Val(dgvTest("TResultDecimal", Counter).Value)))
                    Else
                        dgvTest("TestResult", Counter).Value = Math.Round(Rslt.Eval(dgvTest.Item("Formula", Counter).Value), CInt(Val(dgvTest("TResultDecimal", Counter).Value)))
                        ' The rounded value is reformatted with the row's integer and decimal
                        ' settings before it is stored.
                        dgvTest("TestResult", Counter).Value = RetValue(dgvTest("TestResult", Counter).Value, dgvTest("TResultInteger", Counter).Value, dgvTest("TResultDecimal", Counter).Value)
                        ' The evaluator receives "[code]=value", with an empty result sent as 0.
                        ' Rows later in grid order whose formulas use this computed row then see
                        ' the new value, while rows already passed keep the old one.
                        Rslt.ExecuteStatement("[" & dgvTest.Item("TestCode", Counter).Value & "]=" & IIf(dgvTest.Item("TestResult", Counter).Value = "", 0, dgvTest("TestResult", Counter).Value))
                    End If
                    If dgvTest.Item("TestCode", Counter).Value = "totaldlc" Then
                        ' TotalDlc holds the totaldlc row's result as it stands after this row has
                        ' been recalculated.
                        TotalDlc = dgvTest.Item("TestResult", Counter).Value
                    End If
                    If Not dgvTest.Item("Formula", Counter).Value Is Nothing Then
                        ' For a formula that names its own row's code, an empty second result
                        ' clears both txtResult and the row's result. Otherwise txtResult takes
                        ' the row's result. Because txtResult is written into the edited row after
                        ' the loop, this decides what that row stores.
                        If dgvTest.Item("Formula", Counter).Value.CONTAINS("[" & dgvTest.Item("TestCode", Counter).Value & "]") = True Then
                            If txtResult2.Text = "" Then
                                txtResult.Text = ""
                                dgvTest.Item("TestResult", Counter).Value = ""
                            Else
                                txtResult.Text = dgvTest.Item("TestResult", Counter).Value
                            End If
                        End If
                    End If
                End If

11:
                If IsTyphiTest AndAlso ((dgvTest.Item("TestCode", Counter).Value = "result - w") OrElse (dgvTest.Item("TestCode", Counter).Value = "resultt- w")) Then

                    ' Tvalue holds one option per LF-separated line, written as text, CR, then
                    ' flag. A line without a CR gets flag N. The remark and smear rows below parse
                    ' their options the same way.
                    Dim strArr() As String = dgvTest.Item("Tvalue", Counter).Value.ToString.Split(ControlChars.Lf)
                    Dim TVData As New DataTable
                    TVData.Columns.Add("Text", GetType(String))
                    TVData.Columns.Add("Value", GetType(String))
                    For i = 0 To strArr.Length - 1
                        Dim strSplit() As String = strArr(i).Split(ControlChars.Cr)
                        If strSplit.Length > 1 Then
                            TVData.Rows.Add(strSplit(0), strSplit(1))
                        Else
                            TVData.Rows.Add(strSplit(0), "N")
                        End If
                    Next

                    Dim intNegative As Integer = -1
                    Dim intPositive As Integer = -1
                    Dim intIndeterminate As Integer = -1
                    ' Each index keeps the last option whose text contains that word. NEGATIVE is
                    ' tested first, so a line naming both words counts as negative, and any other
                    ' line counts as indeterminate.
                    For i = 0 To TVData.Rows.Count - 1
                        If UCase(TVData.Rows(i).Item(0).ToString).Contains("NEGATIVE") Then
                            intNegative = i
                        ElseIf UCase(TVData.Rows(i).Item(0).ToString).Contains("POSITIVE") Then
                            intPositive = i
                        Else
                            intIndeterminate = i
                        End If
                    Next
                    ' The entered titre is uppercased, so "nil" also matches, but the spacing must
                    ' match exactly. "1 : 80" picks the indeterminate option and sets ShowRemark,
                    ' while "1:80" falls to Case Else and gives an empty result with flag N.
                    Select Case UCase(txtResult.Text)
                        Case "NIL", "1 : 20", "1 : 30", "1 : 40"
                            Result = TVData.Rows(intNegative).Item(0).ToString : Antibody = TVData.Rows(intNegative).Item(1).ToString
                        Case "1 : 60", "1 : 70", "1 : 80"
                            Result = TVData.Rows(intIndeterminate).Item(0).ToString : Antibody = TVData.Rows(intIndeterminate).Item(1).ToString : ShowRemark = True
                        Case "1 : 120", "1 : 160", "1 : 240", "1 : 320", "1 : 480"
                            Result = TVData.Rows(intPositive).Item(0).ToString : Antibody = TVData.Rows(intPositive).Item(1).ToString
                        Case Else
                            Result = "" : Antibody = "N"
                    End Select

                    dgvTest("TestResult", Counter).Value = Result
                    dgvTest.Rows(Counter).Cells("NA").Value = Antibody

                End If
                ' ShowRemark is only set while a result row is processed in this same pass. The
                ' remark row therefore gets its option only when it comes after such a row in grid
                ' order. Otherwise the block at 127 clears it.
                If ShowRemark AndAlso dgvTest.Item("TestCode", Counter).Value = "remark - w" Then
                    Dim strArr() As String = dgvTest.Item("Tvalue", Counter).Value.ToString.Split(ControlChars.Lf)
                    Dim TVData As New DataTable
                    TVData.Columns.Add("Text", GetType(String))
                    TVData.Columns.Add("Value", GetType(String))
                    For i = 0 To strArr.Length - 1
                        Dim strSplit() As String = strArr(i).Split(ControlChars.Cr)
                        If strSplit.Length > 1 Then
                            TVData.Rows.Add(strSplit(0), strSplit(1))
                        Else
                            TVData.Rows.Add(strSplit(0), "N")
                        End If
                    Next
                    ' The remark always takes the first option line, whatever its text.
                    dgvTest("TestResult", Counter).Value = TVData.Rows(0).Item(0).ToString
                    dgvTest.Rows(Counter).Cells("NA").Value = TVData.Rows(0).Item(1).ToString
                End If

                If ShowRemark = False AndAlso dgvTest.Item("TestCode", Counter).Value = "remark - w" Then
                    dgvTest("TestResult", Counter).Value = ""
                    dgvTest.Rows(Counter).Cells("NA").Value = "N"
                End If
22:
                If ChkTotDLCActive AndAlso dgvTest.Item("TestCode", Counter).Value = "pltismear" Then
                    Dim strArr() As String = dgvTest.Item("Tvalue", Counter).Value.ToString.Split(ControlChars.Lf)
                    Dim TVData As New DataTable
                    TVData.Columns.Add("Text", GetType(String))
                    TVData.Columns.Add("Value", GetType(String))
                    For i = 0 To strArr.Length - 1
                        Dim strSplit() As String = strArr(i).Split(ControlChars.Cr)
                        If strSplit.Length > 1 Then
                            TVData.Rows.Add(strSplit(0), strSplit(1))
                        Else
                            TVData.Rows.Add(strSplit(0), "N")
                        End If
                    Next

                    Dim intAdequate As Integer = -1
                    Dim intDiminished As Integer = -1
                    Dim intModerateDiminished As Integer = -1
                    Dim intMarkedIncreased As Integer = -1
                    Dim intMildIncreased As Integer = -1
                    Dim intMarkedDiminished As Integer = -1
                    Dim intMildDiminished As Integer = -1
                    Dim intIncreased As Integer = -1
                    Dim Restype As String = ""
                    Dim ctypeRes As String = "N"
                    ' The compound phrases are tested before the plain INCREASED and DIMINISHED,
                    ' because "MILD INCREASED" also contains "INCREASED". Any unrecognised option
                    ' counts as adequate, and the last matching line wins.
                    For i = 0 To TVData.Rows.Count - 1
                        If UCase(TVData.Rows(i).Item(0).ToString).Contains("MODERATE DIMINISHED") Then
                            intModerateDiminished = i
                        ElseIf UCase(TVData.Rows(i).Item(0).ToString).Contains("MARKED DIMINISHED") Then
                            intMarkedDiminished = i
                        ElseIf UCase(TVData.Rows(i).Item(0).ToString).Contains("MARKED INCREASED") Then
                            intMarkedIncreased = i
                        ElseIf UCase(TVData.Rows(i).Item(0).ToString).Contains("MILD INCREASED") Then
                            intMildIncreased = i
                        ElseIf UCase(TVData.Rows(i).Item(0).ToString).Contains("MILD DIMINISHED") Then
                            intMildDiminished = i
                        ElseIf UCase(TVData.Rows(i).Item(0).ToString).Contains("INCREASED") Then
                            intIncreased = i
                        ElseIf UCase(TVData.Rows(i).Item(0).ToString).Contains("DIMINISHED") Then
                            intDiminished = i
                        ElseIf UCase(TVData.Rows(i).Item(0).ToString).Contains("ADEQUATE") Then
                            intAdequate = i
                        Else
                            intAdequate = i
                        End If
                    Next
                    ' The count is read from the entered text, because the grid cell of the edited
                    ' row is only written back below the loop.
                    Dim T As Double = Val(txtResult.Text)
                    ' Counts below 10 are multiplied by 100000. For example, 2.5 becomes 250000
                    ' and lands in the adequate band.
                    If T < 10 Then
                        T *= 100000
                    End If
                    ' Worked bands: 24999 is marked diminished, 50000 moderate diminished, 125000
                    ' diminished, 150000 mild diminished, 400000 adequate, 450000 mild increased,
                    ' 500000 increased, and above that marked increased.
                    Select Case T
                        Case Is < 25000 : Restype = TVData.Rows(intMarkedDiminished).Item(0).ToString : ctypeRes = TVData.Rows(intMarkedDiminished).Item(1).ToString
                        Case Is <= 50000 : Restype = TVData.Rows(intModerateDiminished).Item(0).ToString : ctypeRes = TVData.Rows(intModerateDiminished).Item(1).ToString
                        Case Is <= 125000 : Restype = TVData.Rows(intDiminished).Item(0).ToString : ctypeRes = TVData.Rows(intDiminished).Item(1).ToString
                        Case Is <= 150000 : Restype = TVData.Rows(intMildDiminished).Item(0).ToString : ctypeRes = TVData.Rows(intMildDiminished).Item(1).ToString
                        Case Is <= 400000 : Restype = TVData.Rows(intAdequate).Item(0).ToString : ctypeRes = TVData.Rows(intAdequate).Item(1).ToString
                        Case Is <= 450000 : Restype = TVData.Rows(intMildIncreased).Item(0).ToString : ctypeRes = TVData.Rows(intMildIncreased).Item(1).ToString
                        Case Is <= 500000 : Restype = TVData.Rows(intIncreased).Item(0).ToString : ctypeRes = TVData.Rows(intIncreased).Item(1).ToString
                        Case Is > 500000 : Restype = TVData.Rows(intMarkedIncreased).Item(0).ToString : ctypeRes = TVData.Rows(intMarkedIncreased).Item(1).ToString
                        Case Else
                            Restype = "" : ctypeRes = "N"
                    End Select

                    dgvTest("TestResult", Counter).Value = Restype
                    dgvTest.Rows(Counter).Cells("NA").Value = ctypeRes
                End If

                ' Text rows (NORT "T") turn red only when flagged A. Numeric rows turn red outside
                ' the inclusive range: with range 4 to 11, 12 is red and 11 stays black. When
                ' lower equals upper, no range check is made.
                dgvTest("TestResult", Counter).Style.ForeColor = Color.Black
                If dgvTest.Rows(Counter).Cells("NORT").Value = "T" Then
                    If dgvTest.Rows(Counter).Cells("NA").Value = "A" Then dgvTest("TestResult", Counter).Style.ForeColor = Color.Red
                Else
                    If IsNumeric(dgvTest.Item("TestResult", Counter).Value) Then
                        If dgvTest.Item("TLowerRange", Counter).Value <> dgvTest.Item("TUpperRange", Counter).Value Then
                            If Val(dgvTest.Item("TestResult", Counter).Value) < dgvTest.Item("TLowerRange", Counter).Value OrElse Val(dgvTest.Item("TestResult", Counter).Value) > dgvTest.Item("TUpperRange", Counter).Value Then
                                dgvTest("TestResult", Counter).Style.ForeColor = Color.Red
                            End If
                        End If
                    End If
                End If

            End If
        Next Counter

        ' The edited row takes the editor values only after the loop, so any change to txtResult
        ' made inside the loop is what gets stored.
        dgvTest.Item("TestResult", dgvRow).Value = txtResult.Text
        dgvTest.Item("NA", dgvRow).Value = txtNAR
        dgvTest.Item("TestResult2", dgvRow).Value = txtResult2.Text
        ' Cost is stored formatted with N0 through info, which gives no decimal places.
        dgvTest.Item("TestCost", dgvRow).Value = Dbl(txtCost.Text).ToString("N0", info)
        dgvTest.Item("TRemarks", dgvRow).Value = txtRemarksR
        dgvTest.Item("TestResult", dgvRow).Style.ForeColor = Color.Black
        ' For rows that show a unit only with numeric results, TUnit2 is copied when HasNumber
        ' accepts the result. Otherwise the unit is cleared.
        If dgvTest.Item("TUnitIfNumeric", dgvRow).Value = True Then
            If HasNumber(CStr(dgvTest.Item("TestResult", dgvRow).Value)) Then
                dgvTest.Item("Unit", dgvRow).Value = dgvTest.Item("TUnit2", dgvRow).Value
                txtUnitNameR = dgvTest.Item("TUnit2", dgvRow).Value
            Else
                dgvTest.Item("Unit", dgvRow).Value = "" : txtUnitNameR = ""
            End If
        End If
        ' In combo mode the combo text mirrors txtResult, because the option match below reads
        ' cmbResult.Text.
        If TxtOrCmb = "C" Then cmbResult.Text = txtResult.Text


        ' Rows tagged "1" take their abnormal flag from the matching option. Empty or unmatched
        ' text leaves the flag A. A matching option line without a CR gets flag N.
        If dgvTest.Item("Tvalue", dgvRow).Tag = "1" Then
            Dim strArr() As String = dgvTest.Item("Tvalue", dgvRow).Value.ToString.Split(ControlChars.Lf)
            Dim strSplit() As String, ChkValue As Boolean
            ChkValue = True
            For i = 0 To strArr.Length - 1
                strSplit = strArr(i).Split(ControlChars.Cr)
                If Trim(strSplit(0)) = Trim(cmbResult.Text) AndAlso Not Trim(cmbResult.Text) = "" Then
                    ' Only an explicit A flag keeps A. An N flag, any other flag or a missing one
                    ' gives N.
                    If strSplit.Length < 2 OrElse strSplit(1) = "N" Then
                        ChkValue = False
                    ElseIf strSplit(1) = "A" Then
                        ChkValue = True
                    Else
                        ChkValue = False
                    End If
                    Exit For
                End If
            Next
            If ChkValue = True Then
                dgvTest.Rows(dgvRow).Cells("NA").Value = "A"
                txtNAR = "A"
            Else
                dgvTest.Rows(dgvRow).Cells("NA").Value = "N"
                txtNAR = "N"
            End If
        End If

        ' The edited row is coloured by the same rules as the loop, using the NA flag as set just
        ' above. Numeric results are then reformatted with RetValue.
        If dgvTest.Rows(dgvRow).Cells("NORT").Value = "T" Then
            If dgvTest.Rows(dgvRow).Cells("NA").Value = "A" Then dgvTest("TestResult", dgvRow).Style.ForeColor = Color.Red
        Else
            If IsNumeric(dgvTest.Item("TestResult", dgvRow).Value) Then
                If dgvTest.Item("TLowerRange", dgvRow).Value <> dgvTest.Item("TUpperRange", dgvRow).Value Then
                    If Val(dgvTest.Item("TestResult", dgvRow).Value) < dgvTest.Item("TLowerRange", dgvRow).Value OrElse Val(dgvTest.Item("TestResult", dgvRow).Value) > dgvTest.Item("TUpperRange", dgvRow).Value Then
                        dgvTest("TestResult", dgvRow).Style.ForeColor = Color.Red
                    End If
                End If
            End If
            If IsNumeric(dgvTest.Item("TestResult", dgvRow).Value) Then
                dgvTest.Item("TestResult", dgvRow).Value = RetValue(dgvTest("TestResult", dgvRow).Value, dgvTest("TResultInteger", dgvRow).Value, dgvTest("TResultDecimal", dgvRow).Value)
                txtResult.Text = dgvTest.Item("TestResult", dgvRow).Value
            End If
        End If

        ' All editor values are cleared, and cost is reset to "0", so the next row starts empty.
        txtNormalRangeR = ""
        txtResult.Text = ""
        txtNAR = ""
        txtResult2.Text = ""
        txtUnitNameR = ""
        txtCost.Text = "0"
        txtRemarksR = ""
        txtUpperRangeR = ""
        txtLowerRangeR = ""
        txtMinRangeR = ""
        txtMaxRangeR = ""
        cmbResult.DataSource = Nothing
        chkValidation.Checked = False

        ' Charges are recalculated only while RefreshData is set. InsertData clears it after a
        ' successful save.
        If RefreshData Then Call Cal_Charge()

        ' The current cell is reselected so the keystroke sent below moves from it.
        If dgvTest.CurrentRow.Index < dgvTest.Rows.Count Then dgvTest(dgvTest.CurrentCell.ColumnIndex, dgvTest.CurrentRow.Index).Selected = True

        ' On the last row, Down moves focus to the save button instead of wrapping. Up is still
        ' sent as a key, without first focusing the grid.
        If dgvTest.CurrentRow.Index = dgvTest.RowCount - 1 Then
            If UpDown = "Down" Then
                btnSave.Focus()
            Else
                SendKeys.Send("{" & UpDown & "}")
            End If

        Else
            dgvTest.Focus()
            SendKeys.Send("{" & UpDown & "}")
        End If

        ' The editors are hidden again until the next row is edited.
        txtResult.Visible = False : cmbResult.Visible = False : txtCost.Visible = False
    End Sub
    ''' <summary>
    ''' Saves through SavePatient. The Finally block runs on success and on failure, so the command,
    ''' connection and transaction must all be set by then.
    ''' </summary>
    Private Sub InsertData()
        Try
            SavePatient()
            ' RefreshData is cleared only when SavePatient returns without an exception. After a
            ' failure it keeps its value, so AcceptResult keeps calling Cal_Charge.
            RefreshData = False

        Catch ex As Exception
            ' On failure the user sees two message boxes, the first with the exception type and
            ' the second with its full text. The exception is not rethrown, so the caller carries
            ' on.
            Dim ExMsg As String = "An exception of type " + ex.GetType().ToString + " was encountered while attempting to roll back the transaction."
            MsgBox(ExMsg)
            MsgBox("Data Not Inserted " & vbCr & ex.ToString)
        Finally
            CmdCommit.Dispose() : ConCommit.Close() : Trans.Dispose()
        End Try
    End Sub

End Class
