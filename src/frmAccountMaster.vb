''' <summary>
''' Maintains account records in the MstAccount table through one form. The grid on the left is
''' filled by findrecord into the shared dataset ds, and selecting a row calls Fil_data, which loads
''' that account into the fields and sets lblmode to EDIT; New calls clr, which resets the form to
''' INS. The text of lblmode acts as the form's mode: its TextChanged handler enables buttons from
''' the rights letters stored in AccessibleDescription during Shown. Save validates the entry, then
''' ProcessData inserts, updates or deletes in one transaction and copies the change into ds so the
''' grid matches without a reload. A Tag of "Help" makes the form close after a save and skip the
''' grid update.
''' </summary>
Public Class frmAccountMaster
    ''' <summary>
    ''' Id read from the selected grid row and passed to Fil_data; it is assigned from a cell's text
    ''' through implicit conversion to Integer.
    ''' </summary>
    Dim AccountId As Integer
    ''' <summary>
    ''' Set by btnsave_Click from MstAccGroup just before ProcessData runs, which writes GroupId and
    ''' AcType into the UPDATE; each save starts them again at 0 and "OTH".
    ''' </summary>
    Dim GroupId As Integer
    Dim AcType As String
    ''' <summary>
    ''' ProcessData sets this False on entry and True only after the commit; btnsave_Click reads it
    ''' to decide whether a Help-mode form closes.
    ''' </summary>
    Dim SaveOk As Boolean

    Private Sub btn_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        clr()
        txtName.Focus()
    End Sub

    ''' <summary>
    ''' Returns the form to insert mode; "New" in txtId is only a placeholder that btnsave_Click
    ''' replaces before any query uses it.
    ''' </summary>
    Private Sub clr()
        grdAccGroup.TextBox1.Text = ""
        txtId.Text = "New"
        txtName.Text = ""
        txtAlias.Text = ""
        txtDrCr.Text = ""
        grdAccGroup.DataGridView1.FirstDisplayedScrollingRowIndex = 0
        txtAddress.Text = ""
        txtMobileNo.Text = ""
        txtPhoneNo.Text = ""
        txtEmail.Text = ""
        txtTIN.Text = ""
        ' This blank mask trims to "/  /", which ProcessData recognises as an empty date and saves
        ' as Null.
        mtbTINDate.Text = "  /  /    "
        txtTINCST.Text = ""
        mtbTINCSTDate.Text = "  /  /    "
        txtPAN.Text = ""
        CmbIsActive.SelectedItem = "YES"
        lblmode.Text = "INS"
        ' Set explicitly because assigning "INS" when lblmode already holds it raises no
        ' TextChanged event.
        btnDelete.Enabled = False
    End Sub

    ''' <summary>
    ''' INS always enables Save; EDIT enables Save only if the rights string contains "E" and Delete
    ''' only if it contains "D". Any other text, such as DEL, leaves the buttons as they are.
    ''' </summary>
    Private Sub lblmode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblmode.TextChanged
        If lblmode.Text = "INS" Then
            btnDelete.Enabled = False
            btnSave.Enabled = True
        ElseIf lblmode.Text = "EDIT" Then
            If Me.AccessibleDescription.Contains("E") Then btnSave.Enabled = True Else btnSave.Enabled = False
            If Me.AccessibleDescription.Contains("D") Then btnDelete.Enabled = True Else btnDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Checks run in this order: right to insert, duplicate name, empty name, valid group; the
    ''' first failure shows a message and stops before ProcessData.
    ''' </summary>
    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If lblmode.Text = "INS" AndAlso Not Me.AccessibleDescription.Contains("N") Then MsgBox("Access Denied") : Exit Sub
        ' Replaces "New" with 0 so the AccountId<> clause is numeric; in EDIT mode the clause
        ' excludes the current record, so keeping its own name does not count as a duplicate.
        If lblmode.Text = "INS" Then txtId.Text = 0
        ' Single quotes are doubled so the name stays inside the SQL literal, for example Shop's
        ' becomes Shop''s.
        sql = "Select AccountName From MstAccount Where AccountName='" & Replace(txtName.Text, "'", "''") & "' and AccountId<>" & txtId.Text
        If cn.State = ConnectionState.Closed Then cn.Open()
        If ExecuteScalar(sql) IsNot Nothing Then
            MsgBox("Duplicate Account Name Found")
            txtName.Focus()
            Exit Sub
        End If
        If txtName.Text = "" Then
            MsgBox("Please Enter Account Name")
            txtName.Focus()
            Exit Sub
        End If

        GroupId = 0 : AcType = "OTH"
        ' The group is found by the name typed into the picker's text box; the same lookup runs
        ' once to test existence and again for each value read.
        If ExecuteScalar("Select GroupId From MstAccGroup Where GroupName= '" & Replace(grdAccGroup.TextBox1.Text, "'", "''") & "'") IsNot Nothing Then
            GroupId = ExecuteScalar("Select GroupId From MstAccGroup Where GroupName= '" & Replace(grdAccGroup.TextBox1.Text, "'", "''") & "'")
            AcType = ExecuteScalar("Select AcType From MstAccGroup Where GroupName= '" & Replace(grdAccGroup.TextBox1.Text, "'", "''") & "'")
        Else
            MsgBox("Please Select Proper Account Group Name")
            grdAccGroup.TextBox1.Focus()
            Exit Sub
        End If

        ProcessData()
        'If This form is called Form Another Form Then it will close after Saving Record else it will remain Open for Entering More Records
        If Me.Tag = "Help" AndAlso SaveOk Then Me.Close()
    End Sub

    ''' <summary>
    ''' DEL is set before the prompt because ProcessData branches on lblmode; answering No restores
    ''' EDIT.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        lblmode.Text = "DEL"
        If MsgBox("Are you Sure !, Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then ProcessData() Else lblmode.Text = "EDIT"
    End Sub

    ''' <summary>
    ''' Works in two phases: the database change inside a transaction on ConCommit, then the same
    ''' change applied to ds for the grid. Each phase reports its own errors.
    ''' </summary>
    Private Sub ProcessData()
        Dim IntID As Integer = 0
        SaveOk = False
        ' Closing before opening gives a freshly opened connection whatever state an earlier call
        ' left it in.
        ConCommit.Close()
        ConCommit.Open()
        Trans = ConCommit.BeginTransaction()
        CmdCommit = ConCommit.CreateCommand()
        CmdCommit.Transaction = Trans
        CmdCommit.Connection = ConCommit
        Try
            If lblmode.Text = "DEL" Then
                ' When DoesRecordExist returns True the delete is abandoned and rolled back; the
                ' Finally block still runs on this Exit Sub.
                If DoesRecordExist("AccountMaster", txtId.Text) Then
                    lblmode.Text = "EDIT"
                    Trans.Rollback()
                    Exit Sub
                End If
                CmdCommit.CommandText = "Delete from MstAccount where AccountId=" & txtId.Text
                IntID = CmdCommit.ExecuteNonQuery
            Else
                If lblmode.Text = "INS" Then
                    ' An insert writes a row holding only the new id from Get_Id, then falls
                    ' through to the same UPDATE that edits use, so both modes fill the columns
                    ' with one statement.
                    txtId.Text = Get_Id("MstAccount", "AccountId")
                    CmdCommit.CommandText = "Insert Into MstAccount (AccountId) values (" & txtId.Text & ")"
                    IntID = CmdCommit.ExecuteNonQuery
                End If

                Dim mtbTINDateValue As String = ""
                ' A blank mask becomes the unquoted literal Null; any other entry is formatted as
                ' dd/MMM/yyyy and quoted.
                If Trim(mtbTINDate.Text) = "/  /" Then mtbTINDateValue = "Null" Else mtbTINDateValue = "'" & OurDateFormat(mtbTINDate.Text, "dd/MMM/yyyy") & "'"
                Dim mtbTINCSTDateValue As String = ""
                If Trim(mtbTINCSTDate.Text) = "/  /" Then mtbTINCSTDateValue = "Null" Else mtbTINCSTDateValue = "'" & OurDateFormat(mtbTINCSTDate.Text, "dd/MMM/yyyy") & "'"

                ' IsActive is written as '1' when the combo shows YES and '0' otherwise.
                sql = " Update MstAccount Set AccountName='" & Replace(txtName.Text, "'", "''") & "'," & _
                      " GroupId=" & GroupId & "," & _
                      " AcType='" & AcType & "'," & _
                      " Alias='" & Replace(txtAlias.Text, "'", "''") & "'," & _
                      " DrCr='" & Replace(txtDrCr.Text, "'", "''") & "'," & _
                      " Address='" & Replace(txtAddress.Text, "'", "''") & "'," & _
                      " MobileNo='" & Replace(txtMobileNo.Text, "'", "''") & "'," & _
                      " PhoneNo='" & Replace(txtPhoneNo.Text, "'", "''") & "'," & _
                      " Email='" & Replace(txtEmail.Text, "'", "''") & "'," & _
                      " TIN='" & Replace(txtTIN.Text, "'", "''") & "'," & _
                      " TINDate=" & mtbTINDateValue & "," & _
                      " TINCST='" & Replace(txtTINCST.Text, "'", "''") & "'," & _
                      " TINCSTDate=" & mtbTINCSTDateValue & "," & _
                      " PAN='" & Replace(txtPAN.Text, "'", "''") & "'," & _
                      " IsActive= '" & IIf(CmbIsActive.SelectedItem = "YES", "1", "0") & "'" & _
                      " Where AccountId=" & txtId.Text
                CmdCommit.CommandText = sql
                IntID = CmdCommit.ExecuteNonQuery
            End If

            Trans.Commit()
            SaveOk = True
            If lblmode.Text = "INS" Then
                MsgBox("Data Inserted Successfully")
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Updated Successfully")
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Deleted Successfully")
            End If
        Catch ex As Exception
            Try
                ' Rollback is attempted only while the transaction still reports a connection; a
                ' failure during rollback gets its own message.
                If Trans.Connection IsNot Nothing Then Trans.Rollback()
            Catch ex2 As Exception
                If Trans.Connection IsNot Nothing Then MsgBox("An exception of type " & ex2.GetType().ToString() & " was encountered while attempting to roll back the transaction.")
            End Try
            ' After an insert fails, the mode stays INS and txtId keeps the id from Get_Id, so
            ' saving again requests another id. A failed delete returns the mode to EDIT.
            If lblmode.Text = "INS" Then
                MsgBox("Data Not Inserted " & Chr(13) & ex.ToString)
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Not Updated " & Chr(13) & ex.ToString)
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Not Deleted " & Chr(13) & ex.ToString)
                lblmode.Text = "EDIT"
            End If
            Exit Sub
        Finally
            ' Runs on every path, including the early exits, so the command, the connection and
            ' the transaction are released each time.
            CmdCommit.Dispose()
            ConCommit.Close()
            Trans.Dispose()
        End Try

        ' A form opened from another screen does not refresh its own grid.
        If Me.Tag = "Help" Then Exit Sub

        Try
            Dim dr1 As DataRow

            ' The key is set on every call because findrecord replaces ds with a new DataSet, and
            ' Rows.Find needs a primary key.
            Dim key(0) As DataColumn
            key(0) = ds.Tables(0).Columns("AccountId")
            ds.Tables(0).PrimaryKey = key

            ' The grid shows ds.Tables(0), so adding, editing or deleting the row here updates the
            ' list; only AccountId and AccountName exist in that table.
            If lblmode.Text = "INS" Then
                dr1 = ds.Tables(0).NewRow()
                dr1("AccountId") = txtId.Text
                dr1("AccountName") = txtName.Text
                ds.Tables(0).Rows.Add(dr1)
            ElseIf lblmode.Text = "EDIT" Then
                dr1 = ds.Tables(0).Rows.Find(txtId.Text)
                dr1.BeginEdit()
                dr1("AccountId") = txtId.Text
                dr1("AccountName") = txtName.Text
                dr1.EndEdit()
            ElseIf lblmode.Text = "DEL" Then
                dr1 = ds.Tables(0).Rows.Find(txtId.Text)
                dr1.Delete()
            End If
            ' After any successful change the form returns to insert mode for the next entry.
            clr()
            txtName.Focus()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub txt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmail.KeyPress, txtAddress.KeyPress, txtName.KeyPress, txtPhoneNo.KeyPress, txtMobileNo.KeyPress, txtTIN.KeyPress, txtTINCST.KeyPress, txtAlias.KeyPress
        ' Enter acts as Tab in the plain text boxes; the masked boxes, txtPAN and the group picker
        ' have their own Enter handlers below.
        If e.KeyChar = Chr(13) Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        findrecord()
    End Sub

    ''' <summary>
    ''' Reloads every account into a new dataset, binds it to the grid and sorts by name ascending.
    ''' </summary>
    Private Sub findrecord()
        adp = DataAdapter("select AccountId,AccountName From MstAccount")
        ds = New DataSet
        adp.Fill(ds, "MstAccount")
        dgv1.DataSource = ds.Tables(0)
        dgvControl(dgv1)
        ' The id column is hidden but kept, because the selection handlers read
        ' Cells("AccountId").
        dgv1.Columns("AccountId").Visible = False
        dgv1.Columns("AccountName").Width = 250
        dgv1.Columns("AccountName").HeaderText = "Account Name"
        dgv1.Focus()
        dgv1.Sort(dgv1.Columns("AccountName"), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick
        If dgv1.RowCount < 1 Then Exit Sub
        ' Double-click, mouse click and any key release all load the current row, so moving
        ' through the grid with the arrow keys reloads the form each time.
        AccountId = dgv1.Rows(dgv1.CurrentRow.Index).Cells("AccountId").Value.ToString
        Fil_data(AccountId)
        txtName.Focus()
    End Sub

    ''' <summary>
    ''' Needs "V" in the rights string. Reads one row through the shared reader dr; if no row
    ''' matches, the fields and the mode stay unchanged.
    ''' </summary>
    Private Sub Fil_data(ByVal id As Integer)
        Dim dv As DataView
        If Me.AccessibleDescription.Contains("V") Then
        Else
            MsgBox("Access Denied")
            Exit Sub
        End If
        dr = ExecuteReader("select * from MstAccount Where AccountId=" & id.ToString)
        If dr.Read Then
            txtId.Text = dr("AccountId").ToString
            txtName.Text = dr("AccountName").ToString
            txtAlias.Text = dr("Alias").ToString
            txtDrCr.Text = dr("DrCr").ToString
            txtAddress.Text = dr("Address").ToString
            txtMobileNo.Text = dr("MobileNo").ToString
            txtPhoneNo.Text = dr("PhoneNo").ToString
            txtEmail.Text = dr("Email").ToString
            txtTIN.Text = dr("TIN").ToString
            ' The masked box receives the date value's text; a database null gives an empty
            ' string.
            mtbTINDate.Text = dr("TINDate").ToString
            txtTINCST.Text = dr("TINCST").ToString
            mtbTINCSTDate.Text = dr("TINCSTDate").ToString
            txtPAN.Text = dr("PAN").ToString
            CmbIsActive.Text = IIf(dr("IsActive"), "YES", "NO")
            lblmode.Text = "EDIT"

            ' The group name is fetched on ConCommit while dr is still open, then written into the
            ' picker so the next save can look up GroupId again.
            sql = "Select GroupName From MstAccGroup Where GroupId=" & dr("GroupId").ToString
            CmdCommit = ConCommit.CreateCommand()
            CmdCommit.CommandText = sql
            CmdCommit.Connection = ConCommit
            If ConCommit.State = ConnectionState.Closed Then ConCommit.Open()
            grdAccGroup.TextBox1.Text = CmdCommit.ExecuteScalar
            ConCommit.Close()

        End If
        'Make sure you close the DataReader to release the Connection to Conncetion Pool.
        'Otherwise you will not be able to perform any DataBase Execution Opearation On this
        'Connection. It is V.V.I.
        dr.Close()
        dv = New DataView
    End Sub

    Private Sub frmAccountMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the Tag on close makes the form behave as a standalone screen the next time it
        ' is used.
        If Me.Tag = "Help" Then Me.Tag = "" '=> Set to Attach Account Master Screen to Help Screen
    End Sub

    Private Sub frmAccountMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub FrmAccountMaster_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        grdAccGroup.DbQuery = "SELECT GroupId,GroupName FROM MstAccGroup"
        dgvControl(dgv1)
        findrecord()
        txtName.Focus()
        ' The rights string is loaded after the first findrecord. Without "N", New is disabled
        ' here and btnsave_Click also refuses any INS save.
        Me.AccessibleDescription = Get_Right(UserCode, 1112)
        If Me.AccessibleDescription.Contains("N") Then
        Else
            btnNew.Enabled = False
        End If
    End Sub

    Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        ' Stops the grid's default Enter handling so that KeyUp loads the current row and then
        ' moves focus to txtName.
        If e.KeyCode = Keys.Enter Then e.Handled = True
    End Sub

    Private Sub dgv1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyUp
        If dgv1.RowCount < 1 Then Exit Sub
        AccountId = dgv1.Rows(dgv1.CurrentRow.Index).Cells("AccountId").Value.ToString
        Fil_data(AccountId)
        If e.KeyCode = Keys.Enter Then txtName.Focus()
    End Sub

    Private Sub dgv1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv1.MouseClick
        If dgv1.RowCount < 1 Then Exit Sub
        AccountId = dgv1.Rows(dgv1.CurrentRow.Index).Cells("AccountId").Value.ToString
        Fil_data(AccountId)
    End Sub

    Private Sub grdAccGroup_TKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdAccGroup.TKeyPress
        ' Enter-key chain through the fields handled separately: group to address, TIN date to
        ' TINCST, TINCST date to PAN, and PAN to Save.
        If e.KeyChar = Chr(13) Then txtAddress.Focus()
    End Sub

    Private Sub txtName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.Leave
        ' An empty alias defaults to the name when the user leaves the name box; an alias that is
        ' already filled is kept.
        If txtAlias.Text = "" Then txtAlias.Text = txtName.Text
    End Sub

    Private Sub mtbTINDate_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mtbTINDate.KeyPress
        If e.KeyChar = Chr(13) Then txtTINCST.Focus()
    End Sub

    Private Sub mtbTINCSTDate_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mtbTINCSTDate.KeyPress
        If e.KeyChar = Chr(13) Then txtPAN.Focus()
    End Sub

    Private Sub txtPAN_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPAN.KeyPress
        If e.KeyChar = Chr(13) Then btnSave.Focus()
    End Sub

End Class
