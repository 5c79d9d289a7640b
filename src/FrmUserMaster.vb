''' <summary>
''' The User Master: the people who sign in (MstUser). Rights per menu are given in User Rights.
''' </summary>
Public Class FrmUserMaster
    ''' <summary>
    ''' Holds the CdUser of the row last opened from the grid; Fil_data takes it as its id.
    ''' </summary>
    Dim entno As Integer
    ''' <summary>The name the loaded user was saved with; "" for a new one.</summary>
    Dim OldName As String = ""

    Private Sub FrmUserMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape goes through the Exit button's handler, so it closes the form the same way a
        ' click would.
        If e.KeyCode = Keys.Escape Then btnExit_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub FrmUserMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' clr runs first, so the form opens in INS mode with an empty user, before the grid is
        ' styled.
        clr()
        Call dgvControl(dgv1)
    End Sub

    Private Sub clr()
        ' Only text boxes placed directly on the form are emptied; boxes inside a container are
        ' not in Me.Controls.
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Then c.Text = ""
        Next
        txtId.Text = "New"
        OldName = ""
        cmbUserType.SelectedItem = "User"
        dtpBirthDate.Value = Date.Today
        ' An unchecked picker means no birth date, and ProcessData then saves DBNull.
        dtpBirthDate.Checked = False
        lblmode.Text = "INS"
        ' Set here as well because lblmode_TextChanged does not fire when the mode is already INS.
        btnDelete.Enabled = False
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        clr()
        txtUserName.Focus()
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        ' AccessibleDescription is read as a string of rights letters; N is the letter Get_Right
        ' uses for adding new.
        If lblmode.Text = "INS" AndAlso Not Me.AccessibleDescription.Contains("N") Then MsgBox("Access Denied") : Exit Sub
        ' Get_Id gives MstUser keys from 1 up (an empty table gives Max as DBNull, Val("") = 0,
        ' then 0 + 1), so Id 0 matches no saved user in the duplicate check.
        If lblmode.Text = "INS" Then txtId.Text = 0
        If txtUserName.Text.Trim = "" Then
            MsgBox("Please Enter User Name")
            txtUserName.Focus()
            Exit Sub
        End If
        ' Only the password's digest together with the name is kept, so a new user, or one whose
        ' name changes, needs the password typed; otherwise an empty box keeps the old one.
        If txtPassword.Text.Trim = "" AndAlso txtUserName.Text.Trim <> OldName Then
            MsgBox("Please Enter Password")
            txtPassword.Focus()
            Exit Sub
        End If
        If cn.State = ConnectionState.Closed Then cn.Open()
        CmdCommit = cn.CreateCommand()
        CmdCommit.CommandText = "Select NmUser From MstUser Where NmUser=@Name And CdUser<>@Id"
        CmdCommit.Parameters.AddWithValue("@Name", txtUserName.Text.Trim)
        CmdCommit.Parameters.AddWithValue("@Id", Val(txtId.Text))
        ' ExecuteScalar returns Nothing when no other user (CdUser different from this one) has
        ' the name.
        If CmdCommit.ExecuteScalar() IsNot Nothing Then
            MsgBox("Duplicate User Name Found")
            txtUserName.Focus()
            Exit Sub
        End If
        ' ProcessData reads lblmode to decide between insert and update.
        ProcessData()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        lblmode.Text = "DEL"
        ' Answering No puts the mode back to EDIT, because the record stays loaded.
        If MsgBox("Are you Sure !, Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then ProcessData() Else lblmode.Text = "EDIT"
    End Sub

    ''' <summary>
    ''' Saves or deletes inside one transaction on ConCommit. A new user is first inserted with only
    ''' its key and then goes through the same Update as an edit, so both paths write the same
    ''' columns.
    ''' </summary>
    Private Sub ProcessData()
        ConCommit.Close()
        ConCommit.Open()
        Trans = ConCommit.BeginTransaction
        CmdCommit = ConCommit.CreateCommand
        CmdCommit.Transaction = Trans
        CmdCommit.Connection = ConCommit
        Try
            If lblmode.Text = "DEL" Then
                ' The user's rights go with the user.
                CmdCommit.Parameters.AddWithValue("@Id", CInt(txtId.Text))
                CmdCommit.CommandText = "Delete From MstUser Where CdUser=@Id"
                CmdCommit.ExecuteNonQuery()
                CmdCommit.CommandText = "Delete From MstUserRights Where UserId=@Id"
                CmdCommit.ExecuteNonQuery()
            Else
                If lblmode.Text = "INS" Then
                    ' Get_Id reads Max(CdUser) through cn, not through ConCommit or this
                    ' transaction.
                    txtId.Text = Get_Id("MstUser", "CdUser")
                    CmdCommit.CommandText = "Insert Into MstUser (CdUser) Values (@Id)"
                    CmdCommit.Parameters.AddWithValue("@Id", CInt(txtId.Text))
                    CmdCommit.ExecuteNonQuery()
                    CmdCommit.Parameters.Clear()
                End If
                ' Sign-in checks the digest of the password followed by the name in capitals.
                CmdCommit.CommandText = "Update MstUser Set NmUser=@NmUser,UserTy=@UserTy,FullName=@FullName,Desig=@Desig,BirthDate=@BirthDate,Mobile=@Mobile,Phone=@Phone," & _
                    "Add1=@Add1,Add2=@Add2,City=@City,State=@State,Email=@Email,cdus=@cdus,Userdt=@Userdt" & IIf(txtPassword.Text.Trim = "", "", ",Pwd=@Pwd") & " Where CdUser=@Id"
                ' Parameters are added in the order they appear in the SQL text, since positional
                ' binding (as with Jet) matches them by place. That is why @Pwd is added only when
                ' its clause is in the text, and @Id comes last.
                With CmdCommit.Parameters
                    .AddWithValue("@NmUser", txtUserName.Text.Trim.ToUpper)
                    .AddWithValue("@UserTy", cmbUserType.Text)
                    .AddWithValue("@FullName", txtFullName.Text)
                    .AddWithValue("@Desig", txtDesig.Text)
                    ' CObj lets If return either a Date or DBNull.Value.
                    .AddWithValue("@BirthDate", If(dtpBirthDate.Checked, CObj(dtpBirthDate.Value.Date), DBNull.Value))
                    .AddWithValue("@Mobile", txtMobile.Text)
                    .AddWithValue("@Phone", txtPhone.Text)
                    .AddWithValue("@Add1", txtAdd1.Text)
                    .AddWithValue("@Add2", txtAdd2.Text)
                    .AddWithValue("@City", txtCity.Text)
                    .AddWithValue("@State", txtState.Text)
                    .AddWithValue("@Email", txtEmail.Text)
                    ' Records which signed-in user saved the row, and on which day.
                    .AddWithValue("@cdus", UserCode)
                    .AddWithValue("@Userdt", Date.Today)
                    ' For example, password "abc" with user "ram" stores the first 32 hex
                    ' characters of the MD5 of "abcRAM". A renamed user therefore needs the
                    ' password typed again.
                    If txtPassword.Text.Trim <> "" Then .AddWithValue("@Pwd", Elrania_crypt(txtPassword.Text.Trim & txtUserName.Text.Trim.ToUpper, 32))
                    .AddWithValue("@Id", CInt(txtId.Text))
                End With
                CmdCommit.ExecuteNonQuery()
            End If
            Trans.Commit()
            ' The mode still holds its value here; clr below resets it to INS.
            If lblmode.Text = "INS" Then
                MsgBox("Data Inserted Successfully")
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Updated Successfully")
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Deleted Successfully")
            End If
            clr()
            ' Reloads the grid so an added, renamed or deleted user shows at once.
            findrecord()
            txtUserName.Focus()
        Catch ex As Exception
            Try
                ' Rollback is tried only while the transaction still has a connection.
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
                ' A failed delete goes back to EDIT, so the buttons again match the loaded record.
                ' A failed insert stays in INS, and the next save recomputes the Id.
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
        dgv1.Focus()
    End Sub

    Private Sub findrecord()
        ' A table of its own, so that the search lists of other open forms are left alone.
        Dim t As New DataTable
        ' DataAdapter runs on cn, outside ConCommit's transaction.
        DataAdapter("Select CdUser,NmUser,FullName,UserTy From MstUser Order By NmUser").Fill(t)
        dgv1.DataSource = t
        Call dgvControl(dgv1)
        ' CdUser stays first and hidden; the row handlers read it as Cells(0).
        dgv1.Columns("CdUser").Visible = False
        dgv1.Columns("NmUser").HeaderText = "User Name"
        dgv1.Columns("NmUser").Width = 180
        dgv1.Columns("FullName").HeaderText = "Full Name"
        dgv1.Columns("FullName").Width = 220
        dgv1.Columns("UserTy").HeaderText = "User Type"
    End Sub

    Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick
        If dgv1.Rows.Count < 1 OrElse dgv1.CurrentRow Is Nothing Then Exit Sub
        ' Cells(0) is the hidden CdUser column set up in findrecord.
        entno = dgv1.CurrentRow.Cells(0).Value
        Fil_data(entno)
        txtUserName.Focus()
    End Sub

    Private Sub Fil_data(ByVal id As Integer)
        ' V is the letter Get_Right uses for view; without it nothing is loaded and the mode is
        ' left as it was.
        If Not Me.AccessibleDescription.Contains("V") Then
            MsgBox("Access Denied")
            Exit Sub
        End If
        ' id is an Integer, so only a number goes into the SQL text.
        dr = ExecuteReader("Select * From MstUser Where CdUser=" & id)
        If dr.Read Then
            txtId.Text = dr("CdUser").ToString
            txtUserName.Text = dr("NmUser").ToString.Trim
            OldName = txtUserName.Text
            ' The password itself is not kept; left empty, the saved one stays.
            txtPassword.Text = ""
            ' Any stored type other than ADMIN, in any case, shows as User.
            cmbUserType.SelectedItem = IIf(dr("UserTy").ToString.ToUpper = "ADMIN", "Admin", "User")
            txtFullName.Text = dr("FullName").ToString
            txtDesig.Text = dr("Desig").ToString
            dtpBirthDate.Checked = Not IsDBNull(dr("BirthDate"))
            ' The value is assigned only when a date exists, because assigning DBNull to the
            ' picker would fail.
            If dtpBirthDate.Checked Then dtpBirthDate.Value = dr("BirthDate")
            txtMobile.Text = dr("Mobile").ToString
            txtPhone.Text = dr("Phone").ToString
            txtAdd1.Text = dr("Add1").ToString
            txtAdd2.Text = dr("Add2").ToString
            txtCity.Text = dr("City").ToString
            txtState.Text = dr("State").ToString
            txtEmail.Text = dr("Email").ToString
            ' Only a found row switches to EDIT; lblmode_TextChanged then sets Save and Delete
            ' from the E and D letters.
            lblmode.Text = "EDIT"
        End If
        dr.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' DEL leaves the buttons as they were, since it lasts only while the confirmation is open or
    ''' the delete runs.
    ''' </summary>
    Private Sub lblmode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblmode.TextChanged
        If lblmode.Text = "INS" Then
            btnDelete.Enabled = False : btnsave.Enabled = True
        ElseIf lblmode.Text = "EDIT" Then
            btnsave.Enabled = Me.AccessibleDescription.Contains("E")
            btnDelete.Enabled = Me.AccessibleDescription.Contains("D")
        End If
    End Sub

    Private Sub Fields_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserName.KeyPress, txtPassword.KeyPress, cmbUserType.KeyPress, txtFullName.KeyPress, txtDesig.KeyPress, dtpBirthDate.KeyPress, txtMobile.KeyPress, txtPhone.KeyPress, txtAdd1.KeyPress, txtAdd2.KeyPress, txtCity.KeyPress, txtState.KeyPress, txtEmail.KeyPress
        ' Enter in any entry field moves to the next control, as Tab does.
        If e.KeyChar = Chr(13) Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub FrmUserMaster_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        findrecord()
        txtUserName.Focus()
        If Not Me.AccessibleDescription.Contains("N") Then btnNew.Enabled = False
    End Sub

    Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled stops the grid from moving down a row on Enter, so the row that gets loaded
            ' is the one selected.
            e.Handled = True
            dgv1_DoubleClick(dgv1, EventArgs.Empty)
        End If
    End Sub
End Class
