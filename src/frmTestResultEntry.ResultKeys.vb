Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the entry fields that EnterResult loaded for one test row back to TrnTestSub, then
    ''' rebuilds the patient's 'TST' header and item lines in TrnSalePurchase and
    ''' TrnSalePurchaseSub. All statements share one transaction, so a failure in any of them rolls
    ''' back the whole save and the error is shown.
    ''' </summary>
    Private Sub UpdateData()
        Dim i As Integer = 0
        ' State 0 is ConnectionState.Closed, so the connection is opened only when closed. The
        ' Finally block closes it again after every save.
        If ConCommit.State = 0 Then ConCommit.Open()
        Trans = ConCommit.BeginTransaction
        '********* CONNECTION OF DATA COMMAND WITH Trans *********
        CmdCommit = ConCommit.CreateCommand
        ' Every statement below runs through this one command, so binding it to Trans puts all of
        ' them in the same transaction.
        CmdCommit.Transaction = Trans
        CmdCommit.Connection = ConCommit
        Try
            ' When SqlData is set, Result and Result2 are quoted with single quotes and any single
            ' quote inside is doubled, so O'Neil is sent as 'O''Neil'. Validation takes the check
            ' box's CheckState, which is 1 when checked and 0 when not.
            If SqlData Then
                sql = "Update TrnTestSub Set " & "NormalRange='" & Replace(txtNormalRangeR, "'", "''") & "', " & _
                    "LowerRange=" & Dbl(txtLowerRangeR) & ", " & _
                    "UpperRange=" & Dbl(txtUpperRangeR) & ", " & _
                    "UnitName='" & Replace(txtUnitNameR, "'", "''") & "', " & _
                    "Result='" & Replace(txtResult.Text, "'", "''") & "', " & _
                    "NA='" & Replace(txtNAR, "'", "''") & "', " & _
                    "Result2='" & Replace(txtResult2.Text, "'", "''") & "', " & _
                    "Validation=" & chkValidation.CheckState & ", " & _
                    "Cost=" & Dbl(txtCost.Text) & ", " & _
                    "Remarks='" & Replace(txtRemarksR, "'", "''") & "' " & _
                    "Where PatientId=" & txtId.Text & " And CatagoryId = " & txtCatagoryId & " and TestGroupId=" & txtTestGroupId & " and Revision=" & txtRevision & " and TestId= " & txtTestId
            Else
                ' In this branch Result and Result2 go inside double quotes (Chr(34)) and any
                ' double quote is doubled, so 5"x is sent as "5""x". The other text fields keep
                ' single quotes in both branches.
                sql = "Update TrnTestSub Set " & "NormalRange='" & Replace(txtNormalRangeR, "'", "''") & "', " & _
                    "LowerRange=" & Dbl(txtLowerRangeR) & ", " & _
                    "UpperRange=" & Dbl(txtUpperRangeR) & ", " & _
                    "UnitName='" & Replace(txtUnitNameR, "'", "''") & "', " & _
                    "Result=" & Chr(34) & Replace(txtResult.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ", " & _
                    "NA='" & Replace(txtNAR, "'", "''") & "', " & _
                    "Result2=" & Chr(34) & Replace(txtResult2.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ", " & _
                    "Validation=" & chkValidation.CheckState & ", " & _
                    "Cost=" & Dbl(txtCost.Text) & ", " & _
                    "Remarks='" & Replace(txtRemarksR, "'", "''") & "' " & _
                    "Where PatientId=" & txtId.Text & " And CatagoryId = " & txtCatagoryId & " and TestGroupId=" & txtTestGroupId & " and Revision=" & txtRevision & " and TestId= " & txtTestId
            End If
            ' The five keys from the row pick a single TrnTestSub row. If none matches, i is 0 and
            ' no error is raised.
            CmdCommit.CommandText = sql
            i = CmdCommit.ExecuteNonQuery()
            ' A patient id of "New" skips the entry stamp and the user log, as in
            ' UpdateFromFormula.
            If txtId.Text = "New" Then
            Else
                CmdCommit.CommandText = "Update MstPatient Set " & "RUserId=" & UserCode & "," & "REntryTime=Now()" & " Where PatientId = " & txtId.Text
                i = CmdCommit.ExecuteNonQuery()

                CmdCommit.CommandText = "Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) " & "Values ('Report'," & txtId.Text & "," & UserCode & ",'E',NOW())"
                i = CmdCommit.ExecuteNonQuery()
            End If

            ' The header is deleted and then inserted again with only EntType, EntNo and Sr 1. The
            ' Update after the insert fills in the remaining columns.
            CmdCommit.CommandText = " Delete From TrnSalePurchase Where EntType='TST' And EntNo=" & Val(txtId.Text)
            i = CmdCommit.ExecuteNonQuery()

            CmdCommit.CommandText = " insert into TrnSalePurchase" & " (EntType,EntNo,Sr) Values('TST'," & EntNo & ",1)"
            i = CmdCommit.ExecuteNonQuery()

            ' Both the bill and challan dates take dtpDate in yyyy/MM/dd form, and both numbers
            ' take the case number. Every quantity, tax, percentage, amount, round off and net
            ' column is set to 0 and every operator to '*', so the header carries no money.
            CmdCommit.CommandText = " Update TrnSalePurchase Set " & " BillDate='" & Format(dtpDate.Value, "yyyy/MM/dd") & "'," & " BillNo='" & Replace(cmbCaseNo.Text, "'", "''") & "'," & " ChallanDate='" & Format(dtpDate.Value, "yyyy/MM/dd") & "'," & " ChallanNo='" & Replace(cmbCaseNo.Text, "'", "''") & "'," & _
                                    " BookId = " & txtId.Text & "," & _
                                    " PartyId = " & txtId.Text & "," & _
                                    " TotalQuantity= " & 0 & "," & _
                                    " TotalPieces=" & 0 & "," & _
                                    " GrossAmount=" & Dbl(0) & "," & _
                                    " TaxId01 =" & 0 & "," & _
                                    " TaxId02 =" & 0 & "," & _
                                    " TaxId03 =" & 0 & "," & _
                                    " TaxId04 =" & 0 & "," & _
                                    " TaxId05 =" & 0 & "," & _
                                    " TaxId06 =" & 0 & "," & _
                                    " TaxId07 =" & 0 & "," & _
                                    " TaxId08 =" & 0 & "," & _
                                    " TaxId09 =" & 0 & "," & _
                                    " TaxId10 =" & 0 & "," & _
                                    " Operator01 ='*', Operator02 ='*', Operator03 ='*', Operator04 ='*', Operator05 ='*', Operator06 ='*', Operator07 ='*', Operator08 ='*', Operator09 ='*', Operator10 ='*'," & _
                                    " Percentage01 =" & 0 & "," & _
                                    " Percentage02 =" & 0 & "," & _
                                    " Percentage03 =" & 0 & "," & _
                                    " Percentage04 =" & 0 & "," & _
                                    " Percentage05 =" & 0 & "," & _
                                    " Percentage06 =" & 0 & "," & _
                                    " Percentage07 =" & 0 & "," & _
                                    " Percentage08 =" & 0 & "," & _
                                    " Percentage09 =" & 0 & "," & _
                                    " Percentage10 =" & 0 & "," & _
                                    " Amount01= " & 0 & "," & _
                                    " Amount02= " & 0 & "," & _
                                    " Amount03= " & 0 & "," & _
                                    " Amount04= " & 0 & "," & _
                                    " Amount05= " & 0 & "," & _
                                    " Amount06= " & 0 & "," & _
                                    " Amount07= " & 0 & "," & _
                                    " Amount08= " & 0 & "," & _
                                    " Amount09= " & 0 & "," & _
                                    " Amount10= " & 0 & "," & _
                                    " RoundOff= " & 0 & "," & _
                                    " NetAmount= " & 0 & "," & _
                                    " Remarks='', AcountEffect =0" & _
                                    " Where EntType = 'TST' And EntNo=" & txtId.Text & " And Sr=1"
            i = CmdCommit.ExecuteNonQuery()

            ' Numeric tests (NORT "N") look up their item settings under the kit name 'Numeric'.
            ' Other tests use the current row's result text, so a text result such as Positive
            ' selects the settings stored for Positive. This lookup reads the grid's current row,
            ' not dgvRow.
            If dgvTest.CurrentRow.Cells("NORT").Value = "N" Then
                sql = "Select * From MstItemSetting" & " Where" & " TestId= " & dgvTest.CurrentRow.Cells("TestId").Value & " and KitName='Numeric'"
            Else
                sql = "Select * From MstItemSetting" & " Where" & " TestId= " & dgvTest.CurrentRow.Cells("TestId").Value & " and KitName='" & Replace(Convert.ToString(dgvTest.CurrentRow.Cells("TestResult").Value), "'", "''") & "'"
            End If

            rd = ExecuteReader(sql)
            Dim k As Integer = 0
            ' Each MstItemSetting row found gives one delete and one insert into
            ' TrnSalePurchaseSub. Quantity comes from the setting; Pieces, Rate and Amount are 0,
            ' Operator is '-' and RatePer is 'Q'.
            While rd.Read()
                CmdCommit.CommandText = "Delete From TrnSalePurchaseSub" & " Where" & " EntType='TST' And EntNo=" & Val(txtId.Text) & " And TestId= " & dgvTest.Rows(k).Cells("TestId").Value
                i = CmdCommit.ExecuteNonQuery()
                CmdCommit.CommandText = "insert into TrnSalePurchaseSub" & " (EntType,EntNo,Sr,BillDate,BillNo,ChallanDate,ChallanNO,BookId,PartyId,Operator,ItemId,ItemDescription,Unit,Pieces,Quantity,Rate,RatePer,Amount,TestId)" & " Values ('TST'," & txtId.Text & "," & k + 1 & ","
                CmdCommit.CommandText &= "'" & Format(dtpDate.Value, "yyyy/MM/dd") & "','" & Replace(txtLabNo.Text, "'", "''") & "'," & "'" & Format(dtpDate.Value, "yyyy/MM/dd") & "','" & Replace(txtLabNo.Text, "'", "''") & "'," & txtId.Text & "," & txtId.Text & "," & "'-'," & rd.Item("ItemId") & "," & "''," & "''," & 0 & "," & Dbl(rd.Item("Quantity")) & "," & 0 & "," & "'Q'," & Dbl(0) & "," & dgvTest.Rows(k).Cells("TestId").Value & ")"
                i = CmdCommit.ExecuteNonQuery()
            End While
            rd.Close()
            Trans.Commit()
        Catch ex As Exception
            ' A rollback is tried only while Trans still has a connection. If the rollback itself
            ' fails, its own message appears before the main error message.
            Try
                If Trans.Connection IsNot Nothing Then
                    Trans.Rollback()
                End If
            Catch roll As Exception
                If Trans.Connection IsNot Nothing Then
                    MsgBox("An exception of type " & roll.GetType().ToString() & " was encountered while attempting to roll back the transaction.")
                End If
            End Try

            MsgBox("Data Not Inserted " & Chr(13) & ex.ToString)
        Finally
            ' Because the connection is closed here, the next save or range lookup opens it again.
            CmdCommit.Dispose()
            ConCommit.Close()
            Trans.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Records the text present on entry, so txtResult_KeyDown can tell whether the result was
    ''' changed. The colour shows whether the entry is typed (TxtOrCmb "T") or chosen from the list.
    ''' </summary>
    Private Sub txtResult_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtResult.GotFocus, txtResult2.GotFocus
        PreviousResult = txtResult.Text
        If TxtOrCmb = "T" Then
            txtResult.BackColor = Color.FromArgb(255, 192, 255)
        Else
            txtResult.BackColor = Color.FromArgb(192, 255, 192)
        End If
        ' sender is late-bound, so SelectAll acts on whichever of the two boxes got focus.
        ' PreviousResult and the colour always come from txtResult.
        sender.SelectAll()
    End Sub

    ''' <summary>
    ''' Serves both the text box and the result list; the two are told apart by sender.NAME. Any
    ''' exception here is shown in a message box and the key is otherwise dropped.
    ''' </summary>
    Private Sub txtResult_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtResult.KeyDown, cmbResult.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' Escape in the text box moves to Save. In the list it returns to the text box
                ' with the grid cell's value and hides the list.
                If sender.NAME = "txtResult" Then btnSave.Focus() : Exit Sub
                txtResult.Focus()
                txtResult.Text = dgvTest.CurrentCell.Value
                txtResult.Visible = True
                cmbResult.Visible = False
                GoTo 123
            ElseIf e.Modifiers = Keys.Alt AndAlso e.KeyCode = Keys.Up Then
                e.Handled = True
                dgvTest.Focus()
                If dgvTest.CurrentRow.Index > 0 Then
                    dgvTest.CurrentCell = dgvTest.Item(dgvTest.CurrentCell.ColumnIndex, dgvTest.CurrentRow.Index - 1)
                End If
            ElseIf e.Modifiers = Keys.Alt AndAlso e.KeyCode = Keys.Down Then
                e.Handled = True
                dgvTest.Focus()
                If dgvTest.CurrentRow.Index < dgvTest.Rows.Count - 1 Then
                    dgvTest.CurrentCell = dgvTest.Item(dgvTest.CurrentCell.ColumnIndex, dgvTest.CurrentRow.Index + 1)
                End If
            ElseIf e.KeyCode = Keys.Tab Or e.KeyCode = Keys.F2 Then
                e.Handled = True
                dgvCatagory.Focus()
                Exit Sub
            ElseIf e.KeyCode = Keys.F5 Then
                ' F5 opens FrmTestMaster on this row's test. The form is shown only when the right
                ' from Get_Right contains "F"; otherwise Deny is called. Tag is set to "Help" in
                ' both cases.
                With FrmTestMaster
                    .MdiParent = mdiParent1
                    .AccessibleDescription = Get_Right(UserCode, 1101)
                    .AccessibleName = dgvTest.Item("TestId", dgvRow).Value
                    .StartPosition = FormStartPosition.CenterScreen
                    If .AccessibleDescription.Contains("F") Then
                        .Show()
                    Else
                        Deny()
                    End If
                    .Tag = "Help"
                End With
            ElseIf (e.KeyCode = Keys.Return OrElse ((e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up) AndAlso sender.NAME = "txtResult")) Then
                ' An unchanged result only moves the cursor. On Down or Enter, the cell and the
                ' text box first take cmbResult.Text, then the grid moves through SendKeys; on the
                ' last row the cursor goes to Save instead.
                If txtResult.Text = PreviousResult Then
                    If (e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Return) Then
                        If dgvTest.CurrentRow.Index = dgvTest.RowCount - 1 Then
                            btnSave.Focus()
                        Else
                            dgvTest.CurrentCell.Value = cmbResult.Text
                            txtResult.Text = cmbResult.Text
                            dgvTest.Focus()
                            SendKeys.Send("{Down}")
                        End If
                    End If
                    If e.KeyCode = Keys.Up Then
                        dgvTest.Focus()
                        SendKeys.Send("{Up}")
                    End If
                Else
                    ' A choice from the list copies its display text into the result and its
                    ' SelectedValue into the NA field.
                    If sender.NAME = "cmbResult" Then
                        txtResult.Text = cmbResult.Text
                        txtNAR = cmbResult.SelectedValue
                    End If
                    ' Rslt receives the result as "[code]=value". For code HB and result 12.5 this
                    ' is "[HB]=12.5". Text that is not numeric is sent as 0.
                    If IsNumeric(txtResult.Text) Then
                        Rslt.ExecuteStatement("[" & dgvTest.Item("TestCode", dgvRow).Value & "]=" & IIf(txtResult.Text = "", 0, txtResult.Text))
                    Else
                        Rslt.ExecuteStatement("[" & dgvTest.Item("TestCode", dgvRow).Value & "]=" & 0)
                    End If
                    ' When the row's own Formula contains its bracketed test code, the entered
                    ' value is also copied to TestResult2 and to txtResult2.
                    If dgvTest.Item("Formula", dgvRow).Value IsNot Nothing Then
                        If IsDBNull(dgvTest.Item("Formula", dgvRow).Value) = False AndAlso dgvTest.Item("Formula", dgvRow).Value.CONTAINS("[" & dgvTest.Item("TestCode", dgvRow).Value & "]") Then
                            dgvTest.Item("TestResult2", dgvRow).Value = txtResult.Text
                            txtResult2.Text = txtResult.Text
                        End If
                    End If
                    ' With validation on, a result outside the minimum and maximum shows those
                    ' limits. For a minimum of 0, a maximum of 20 and a result of 25, the message
                    ' appears. Only when the TValidation cell's Tag is "1" does the cursor stay in
                    ' the box and AcceptResult is skipped.
                    If (chkValidation.Checked) AndAlso txtResult.Text <> "" Then
                        If Dbl(txtResult.Text) < Dbl(txtMinRangeR) OrElse Dbl(txtResult.Text) > Dbl(txtMaxRangeR) Then
                            If dgvTest.Item("TValidation", dgvRow).Tag <> "1" Then
                                MsgBox("Check Minimum Value : " & Trim(txtMinRangeR) & " and Maximum Value : " & Trim(txtMaxRangeR))
                            Else
                                MsgBox("Check Minimum Value : " & Trim(txtMinRangeR) & " and Maximum Value : " & Trim(txtMaxRangeR))
                                txtResult.Focus()
                                Exit Sub
                            End If
                        End If
                    End If
                    ' AcceptResult is told which way to move: "Up" only for the Up key, "Down" for
                    ' Enter and Down.
                    Dim str As String = "Down"
                    If e.KeyCode = Keys.Up Then str = "Up"
                    AcceptResult(str)
                End If
            ElseIf sender.NAME = "txtResult" Then
                If e.KeyCode = Keys.Down Then
                    dgvTest.Focus()
                    SendKeys.Send("{Down}")
                End If
                If e.KeyCode = Keys.Up Then
                    dgvTest.Focus()
                    SendKeys.Send("{Up}")
                End If
            End If
123:
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub txtCost_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCost.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' "N0" drops the decimals, so 1234.6 is stored in the cell as 1235, with the group
            ' separator that info supplies. Up and Down only move the grid and do not store the
            ' cost.
            dgvTest.Item("TestCost", dgvRow).Value = Dbl(txtCost.Text).ToString("N0", info)
            AcceptResult("Down")
        End If
        If e.KeyCode = Keys.Down Then
            dgvTest.Focus()
            SendKeys.Send("{Down}")
        End If
        If e.KeyCode = Keys.Up Then
            dgvTest.Focus()
            SendKeys.Send("{Up}")
        End If
    End Sub

End Class
