''' <summary>
''' Maintains the sub-group rows of MstTest (those flagged IsSubGroup='Y'). It lists them in dgv1,
''' loads the chosen row into the text boxes, and inserts, updates or deletes it. The text of
''' lblmode holds the current mode ("INS", "EDIT" or "DEL"). Each handler reads that text to pick
''' its branch, and changing it resets the Save and Delete buttons through lblmode_TextChanged.
''' Permissions are letters in the form's AccessibleDescription: N to add, V to load a record, E to
''' save edits and D to delete. Every write runs in ProcessData inside one transaction, after which
''' the form is cleared and the grid reloaded.
''' </summary>
Public Class FrmSubGroupMaster
    ''' <summary>
    ''' TestId of the last grid row loaded, converted from the text of the row's first cell (the
    ''' hidden TestId column).
    ''' </summary>
    Dim entno As Integer
    ''' <summary>
    ''' Row index kept as text and converted back to Integer when it indexes dgv1.Rows.
    ''' </summary>
    Dim rowid As String
    Private Sub FrmSubGroupMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape closes the form by the same path as the Exit button.
            Call btnExit_Click(Me, System.EventArgs.Empty)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub Frm_MstSubGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        clr()
        Call dgvControl(dgv1)
    End Sub

    ''' <summary>
    ''' Puts the form into insert mode. The explicit Delete disable covers the case where lblmode
    ''' already reads "INS", because TextChanged does not fire then.
    ''' </summary>
    Private Sub clr()
        txtId.Text = "New"
        txtSubGroupName.Text = ""
        txtPrintingName.Text = ""
        lblmode.Text = "INS"
        btnDelete.Enabled = False
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Call clr()
        txtSubGroupName.Focus()
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        ' Adding a record needs the N permission letter.
        If lblmode.Text = "INS" AndAlso Not Me.AccessibleDescription.Contains("N") Then MsgBox("Access Denied") : Exit Sub
        If lblmode.Text = "INS" Then
            ' Gives the duplicate query below a numeric id instead of the text "New".
            txtId.Text = 0
        End If

        If txtSubGroupName.Text = "" Then
            MsgBox("Please Enter SubGroup Name")
            txtSubGroupName.Focus()
            Exit Sub
        End If

        ' Searches all of MstTest, not only sub-groups, and excludes the record itself. Quotes are
        ' doubled, so O'Brien is sent as O''Brien.
        sql = "Select TestName From MstTest Where TestName='" & Replace(txtSubGroupName.Text, "'", "''") & "' and TestId<>" & txtId.Text
        If cn.State = ConnectionState.Closed Then cn.Open()
        If Not ExecuteScalar(sql) Is Nothing Then
            MsgBox("Duplicate SubGroup Name Found")
            txtSubGroupName.Focus()
            Exit Sub
        End If
        cn.Close()

        Call ProcessData()
        ' After a successful save clr has reset txtId to "New". A form opened with Tag "Help"
        ' therefore closes after any successful insert or update.
        If Me.Tag = "Help" AndAlso txtId.Text = "New" Then
            Me.Tag = ""
            Me.Close()
        End If
    End Sub

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The mode is set first so that ProcessData takes its delete branch. Each refusal below
        ' restores EDIT.
        lblmode.Text = "DEL"

        ' Deletion is refused while TrnTestSub or MstTestGroupSub still refers to this TestId.
        If Not ExecuteScalar("Select Top 1 TestId From TrnTestSub Where TestId= " & txtId.Text) Is Nothing Then
            MsgBox("Can't Delete, Exist in Test Entry ! ! ! ")
            cn.Close()
            lblmode.Text = "EDIT"
            Exit Sub
        End If

        If Not ExecuteScalar("Select Top 1 TestId From MstTestGroupSub Where TestId= " & txtId.Text) Is Nothing Then
            MsgBox("Can't Delete, Exist in Test Group Master ! ! ! ")
            cn.Close()
            lblmode.Text = "EDIT"
            Exit Sub
        End If
        cn.Close()

        ' Only a Yes answer reaches ProcessData. No restores edit mode.
        If MsgBox("Are you Sure !, Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then ProcessData() Else lblmode.Text = "EDIT"
    End Sub

    Private Sub ProcessData()
        Dim r As Integer = 0
        ' Closing first stops Open from failing on a connection left open.
        ConCommit.Close()
        ConCommit.Open()
        Trans = ConCommit.BeginTransaction
        CmdCommit = ConCommit.CreateCommand
        CmdCommit.Transaction = Trans
        CmdCommit.Connection = ConCommit
        Try
            If lblmode.Text = "DEL" Then
                ' If DoesRecordExist returns True for this id, the delete is abandoned and rolled
                ' back. The Finally block still disposes the command and transaction.
                If DoesRecordExist("MstTest", CInt(txtId.Text)) Then
                    lblmode.Text = "EDIT"
                    Trans.Rollback()
                    Exit Sub
                End If
                CmdCommit.CommandText = "Delete From MstTest Where TestId = " & txtId.Text
                r = CmdCommit.ExecuteNonQuery
            Else
                If lblmode.Text = "INS" Then
                    ' An insert first creates a bare row under a new id from Get_Id. The shared
                    ' Update below then fills it, so insert and edit write the same columns.
                    txtId.Text = Get_Id("MstTest", "TestId")
                    CmdCommit.CommandText = "Insert Into MstTest (TestId) Values (" & txtId.Text & ")"
                    r = CmdCommit.ExecuteNonQuery
                End If
                ' IsSubGroup='Y' is what makes the row appear in findrecord's list.
                CmdCommit.CommandText = "Update MstTest Set  TestName='" & Replace(txtSubGroupName.Text, "'", "''") & "', PrintingName='" & Replace(txtPrintingName.Text, "'", "''") & "', IsSubGroup='Y', IsActive='1', PrintInReport='1' Where TestId=" & txtId.Text
                r = CmdCommit.ExecuteNonQuery
            End If

            ' lblmode is unchanged at this point, so the message matches the operation just
            ' committed.
            Trans.Commit()
            If lblmode.Text = "INS" Then
                MsgBox("Data Inserted Successfully")
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Updated Successfully")
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Deleted Successfully")
            End If
            ' Back to insert mode, then the grid is refreshed so it shows the change.
            clr()
            findrecord()
            txtSubGroupName.Focus()
        Catch ex As System.Exception
            Try
                ' Rollback is attempted only while Trans still reports a connection.
                If Not Trans.Connection Is Nothing Then
                    Trans.Rollback()
                End If
            Catch ex2 As System.Exception
                If Not Trans.Connection Is Nothing Then
                    MsgBox("An exception of type " & ex2.GetType().ToString() & " was encountered while attempting to roll back the transaction.")
                End If
            End Try

            If lblmode.Text = "INS" Then
                MsgBox("Data Not Inserted " & vbCr & ex.ToString)
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Not Updated " & vbCr & ex.ToString)
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Not Deleted " & vbCr & ex.ToString)
                ' After a failed delete the record stays loaded and editable.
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
        ' Lists only sub-groups, sorted by name.
        adp = DataAdapter("select TestId,TestName,PrintingName from MstTest Where IsSubGroup='Y' Order By TestName")
        ds = New DataSet
        adp.Fill(ds, "MstTest")
        dgv1.DataSource = ds.Tables(0)
        Call dgvControl(dgv1)
        ' TestId is hidden but stays at column 0, which the row handlers read as the id.
        dgv1.Columns("TestId").Visible = False
        dgv1.Columns("TestName").HeaderText = "Sub Group Name"
        dgv1.Columns("PrintingName").HeaderText = "Printing Name"
        dgv1.Columns("TestName").Width = 380
        dgv1.Columns("PrintingName").Width = dgv1.Columns("TestName").Width
        dgv1.Focus()
    End Sub

    Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick
        ' Does nothing on an empty grid.
        If dgv1.Rows.Count < 1 Then Exit Sub
        rowid = dgv1.CurrentRow.Index
        entno = dgv1.Rows(rowid).Cells(0).Value.ToString
        Fil_data(entno)
        txtSubGroupName.Focus()
    End Sub

    Private Sub Fil_data(ByVal id As Integer)
        ' The empty Then branch means the V permission letter lets loading continue.
        If Me.AccessibleDescription.Contains("V") Then
        Else
            MsgBox("Access Denied")
            Exit Sub
        End If
        ' If no row matches, the text boxes and mode keep their previous values.
        dr = ExecuteReader("select * from MstTest where TestId=" & id.ToString & "")
        If dr.Read Then
            txtId.Text = dr.Item("TestId").ToString
            txtSubGroupName.Text = dr.Item("TestName").ToString
            txtPrintingName.Text = dr.Item("PrintingName").ToString
            lblmode.Text = "EDIT"
        End If
        dr.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub lblmode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblmode.TextChanged
        ' INS always enables Save. EDIT sets Save and Delete from the E and D letters. DEL leaves
        ' the buttons as they are.
        If lblmode.Text = "INS" Then
            btnDelete.Enabled = False
            btnsave.Enabled = True
        ElseIf lblmode.Text = "EDIT" Then
            If Me.AccessibleDescription.Contains("E") Then
                btnsave.Enabled = True
            Else
                btnsave.Enabled = False
            End If
            If Me.AccessibleDescription.Contains("D") Then
                btnDelete.Enabled = True
            Else
                btnDelete.Enabled = False
            End If
        End If
    End Sub
    Private Sub txtTestGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSubGroupName.KeyPress, txtPrintingName.KeyPress
        ' Enter in either text box moves focus on as Tab would.
        If e.KeyChar = Chr(13) Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub FrmSubGroupMaster_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    Private Sub Frm_MstSubGroup_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        findrecord()
        txtSubGroupName.Focus()
        ' Without the N letter the New button is disabled.
        If Me.AccessibleDescription.Contains("N") Then

        Else
            btnNew.Enabled = False
        End If
    End Sub

    Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        ' Swallows Enter so the grid does not move to the next row. KeyUp then loads the current
        ' row.
        If e.KeyCode = Keys.Enter Then e.Handled = True
    End Sub

    Private Sub dgv1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyUp
        ' Every key release in the grid, arrows included, loads the current row. Enter also moves
        ' focus to the name.
        If dgv1.Rows.Count < 1 Then Exit Sub
        rowid = dgv1.CurrentRow.Index
        entno = dgv1.Rows(rowid).Cells(0).Value.ToString
        Fil_data(entno)
        If e.KeyCode = Keys.Enter Then txtSubGroupName.Focus()
    End Sub

    Private Sub txtSubGroupName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubGroupName.Leave
        ' The printing name defaults to the sub-group name when left blank.
        If txtPrintingName.Text = "" Then txtPrintingName.Text = txtSubGroupName.Text
    End Sub

    Private Sub dgv1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv1.MouseClick
        ' A single click loads the clicked row, the same as double-click.
        If dgv1.Rows.Count < 1 Then Exit Sub
        rowid = dgv1.CurrentRow.Index
        entno = dgv1.Rows(rowid).Cells(0).Value.ToString
        Fil_data(entno)
    End Sub
End Class
