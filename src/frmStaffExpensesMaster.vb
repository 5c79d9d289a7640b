''' <summary>
''' The Staff Expenses Master (MstStaffExpenses): one row a month, kept on the month's first day. The
''' commission report spreads the expenses of its To date's month over that range's patients.
''' </summary>
Public Class frmStaffExpensesMaster
    ''' <summary>The month of the row shown, the key its edit and delete go by.</summary>
    Dim OldMonth As Date
    Dim Lstds As DataSet

    Private Sub frmStaffExpensesMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape goes through the Exit button's handler, so it closes the form the same way the
        ' button does.
        If e.KeyCode = Keys.Escape Then btnExit_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub frmStaffExpensesMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbltitle.Text = Me.Text
        clr()
        Call dgvControl(dgv1)
    End Sub

    Private Sub clr()
        ' The picker starts on the first day of the current month, the same form MonthOf gives
        ' every stored key. Delete is turned off here directly because lblmode_TextChanged does
        ' not fire when the mode is already "INS".
        dtpMonth.Value = DateSerial(Year(Date.Today), Month(Date.Today), 1)
        txtExpenses.Text = ""
        txtRemarks.Text = ""
        lblmode.Text = "INS"
        btnDelete.Enabled = False
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        clr()
        dtpMonth.Focus()
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        ' Each letter in AccessibleDescription grants one right: N to insert, V to view a row, E
        ' to save edits and D to delete. Edit saves rely on lblmode_TextChanged to enable or
        ' disable the Save button.
        If lblmode.Text = "INS" AndAlso Not Me.AccessibleDescription.Contains("N") Then MsgBox("Access Denied") : Exit Sub
        If txtExpenses.Text.Trim = "" Then
            MsgBox("Please Enter Expenses")
            txtExpenses.Focus()
            Exit Sub
        End If
        ' Another row of the same month is a duplicate; the row's own month is left out.
        If lblmode.Text = "INS" OrElse MonthOf(dtpMonth.Value) <> OldMonth Then
            ' ExecuteScalar returns Nothing when no row matches, so any value returned means that
            ' month is already stored. The picker's date is reduced to its month first, so any day
            ' picked in a month matches that month's row.
            If Qry("Select MonthName From MstStaffExpenses Where MonthName=@Month", MonthOf(dtpMonth.Value)).ExecuteScalar() IsNot Nothing Then
                MsgBox("Duplicate Month Found")
                dtpMonth.Focus()
                Exit Sub
            End If
        End If
        ProcessData()
    End Sub

    Private Function MonthOf(ByVal d As Date) As Date
        ' The day is dropped and the year and month are kept, so the 17th of a month becomes the
        ' 1st of that month. The duplicate check, the insert and the update all use this value, so
        ' every key is a first-of-month date.
        Return DateSerial(Year(d), Month(d), 1)
    End Function

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The mode is set to "DEL" before the prompt, because ProcessData chooses its statement
        ' from lblmode. If the user answers No, the mode goes back to "EDIT" and the loaded row
        ' stays on screen.
        lblmode.Text = "DEL"
        If MsgBox("Are you Sure !, Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then ProcessData() Else lblmode.Text = "EDIT"
    End Sub

    Private Sub ProcessData()
        ' The shared connection is closed and reopened, so a connection left open elsewhere does
        ' not block the new transaction. The command and the transaction are form-wide objects
        ' that are rebuilt on every call.
        ConCommit.Close()
        ConCommit.Open()
        Trans = ConCommit.BeginTransaction
        CmdCommit = ConCommit.CreateCommand
        CmdCommit.Transaction = Trans
        CmdCommit.Connection = ConCommit
        Try
            If lblmode.Text = "DEL" Then
                ' Delete and update find the row by @Old, the month loaded from the grid, so an
                ' update can move the row to a different month.
                CmdCommit.CommandText = "Delete From MstStaffExpenses Where MonthName=@Old"
            ElseIf lblmode.Text = "INS" Then
                CmdCommit.CommandText = "Insert Into MstStaffExpenses (MonthName,Expenses,Remarks) Values (@Month,@Expenses,@Remarks)"
            Else
                CmdCommit.CommandText = "Update MstStaffExpenses Set MonthName=@Month, Expenses=@Expenses, Remarks=@Remarks Where MonthName=@Old"
            End If
            If lblmode.Text <> "DEL" Then
                AddParameter(CmdCommit, "@Month", MonthOf(dtpMonth.Value))
                AddParameter(CmdCommit, "@Expenses", Dbl(txtExpenses.Text))
                AddParameter(CmdCommit, "@Remarks", txtRemarks.Text)
            End If
            ' A delete binds only @Old, and an insert binds everything except @Old.
            If lblmode.Text <> "INS" Then AddParameter(CmdCommit, "@Old", OldMonth)
            CmdCommit.ExecuteNonQuery()
            ' The result message is chosen from the mode before clr resets the mode to "INS".
            ' findrecord then reloads the list, so the grid shows the change.
            Trans.Commit()
            If lblmode.Text = "INS" Then
                MsgBox("Data Inserted Successfully")
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Updated Successfully")
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Deleted Successfully")
            End If
            clr()
            findrecord()
            dtpMonth.Focus()
        Catch ex As Exception
            Try
                ' Trans.Connection becomes Nothing once a transaction has been committed or rolled
                ' back. A rollback is therefore attempted only while the transaction is still
                ' open.
                If Not Trans.Connection Is Nothing Then Trans.Rollback()
            Catch ex2 As Exception
                If Not Trans.Connection Is Nothing Then MsgBox("An exception of type " & ex2.GetType().ToString() & " was encountered while attempting to roll back the transaction.")
            End Try
            If lblmode.Text = "INS" Then
                MsgBox("Data Not Inserted " & vbCr & ex.ToString)
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Not Updated " & vbCr & ex.ToString)
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Not Deleted " & vbCr & ex.ToString)
                ' After a failed delete, the mode goes back to "EDIT" so the row can be tried
                ' again. After a failed insert or update, the mode and the typed values are kept
                ' as they were.
                lblmode.Text = "EDIT"
            End If
        Finally
            CmdCommit.Dispose()
            ConCommit.Close()
            Trans.Dispose()
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        findrecord()
    End Sub

    Private Sub findrecord()
        ' The rows are sorted by month, earliest first, and each call replaces Lstds with a fresh
        ' DataSet.
        adp = DataAdapter("Select MonthName,Expenses,Remarks From MstStaffExpenses Order By MonthName")
        Lstds = New DataSet
        adp.Fill(Lstds, "MstStaffExpenses")
        dgv1.DataSource = Lstds.Tables(0)
        Call dgvControl(dgv1)
        dgv1.Columns("MonthName").HeaderText = "Month"
        ' Only the month name and the year are shown, because the stored day is always the 1st.
        dgv1.Columns("MonthName").DefaultCellStyle.Format = "MMMM yyyy"
        dgv1.Columns("MonthName").Width = 120
        dgv1.Columns("Expenses").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Remarks").Width = 180
    End Sub

    ''' <summary>The row picked in the list is shown for editing.</summary>
    Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick, dgv1.MouseClick
        ' The handler covers both a single mouse click and a double click, so any click on a row
        ' loads it.
        If dgv1.Rows.Count < 1 OrElse dgv1.CurrentRow Is Nothing Then Exit Sub
        If Not Me.AccessibleDescription.Contains("V") Then
            MsgBox("Access Denied")
            Exit Sub
        End If
        With dgv1.CurrentRow
            ' The stored key is kept in OldMonth, and ProcessData later binds it as @Old.
            OldMonth = .Cells("MonthName").Value
            dtpMonth.Value = OldMonth
            txtExpenses.Text = .Cells("Expenses").Value.ToString
            txtRemarks.Text = .Cells("Remarks").Value.ToString
        End With
        ' Setting "EDIT" fires lblmode_TextChanged, which enables Save and Delete from the E and D
        ' rights.
        lblmode.Text = "EDIT"
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub lblmode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblmode.TextChanged
        ' The "DEL" mode has no branch here, so the button states stay as they were during a
        ' delete.
        If lblmode.Text = "INS" Then
            btnDelete.Enabled = False : btnsave.Enabled = True
        ElseIf lblmode.Text = "EDIT" Then
            btnsave.Enabled = Me.AccessibleDescription.Contains("E")
            btnDelete.Enabled = Me.AccessibleDescription.Contains("D")
        End If
    End Sub

    Private Sub txtExpenses_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpMonth.KeyPress, txtExpenses.KeyPress, txtRemarks.KeyPress
        ' Only the Expenses box passes its keys through onlynumber. In all three controls, Enter
        ' is turned into a Tab so focus moves on to the next field.
        If sender Is txtExpenses Then e.KeyChar = Chr(onlynumber(Asc(e.KeyChar), sender))
        If e.KeyChar = Chr(13) Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub frmStaffExpensesMaster_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        findrecord()
        dtpMonth.Focus()
        ' Without the N right the New button stays disabled. The list is loaded only once the form
        ' is shown.
        If Not Me.AccessibleDescription.Contains("N") Then btnNew.Enabled = False
    End Sub

    Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key as handled keeps the grid from moving to the next row. This way the
            ' row that gets loaded is the one that was selected.
            e.Handled = True
            dgv1_DoubleClick(dgv1, EventArgs.Empty)
            txtExpenses.Focus()
        End If
    End Sub
End Class
