''' <summary>
''' Maintains profile notes, each a name plus an RTF description in MstProfileNote, with the edit
''' mode kept in lblmode as INS, EDIT or DEL. Saving needs the N letter in AccessibleDescription and
''' rejects duplicate names, then ProcessData writes inside one transaction on ConCommit. Deleting
''' is refused while any MstCatagory row still uses the note. Grid clicks load a note through
''' Fil_data, which needs the V letter. Each change of lblmode sets the buttons from the E and D
''' letters.
''' </summary>
Public Class frmProfileNoteMaster
    Dim entno As Integer
    Dim rowid As String
    Dim Lstds As DataSet

    Private Sub frmProfileNoteMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form through the exit button's handler.
        If e.KeyCode = Keys.Escape Then btnExit_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub frmProfileNoteMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        clr()
        Call dgvControl(dgv1)
    End Sub

    ''' <summary>
    ''' btnDelete is also disabled here because lblmode's TextChanged does not fire when the mode is
    ''' already INS.
    ''' </summary>
    Private Sub clr()
        txtId.Text = "New"
        txtProfileNoteName.Text = ""
        rtbProfileNoteDesc.Text = ""
        lblmode.Text = "INS"
        btnDelete.Enabled = False
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        clr()
        txtProfileNoteName.Focus()
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        If lblmode.Text = "INS" AndAlso Not Me.AccessibleDescription.Contains("N") Then MsgBox("Access Denied") : Exit Sub
        ' A new note uses id 0 in the duplicate check, so its name is compared with every stored
        ' note. In EDIT the note's own id is excluded, so saving an unchanged name passes.
        If lblmode.Text = "INS" Then txtId.Text = 0
        If txtProfileNoteName.Text.Trim = "" Then
            MsgBox("Please Enter Profile Note Name")
            txtProfileNoteName.Focus()
            Exit Sub
        End If
        ' The duplicate query runs on cn, outside the save transaction.
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim c As Common.DbCommand = cn.CreateCommand()
        c.CommandText = "Select ProfileNoteName From MstProfileNote Where ProfileNoteName=@Name And ProfileNoteId<>@Id"
        AddParameter(c, "@Name", txtProfileNoteName.Text.Trim)
        AddParameter(c, "@Id", Val(txtId.Text))
        If c.ExecuteScalar() IsNot Nothing Then
            MsgBox("Duplicate Profile Note Name Found")
            txtProfileNoteName.Focus()
            Exit Sub
        End If
        cn.Close()
        ' A successful ProcessData ends in clr, which sets txtId back to New. The Help check below
        ' relies on this to close the form only after a save went through.
        ProcessData()
        ' Opened for help from the profile master's note lookup, the form closes after one successful save.
        If Me.Tag = "Help" AndAlso txtId.Text = "New" Then Me.Tag = "" : Me.Close()
    End Sub

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        lblmode.Text = "DEL"
        ' The mode is set to DEL before the check and put back to EDIT when the note is still in
        ' use or the user answers No.
        If ExecuteScalar("Select Top 1 CatagoryId From MstCatagory Where ProfileNoteId=" & Val(txtId.Text)) IsNot Nothing Then
            MsgBox("Can't Delete, Exist in Profile Master ! ! ! ")
            cn.Close()
            lblmode.Text = "EDIT"
            Exit Sub
        End If
        cn.Close()
        If MsgBox("Are you Sure !, Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then ProcessData() Else lblmode.Text = "EDIT"
    End Sub

    ''' <summary>
    ''' Runs the insert, update or delete for the current lblmode in one transaction, then clears
    ''' the form and reloads the list. Any exception rolls back and is reported by mode.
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
                CmdCommit.CommandText = "Delete From MstProfileNote Where ProfileNoteId=@Id"
                ' txtId must hold a numeric id here, as loaded by Fil_data.
                AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
                CmdCommit.ExecuteNonQuery()
            Else
                If lblmode.Text = "INS" Then
                    ' A new id from Get_Id is inserted as a bare row, and the shared Update below
                    ' fills in its name and description.
                    txtId.Text = Get_Id("MstProfileNote", "ProfileNoteId")
                    CmdCommit.CommandText = "Insert Into MstProfileNote (ProfileNoteId) Values (@Id)"
                    AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
                    CmdCommit.ExecuteNonQuery()
                    ' The @Id added for the insert is cleared so the Update does not carry it
                    ' twice.
                    CmdCommit.Parameters.Clear()
                End If
                ' The note is kept as RTF with its quotes as CHR(39) and CHR(34), the way the
                ' profile master reads it back.
                CmdCommit.CommandText = "Update MstProfileNote Set ProfileNoteName=@Name, ProfileNoteDesc=@Desc Where ProfileNoteId=@Id"
                AddParameter(CmdCommit, "@Name", txtProfileNoteName.Text.Trim)
                ' The note is stored with its quotes replaced by tokens, so an apostrophe in don't
                ' is saved as donCHR(39)t.
                AddParameter(CmdCommit, "@Desc", rtbProfileNoteDesc.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"))
                AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
                CmdCommit.ExecuteNonQuery()
            End If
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
            txtProfileNoteName.Focus()
        Catch ex As Exception
            Try
                ' Connection is Nothing once the transaction has finished, so rollback is tried
                ' only while it is still live.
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
                ' A failed delete goes back to EDIT so the loaded note stays editable.
                lblmode.Text = "EDIT"
            End If
        Finally
            ' This runs on every path, so ConCommit is closed even after an error.
            CmdCommit.Dispose()
            ConCommit.Close()
            Trans.Dispose()
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        findrecord()
    End Sub

    ''' <summary>
    ''' Each call uses a new DataSet as the grid's source. The hidden first column holds the id that
    ''' the row handlers read.
    ''' </summary>
    Private Sub findrecord()
        adp = DataAdapter("Select ProfileNoteId,ProfileNoteName From MstProfileNote Order By ProfileNoteName")
        Lstds = New DataSet
        adp.Fill(Lstds, "MstProfileNote")
        dgv1.DataSource = Lstds.Tables(0)
        Call dgvControl(dgv1)
        dgv1.Columns("ProfileNoteId").Visible = False
        dgv1.Columns("ProfileNoteName").HeaderText = "Profile Note Name"
        dgv1.Columns("ProfileNoteName").Width = 380
    End Sub

    ''' <summary>
    ''' Handles both click and double-click. CurrentRow can be Nothing even when rows exist, hence
    ''' the second test.
    ''' </summary>
    Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick, dgv1.MouseClick
        If dgv1.Rows.Count < 1 OrElse dgv1.CurrentRow Is Nothing Then Exit Sub
        rowid = dgv1.CurrentRow.Index
        entno = dgv1.Rows(rowid).Cells(0).Value.ToString
        Fil_data(entno)
    End Sub

    ''' <summary>
    ''' Needs the V letter. The description is decoded from the CHR tokens, and text not starting
    ''' with {\rtf is loaded as plain text, because assigning non-RTF text to Rtf throws.
    ''' </summary>
    Private Sub Fil_data(ByVal id As Integer)
        If Not Me.AccessibleDescription.Contains("V") Then
            MsgBox("Access Denied")
            Exit Sub
        End If
        dr = ExecuteReader("Select * From MstProfileNote Where ProfileNoteId=" & id)
        If dr.Read Then
            txtId.Text = dr.Item("ProfileNoteId").ToString
            txtProfileNoteName.Text = dr.Item("ProfileNoteName").ToString
            rtbProfileNoteDesc.Text = ""
            Dim Desc As String = dr.Item("ProfileNoteDesc").ToString.Replace("CHR(39)", "'").Replace("CHR(34)", """")
            If Desc.StartsWith("{\rtf") Then rtbProfileNoteDesc.Rtf = Desc Else rtbProfileNoteDesc.Text = Desc
            ' Moving to EDIT fires lblmode_TextChanged, which sets the save and delete buttons
            ' from the E and D letters.
            lblmode.Text = "EDIT"
        End If
        dr.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' DEL is not handled, so the buttons keep their EDIT state during a delete.
    ''' </summary>
    Private Sub lblmode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblmode.TextChanged
        If lblmode.Text = "INS" Then
            btnDelete.Enabled = False : btnsave.Enabled = True
        ElseIf lblmode.Text = "EDIT" Then
            btnsave.Enabled = Me.AccessibleDescription.Contains("E")
            btnDelete.Enabled = Me.AccessibleDescription.Contains("D")
        End If
    End Sub

    Private Sub txtProfileNoteName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProfileNoteName.KeyPress
        ' Enter acts as Tab and moves focus to the next control.
        If e.KeyChar = Chr(13) Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub frmProfileNoteMaster_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        findrecord()
        txtProfileNoteName.Focus()
        ' Without the N letter, the New button cannot start a new note.
        If Not Me.AccessibleDescription.Contains("N") Then btnNew.Enabled = False
    End Sub

    Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled stops the grid's own Enter move to the next row, so the row that gets loaded
            ' is the current one.
            e.Handled = True
            dgv1_DoubleClick(dgv1, EventArgs.Empty)
            txtProfileNoteName.Focus()
        End If
    End Sub
End Class
