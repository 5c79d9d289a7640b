''' <summary>
''' Loads tests from MstTest into a grid where the user can search, flip each test's SMS flag and
''' edit its SMS text, then writes every row back. findrecord refills the shared Testds dataset and
''' lays out the grid. Typing in the search box filters that dataset's view. Pressing Enter with the
''' keyword NONUSE or ALLUSE reloads the data instead. btnSave_Click walks the grid rows and sends
''' one UPDATE per row.
''' </summary>
Public Class frmTestSMSText
    ''' <summary>
    ''' Holds a single table named "MstTest", which findrecord clears and refills; the search filter
    ''' works on that table's DefaultView.
    ''' </summary>
    Dim Testds As New DataSet
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmTestSMSText_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then btnClose_Click(Me, EventArgs.Empty) : Exit Sub
    End Sub

    Private Sub frmTestSMSText_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        findrecord("")
        txtSearchTestName.Focus()
    End Sub


    Private Sub txtSearchProfileName_GotFocus(sender As Object, e As EventArgs) Handles txtSearchTestName.GotFocus

    End Sub


    Private Sub txtSearchProfileName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchTestName.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only an exact keyword triggers a reload. Because the reload builds a new table, the
            ' keyword no longer filters the rows.
            If txtSearchTestName.Text = "NONUSE" Then
                findrecord("TestID NOT IN  (Select  DISTINCT TestID From TrnTestSub)")
            ElseIf txtSearchTestName.Text = "ALLUSE" Then
                findrecord("")
            End If
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then dgv1.Focus()
    End Sub


    Private Sub txtSearchProfileName_TextChanged(sender As Object, e As EventArgs) Handles txtSearchTestName.TextChanged
        Try
            ' The typed text is matched as a substring in any of three columns. Errors are
            ' swallowed, for example when the table does not exist yet, and the previous filter
            ' then stays in place.
            Testds.Tables("MstTest").DefaultView.RowFilter = ("[TestName] Like '%" & EscapeLike(txtSearchTestName.Text) _
                                        & "%' Or [PrintingName] Like '%" & EscapeLike(txtSearchTestName.Text) _
                                        & "%' Or [SMSText] Like '%" & EscapeLike(txtSearchTestName.Text) & "%' ")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub findrecord(ByVal Whr As String)
        ' An empty Whr loads every test. Otherwise the condition becomes a WHERE clause, e.g.
        ' "...from MstTest Where TestID NOT IN (...) Order By TestName".
        If Whr = "" Then
        Else
            Whr = "Where " & Whr
        End If
        Testds.Tables.Clear()
        ' SendSMS is aliased as "$", the column name the toggle handlers and the save loop look
        ' up.
        adp = DataAdapter("select TestId,TestCode,TestName,PrintingName,SendSMS as [$],SMSText from MstTest " & Whr & " Order By TestName")
        adp.Fill(Testds, "MstTest")
        dgv1.DataSource = Testds.Tables("MstTest")
        dgvControl(dgv1)
        dgv1.Columns("$").Width = 25

        dgv1.Columns("TestId").Visible = False
        dgv1.Columns("TestCode").Width = 100
        dgv1.Columns("TestName").Width = 250
        dgv1.Columns("PrintingName").Width = 250
        dgv1.Columns("SMSText").Width = 165

        dgv1.Columns("TestCode").HeaderText = "Test Code"
        dgv1.Columns("PrintingName").HeaderText = "Printing Name"
        dgv1.Columns("SMSText").HeaderText = "SMS Text"

        dgv1.Sort(dgv1.Columns("TestName"), System.ComponentModel.ListSortDirection.Ascending)
    End Sub


    Private Sub dgv1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellEnter
        ' Highlighting and editing are skipped while the search box has focus, so typing is not
        ' pulled into the grid.
        If txtSearchTestName.Focused = True Then
        Else
            dgv1.CurrentRow.DefaultCellStyle.ForeColor = Color.Red
            dgv1.CurrentRow.DefaultCellStyle.Font = New Font(Me.Font.FontFamily, 10, FontStyle.Bold)

            Select Case dgv1.Columns(dgv1.CurrentCell.ColumnIndex).Name
                Case "SMSText", "PRINTINGNAME"
                    If dgv1.Rows.Count > 0 Then
                        ' This makes the whole grid editable, and it stays that way.
                        ' BeginEdit(True) selects the cell's existing text.
                        dgv1.ReadOnly = False
                        dgv1.BeginEdit(True)
                    End If
            End Select

        End If
    End Sub
    Private Sub dgv1_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellLeave
        dgv1.CurrentRow.DefaultCellStyle.ForeColor = Color.Black
        dgv1.CurrentRow.DefaultCellStyle.Font = New Font(Me.Font.FontFamily, 8, FontStyle.Regular)
    End Sub

    Private Sub dgv1_KeyDown(sender As Object, e As KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the "$" cell flips its flag, the same toggle a mouse click performs.
            If dgv1.Columns(dgv1.CurrentCell.ColumnIndex).Name = "$" Then
                If dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = True Then
                    dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = False
                Else
                    dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = True
                End If
            End If
        End If
        If e.KeyCode = Keys.Escape Then btnSave.Focus() : Exit Sub
    End Sub

    Private Sub dgv1_MouseClick(sender As Object, e As MouseEventArgs) Handles dgv1.MouseClick
        ' By the time this runs, the click has already moved CurrentCell, so the clicked row's
        ' flag is the one flipped.
        If dgv1.Columns(dgv1.CurrentCell.ColumnIndex).Name = "$" Then
            If dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = True Then
                dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = False
            Else
                dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = True
            End If
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If dgv1.RowCount > 0 Then
            ' Only rows currently shown by the filter are saved, and each is updated even if
            ' unchanged. The flag is written as '1' or '0', quotes in SMSText are doubled, and a
            ' null text is saved as empty.
            For i As Integer = 0 To dgv1.RowCount - 1
                With dgv1
                    sql = "Update MstTest Set  SendSMS='" & IIf(.Item("$", i).Value = True, "1", "0") & "'," _
                         & " SMSText='" & Replace(dgv1.Rows(i).Cells("SMSText").Value & "", "'", "''") & "'" _
                         & " Where TestId=" & .Item("TestId", i).Value
                    ExecuteNonQuery(sql)
                End With
            Next
            MsgBox("Data Saved Successfully ")
        End If
        txtSearchTestName.Focus()
        ' Clearing the text fires TextChanged, which resets the filter.
        txtSearchTestName.Text = ""
        ' Cells(1) is TestCode, the first column after the hidden TestId.
        If dgv1.RowCount > 0 And dgv1.Columns.Count > 0 Then dgv1.CurrentCell = dgv1.Rows(0).Cells(1)
    End Sub
End Class
