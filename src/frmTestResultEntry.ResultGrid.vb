' Drives the test grid on the result entry form: grid events open an entry box over a cell, track
' which row is being edited, and flag unsaved changes. EnterResult copies a row into the form's
' fields and shows txtCost or txtResult over the cell through PlaceBox. TestFocus, double clicks,
' the Enter key and changes of current cell all lead into EnterResult. Double clicking a heading
' row expands or collapses the rows of its category. Normal_Range reads a test's master ranges and
' picks the male, female or common set by test type, patient gender and age. UpdateFromFormula
' writes one row back in a single transaction, with AddParameter building its parameters.
Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' A change counts as unsaved only once ResultFormLoaded is set, so values filled in while the
    ''' form loads do not raise the save prompt.
    ''' </summary>
    Private Sub dgvTest_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTest.CellValueChanged
        If ResultFormLoaded = True Then
            AskForResultSave = True
        End If
    End Sub


    Private Sub dgvTest_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTest.CurrentCellChanged
        ' While a total check is active, moving to a row whose trimmed TestCode, in square
        ' brackets, is listed in TotalDlcCode passes without action. Moving to any other row needs
        ' the total to be exactly 100 or 0, which ends the check and resets the total. Otherwise a
        ' message is shown and entry stops. For example, a total of 95 and a move to an unlisted
        ' test shows the message.
        If TotalDlcActive = True AndAlso Not dgvTest.CurrentCell Is Nothing Then
            If TotalDlcCode.Contains("[" & dgvTest("TestCode", dgvTest.CurrentRow.Index).Value.ToString.Trim & "]") = True Then
            ElseIf TotalDlc = 100 OrElse TotalDlc = 0 Then
                TotalDlcActive = False
                TotalDlc = 0
            Else
                MsgBox("Check DIFFERENTIAL LEUCOCYTES COUNT Total")
                Exit Sub
            End If
        End If
        ' Entry opens only when the grid itself has focus, so current-cell changes made while
        ' focus is elsewhere do not pop up the box.
        If dgvTest.Focused = True Then
            Try
                If dgvTest.RowCount > 0 Then

                    ' The heading is set before the skips below, so sub group, blank and unprinted
                    ' rows still name their category.
                    btnCatagoryName.Text = CType(dgvTest.CurrentRow.Cells("CatagoryName").Value, String)
                    ' Sub group headings, rows whose TestName starts with BLANK LINE (first ten
                    ' characters, case ignored) and rows marked not to print never open entry.
                    If dgvTest.CurrentRow.Cells("IsSubGroup").Value = "Y" Then Exit Sub
                    If Microsoft.VisualBasic.Left(UCase(dgvTest.CurrentRow.Cells("TestName").Value), 10) = "BLANK LINE" Then Exit Sub
                    If dgvTest.CurrentRow.Cells("PrintInReport").Value Is Nothing = False AndAlso dgvTest.CurrentRow.Cells("PrintInReport").Value = False Then Exit Sub
                    ' A row with TestId 0 opens entry only when txtCost.Tag is "G" and the current
                    ' column is TestCost. Any other row that passed the checks above opens entry.
                    If dgvTest.CurrentRow.Cells("TestId").Value = 0 Then
                        If txtCostOn.Tag = "G" AndAlso dgvTest.Columns(dgvTest.CurrentCell.ColumnIndex).Name = "TestCost" Then EnterResult()
                    Else
                        EnterResult()
                    End If

                End If
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Toggles a category open or shut. The PlusMinus cell's Tag holds the state, "+" for collapsed
    ''' and "-" for expanded, and its Value shows the matching marker.
    ''' </summary>
    Private Sub dgvTest_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTest.DoubleClick
        If dgvTest.RowCount <= 0 Then Exit Sub
        If IsDBNull(dgvTest.CurrentRow.Cells("CatagoryId").Value) = True Then Exit Sub
        Dim i As Integer
        ' Despite its name, RowIndex holds the category id. Both loops below walk down from the
        ' current row and stop at the first row of another category, so they only touch the
        ' unbroken run of rows below it.
        Dim RowIndex As Integer = dgvTest.CurrentRow.Cells("CatagoryId").Value
        If dgvTest.CurrentRow.Cells("PlusMinus").Tag = "+" Then
            dgvTest.CurrentRow.Cells("PlusMinus").Value = "[-]"
            dgvTest.CurrentRow.Cells("PlusMinus").Tag = "-"
            ' Expanding makes every row in the run visible, the current row included.
            For i = dgvTest.CurrentRow.Index To dgvTest.RowCount - 1
                If dgvTest.Rows(i).Cells("CatagoryId").Value <> RowIndex Then Exit For
                dgvTest.Rows(i).Visible = True
            Next
        ElseIf dgvTest.CurrentRow.Cells("PlusMinus").Tag = "-" Then
            dgvTest.CurrentRow.Cells("PlusMinus").Value = "[+]"
            dgvTest.CurrentRow.Cells("PlusMinus").Tag = "+"
            For i = dgvTest.CurrentRow.Index To dgvTest.RowCount - 1
                ' Collapsing skips the current row so the heading stays visible. Rows are hidden
                ' only when HideTest is set; otherwise only the marker changes.
                If i = dgvTest.CurrentRow.Index Then GoTo NextRecord
                If dgvTest.Rows(i).Cells("CatagoryId").Value <> RowIndex Then Exit For
                If HideTest = True Then dgvTest.Rows(i).Visible = False
NextRecord:
            Next
        End If
        ' Entry then opens for the current row. On a heading row, EnterResult leaves at once
        ' unless the current column is TestCost.
        EnterResult()
    End Sub

    ''' <summary>
    ''' Opens the entry box over the current row of the test grid: txtCost over the Cost cell when
    ''' that is the current column, otherwise txtResult over the Result cell. The row's result,
    ''' range, unit, remarks, keys and digit settings go into the fields that AcceptResult,
    ''' UpdateData and MaxLength work from. A text test with a list of values (Tvalue) is entered
    ''' through the cmbResult list (TxtOrCmb "C").
    ''' </summary>
    Private Sub EnterResult()
        If dgvTest.CurrentCell Is Nothing Then Exit Sub
        ' A heading row (no test) takes only a cost, as in CurrentCellChanged.
        If Val(dgvTest.CurrentRow.Cells("TestId").Value & "") = 0 AndAlso dgvTest.Columns(dgvTest.CurrentCell.ColumnIndex).Name <> "TestCost" Then Exit Sub
        ' dgvRow keeps the edited row so that PlaceBox and the later save code work on it even if
        ' the grid's current row moves.
        dgvRow = dgvTest.CurrentRow.Index
        ' All three boxes are hidden first, so that only the box chosen below ends up showing.
        txtResult.Visible = False : cmbResult.Visible = False : txtCost.Visible = False
        With dgvTest.Rows(dgvRow)
            ' Appending "" turns a Nothing or DBNull cell into an empty string instead of failing.
            txtResult.Text = .Cells("TestResult").Value & ""
            txtResult2.Text = .Cells("TestResult2").Value & ""
            txtNAR = .Cells("NA").Value & ""
            txtNormalRangeR = .Cells("TestRange").Value & ""
            txtUnitNameR = .Cells("Unit").Value & ""
            txtRemarksR = .Cells("TRemarks").Value & ""
            txtLowerRangeR = .Cells("TLowerRange").Value & ""
            txtUpperRangeR = .Cells("TUpperRange").Value & ""
            txtMinRangeR = .Cells("TMinRange").Value & ""
            txtMaxRangeR = .Cells("TMaxRange").Value & ""
            txtCatagoryId = .Cells("CatagoryId").Value & ""
            txtTestGroupId = .Cells("TestGroupId").Value & ""
            txtRevision = .Cells("Revision").Value & ""
            txtTestId = .Cells("TestId").Value & ""
            txtCost.Text = Dbl(.Cells("TestCost").Value)
            ' TValidation is compared as text, so only a cell whose text is exactly "True" checks
            ' the box.
            chkValidation.Checked = (.Cells("TValidation").Value & "" = "True")
            ' AccessibleDescription and Tag carry the decimal and integer digit counts for the
            ' result. Val turns a blank cell into 0.
            txtResult.AccessibleDescription = Val(.Cells("TResultDecimal").Value & "")
            txtResult.Tag = Val(.Cells("TResultInteger").Value & "")
            ' NORT "T" with a non-empty Tvalue gives "C", the list entry. Any other NORT, or an
            ' empty Tvalue, gives "T", typed entry.
            TxtOrCmb = IIf(.Cells("NORT").Value & "" = "T" AndAlso .Cells("Tvalue").Value & "" <> "", "C", "T")
        End With
        ' The box follows the current column: TestCost opens txtCost, and every other column opens
        ' txtResult.
        Dim Box As TextBox = IIf(dgvTest.Columns(dgvTest.CurrentCell.ColumnIndex).Name = "TestCost", txtCost, txtResult)
        PlaceBox(Box)
        Box.Visible = True
        Box.Focus()
    End Sub

    ''' <summary>
    ''' Lays the entry box over its cell (Cost for txtCost, Result for txtResult) of row dgvRow. The
    ''' cell rectangle is relative to the grid, so the grid's own position is added.
    ''' </summary>
    Private Sub PlaceBox(ByVal Box As TextBox)
        ' With cutOverflow False, a partly scrolled cell still gives its full rectangle. A cell
        ' out of view gives an empty rectangle, which puts the box at the grid's corner with zero
        ' width.
        Dim Cell As Rectangle = dgvTest.GetCellDisplayRectangle(dgvTest.Columns(IIf(Box Is txtCost, "TestCost", "TestResult")).Index, dgvRow, False)
        Box.Location = New Point(Cell.Left + dgvTest.Left, Cell.Top + dgvTest.Top)
        Box.Width = Cell.Width
        Box.BringToFront()
    End Sub

    ''' <summary>
    ''' Opens result entry on the first test at or after grid row r, passing over profile and group
    ''' headings, sub group headings and hidden rows. F2 passes a profile's RowNo, which is the row
    ''' just below its heading.
    ''' </summary>
    Private Sub TestFocus(ByVal r As Integer)
        ' Example: with headings at rows 3 and 4 and a test at row 5, r = 3 stops at 5. If no test
        ' remains below r, nothing happens.
        Do While r < dgvTest.RowCount
            If Val(dgvTest("TestId", r).Value & "") > 0 AndAlso dgvTest("IsSubGroup", r).Value & "" <> "Y" AndAlso dgvTest.Rows(r).Visible Then Exit Do
            r += 1
        Loop
        If r >= dgvTest.RowCount Then Exit Sub
        ' Once the grid has focus, setting CurrentCell also runs the CurrentCellChanged handler
        ' with its own checks, and EnterResult is then called directly as well.
        dgvTest.Focus()
        dgvTest.CurrentCell = dgvTest("TestResult", r)
        EnterResult()
    End Sub

    Private Sub dgvTest_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTest.GotFocus
        ' The heading above the grid names the profile of the current test.
        If dgvTest.CurrentRow IsNot Nothing Then btnCatagoryName.Text = dgvTest.CurrentRow.Cells("CatagoryName").Value & ""
    End Sub

    Private Sub dgvTest_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvTest.KeyDown
        ' Enter opens the current test for entry. Escape, which the form leaves to the grid, goes on
        ' to Save.
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops the grid from moving down a row, so the box opens on
            ' the row the user was on.
            e.Handled = True
            EnterResult()
        ElseIf e.KeyCode = Keys.Escape Then
            btnSave.Focus()
        End If
    End Sub

    Private Sub dgvTest_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgvTest.Scroll
        ' An open entry box, with its frame, follows its cell while the grid scrolls.
        If txtResult.Visible Then PlaceBox(txtResult) : txtResult_VisibleChanged(sender, e)
        If txtCost.Visible Then PlaceBox(txtCost)
    End Sub

    Private Sub dgvTest_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvTest.RowsRemoved
        ' Removing rows moves the profile headings, so the profile grid's RowNo is worked out again.
        If LoadingData = False Then RefreshRow()
    End Sub

    ''' <summary>
    ''' Looks up the master record of test Tid and fills the shared range fields. Allow tells
    ''' whether the test applies to this patient by gender and age. If no record is found, Allow
    ''' stays True and every range field keeps its previous value.
    ''' </summary>
    Sub Normal_Range(ByVal Tid As Integer, ByVal MFC As String)
        sql = "Select TestFor,AgeRange,AgeFrom,AgeTo,DefaultValue,Cost,Remarks,TextRange,DefaultValuePaste,GoToNext, " _
             & "CNormalRange,CLowerRange,CUpperRange,CMinRange,CMaxRange,CValidation, " _
             & "MNormalRange,MLowerRange,MUpperRange,MMinRange,MMaxRange,MValidation, " _
             & "FNormalRange,FLowerRange,FUpperRange,FMinRange,FMaxRange,FValidation " _
             & "From MstTest Where TestId=" & Tid
        CmdCommit = ConCommit.CreateCommand
        ' The shared connection is opened only when closed. The Finally block closes only the
        ' reader and leaves the connection open.
        CmdCommit.CommandText = sql : CmdCommit.Connection = ConCommit : If ConCommit.State = ConnectionState.Closed Then ConCommit.Open()

        RangeDr = CmdCommit.ExecuteReader
        Try
        Allow = True

        If RangeDr.Read = True Then

            ' A null TestFor rules the test out. "B" and "C" suit any gender, while "M" and "F"
            ' need the matching cmbGender text.
            If IsNothing(RangeDr.Item("TestFor")) OrElse IsDBNull(RangeDr.Item("TestFor")) Then
                Allow = False
            Else
                Select Case RangeDr.Item("TestFor")
                    Case "B"
                    Case "C"
                    Case "M" : If cmbGender.Text <> "Male" Then Allow = False
                    Case "F" : If cmbGender.Text <> "Female" Then Allow = False
                End Select
            End If

            ' The age limits are inclusive. With AgeFrom 1 and AgeTo 12, age 12 passes and 13
            ' fails. Non-numeric age text counts as 0.
            If Allow = True AndAlso CType(RangeDr("AgeRange"), Boolean) = True Then
                If Val(txtAge.Text) >= RangeDr("AgeFrom") AndAlso Val(txtAge.Text) <= RangeDr("AgeTo") Then
                    Allow = True
                Else
                    Allow = False
                End If
            End If

            If Allow = True Then
                ' The default value, cost and remarks are taken only when inserting or adding a
                ' profile, so editing an existing report keeps its own values.
                If lblmode.Text = "INS" OrElse AddNewProfile = True Then
                    If RangeDr("DefaultValuePaste") = True Then
                        DefaultValue = RangeDr("DefaultValue").ToString
                    Else
                        DefaultValue = ""
                    End If

                    Cost = CType(RangeDr("Cost"), Double)
                    Remarks = RangeDr("Remarks").ToString
                End If

                ' A non-empty TextRange wins over the numeric ranges: the limits become 0 and
                ' validation is turned off.
                If RangeDr.Item("TextRange").ToString <> "" Then
                    NormalRange = (RangeDr.Item("TextRange").ToString)
                    LowerRange = (0)
                    UpperRange = (0)
                    MinRange = (0)
                    MaxRange = (0)
                    Validation = (False)
                Else
                    Select Case RangeDr.Item("TestFor")
                        Case "C"
                            NormalRange = (RangeDr.Item("CNormalRange").ToString)
                            LowerRange = CType(RangeDr.Item("CLowerRange"), Double)
                            UpperRange = CType(RangeDr.Item("CUpperRange"), Double)
                            MinRange = CType(RangeDr.Item("CMinRange"), Double)
                            MaxRange = CType(RangeDr.Item("CMaxRange"), Double)
                            Validation = (CType(RangeDr.Item("CValidation"), Boolean))

                        Case "M"
                            NormalRange = (RangeDr.Item("MNormalRange").ToString)
                            LowerRange = CType(RangeDr.Item("MLowerRange"), Double)
                            UpperRange = CType(RangeDr.Item("MUpperRange"), Double)
                            MinRange = CType(RangeDr.Item("MMinRange"), Double)
                            MaxRange = CType(RangeDr.Item("MMaxRange"), Double)
                            Validation = (CType(RangeDr.Item("MValidation"), Boolean))
                        Case "F"
                            NormalRange = (RangeDr.Item("FNormalRange").ToString)
                            LowerRange = CType(RangeDr.Item("FLowerRange"), Double)
                            UpperRange = CType(RangeDr.Item("FUpperRange"), Double)
                            MinRange = CType(RangeDr.Item("FMinRange"), Double)
                            MaxRange = CType(RangeDr.Item("FMaxRange"), Double)
                            Validation = (CType(RangeDr.Item("FValidation"), Boolean))
                        Case "B"
                            ' With a gender other than Male or Female, or a TestFor outside C, M,
                            ' F and B, no branch runs and the range fields keep their earlier
                            ' values.
                            Select Case cmbGender.Text
                                Case "Male"
                                    NormalRange = (RangeDr.Item("MNormalRange").ToString)
                                    LowerRange = CType(RangeDr.Item("MLowerRange"), Double)
                                    UpperRange = CType(RangeDr.Item("MUpperRange"), Double)
                                    MinRange = CType(RangeDr.Item("MMinRange"), Double)
                                    MaxRange = CType(RangeDr.Item("MMaxRange"), Double)
                                    Validation = (CType(RangeDr.Item("MValidation"), Boolean))
                                Case "Female"
                                    NormalRange = (RangeDr.Item("FNormalRange").ToString)
                                    LowerRange = CType(RangeDr.Item("FLowerRange"), Double)
                                    UpperRange = CType(RangeDr.Item("FUpperRange"), Double)
                                    MinRange = CType(RangeDr.Item("FMinRange"), Double)
                                    MaxRange = CType(RangeDr.Item("FMaxRange"), Double)
                                    Validation = (CType(RangeDr.Item("FValidation"), Boolean))
                            End Select
                    End Select
                End If
                ' The chosen values are also copied to the second set of range fields.
                N_Range = NormalRange
                L_Range = LowerRange
                U_Range = UpperRange
                MIN_Range = MinRange
                Max_Range = MaxRange
                R_Validation = Validation
            End If
        End If
        Finally
            ' The reader is closed even when a cast above fails, which frees the connection for
            ' the next command.
            RangeDr.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes grid row r's range, unit, result, NA and validation back to TrnTestSub under the
    ''' row's key. For a saved patient (txtId not "New"), it also stamps the patient with the user
    ''' and time and adds a log entry.
    ''' </summary>
    Private Sub UpdateFromFormula(ByVal r As Integer)
        Dim a As Integer = 0
        If ConCommit.State = ConnectionState.Closed Then ConCommit.Open()
        Trans = ConCommit.BeginTransaction()
        CmdCommit = ConCommit.CreateCommand : CmdCommit.Transaction = Trans : CmdCommit.Connection = ConCommit
        Try
            Dim ValidationValue As Object
            If SqlData = True Then
                ' When SqlData is set, validation goes out as 1 or 0; otherwise the raw cell value
                ' is sent.
                ValidationValue = IIf(CType(dgvTest("TValidation", r).Value, Boolean) = True, 1, 0)
            Else
                ValidationValue = dgvTest("TValidation", r).Value
            End If
            sql = "Update TrnTestSub Set NormalRange=@NormalRange," _
                 & " LowerRange=@LowerRange," _
                 & " UpperRange=@UpperRange," _
                 & " UnitName=@UnitName," _
                 & " Result=@Result," _
                 & " NA=@NA," _
                 & " Validation=@Validation" _
                 & " Where PatientId=@PatientId And CatagoryId = @CatagoryId" _
                 & " and TestGroupId=@TestGroupId and Revision=@Revision and TestId= @TestId"
            CmdCommit.CommandText = sql
            CmdCommit.Parameters.Clear()
            AddParameter(CmdCommit, "@NormalRange", Convert.ToString(dgvTest("TestRange", r).Value))
            AddParameter(CmdCommit, "@LowerRange", Dbl(CType(dgvTest("TLowerRange", r).Value, String)))
            AddParameter(CmdCommit, "@UpperRange", Dbl(CType(dgvTest("TUpperRange", r).Value, String)))
            AddParameter(CmdCommit, "@UnitName", Convert.ToString(dgvTest("Unit", r).Value))
            AddParameter(CmdCommit, "@Result", Convert.ToString(dgvTest("TestResult", r).Value))
            AddParameter(CmdCommit, "@NA", Convert.ToString(dgvTest("NA", r).Value))
            AddParameter(CmdCommit, "@Validation", ValidationValue)
            AddParameter(CmdCommit, "@PatientId", txtId.Text)
            AddParameter(CmdCommit, "@CatagoryId", dgvTest("CatagoryId", r).Value)
            AddParameter(CmdCommit, "@TestGroupId", dgvTest("TestGroupId", r).Value)
            AddParameter(CmdCommit, "@Revision", dgvTest("Revision", r).Value)
            AddParameter(CmdCommit, "@TestId", dgvTest("TestId", r).Value)
            a = CmdCommit.ExecuteNonQuery
            If txtId.Text <> "New" Then
                ' UserCode is placed in the SQL text itself, and Now() is evaluated by the
                ' database, not the client.
                CmdCommit.CommandText = "Update MstPatient Set RUserId=" & UserCode & ",REntryTime=Now() Where PatientId=@PatientId"
                CmdCommit.Parameters.Clear()
                AddParameter(CmdCommit, "@PatientId", txtId.Text)
                a = CmdCommit.ExecuteNonQuery
                CmdCommit.CommandText = "Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) Values ('Report',@PatientId," & UserCode & ",'E',NOW())"
                CmdCommit.Parameters.Clear()
                AddParameter(CmdCommit, "@PatientId", txtId.Text)
                a = CmdCommit.ExecuteNonQuery
            End If
            ' Commit comes only after every statement has run, so a failure in any of them rolls
            ' all of them back.
            Trans.Commit()
        Catch ex As Exception ' Handle the exception if the transaction fails to commit.
            Try
                ' Attempt to roll back the transaction.
                If (Trans.Connection Is Nothing) = False Then
                    Trans.Rollback()
                End If
            Catch ex2 As Exception
                ' This catch block will handle any errors that may have occurred
                ' on the server that would cause the rollback to fail, such as a closed connection.
                If (Trans.Connection Is Nothing) = False Then
                    MsgBox("An exception of type " + ex2.GetType().ToString() + " was encountered while attempting to roll back the transaction.")
                End If
            End Try
            ' The error is reported here and not rethrown, so the caller carries on as if the
            ' update had run.
            MsgBox("Data Not Inserted " + Chr(13) + ex.ToString)
        Finally
            ' This closes the connection shared with Normal_Range. Both methods reopen it when
            ' they find it closed.
            CmdCommit.Dispose() : ConCommit.Close() : Trans.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds parameters through IDbCommand, so the code does not depend on one database provider.
    ''' A Nothing value is sent as DBNull, so an empty cell reaches the database as NULL.
    ''' </summary>
    Private Sub AddParameter(ByVal cmd As System.Data.IDbCommand, ByVal name As String, ByVal value As Object)
        Dim p As System.Data.IDbDataParameter = cmd.CreateParameter()
        p.ParameterName = name
        p.Value = If(value Is Nothing, DBNull.Value, value)
        cmd.Parameters.Add(p)
    End Sub

End Class
