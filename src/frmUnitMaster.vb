''' <summary>
''' Maintains one unit table (MstUnit, or MstItemUnit as UnitTable picks) through a grid list and an
''' edit panel. The text of lblmode is the form's mode: clr sets INS, loading a grid row sets EDIT,
''' and delete sets DEL. lblmode_TextChanged enables the buttons from that mode. Rights arrive as
''' letters in AccessibleDescription: N for inserting, V for loading a row, and E and D for saving
''' and deleting in EDIT mode. Saves and deletes are first checked on the shared cn connection, then
''' written by ProcessData in one transaction on ConCommit, after which the form clears and the grid
''' reloads.
''' </summary>
Public Class frmUnitMaster
    Dim entno As Integer
    Dim rowid As String
    ''' <summary>
    ''' Data set bound to the grid; findrecord replaces it on every reload.
    ''' </summary>
    Dim Lstds As DataSet
    ''' <summary>MstUnit holds the test units; the item menu sets MstItemUnit before showing the form.</summary>
    Friend UnitTable As String = "MstUnit"

    Private Sub frmUnitMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then btnExit_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub frmUnitMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the item-unit table retitles the form; lbltitle then copies whichever title
        ' applies.
        If UnitTable = "MstItemUnit" Then Me.Text = "Item Unit Master"
        lbltitle.Text = Me.Text
        clr()
        Call dgvControl(dgv1)
    End Sub

    Private Sub clr()
        ' "New" marks an unsaved unit; btn_save_Click reads it back to tell whether a save went
        ' through.
        txtId.Text = "New"
        txtUnitName.Text = ""
        txtRemarks.Text = ""
        lblmode.Text = "INS"
        btnDelete.Enabled = False
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        clr()
        txtUnitName.Focus()
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        ' The N check comes before validation, so a user without it sees only the denial.
        If lblmode.Text = "INS" AndAlso Not Me.AccessibleDescription.Contains("N") Then MsgBox("Access Denied") : Exit Sub
        ' A new unit queries the duplicate check with id 0; ProcessData later replaces it with an
        ' id from Get_Id.
        If lblmode.Text = "INS" Then txtId.Text = 0
        If txtUnitName.Text.Trim = "" Then
            MsgBox("Please Enter Unit Name")
            txtUnitName.Focus()
            Exit Sub
        End If
        ' Another unit of the same name is a duplicate; the unit's own row is left out.
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim c As Common.DbCommand = cn.CreateCommand()
        c.CommandText = "Select UnitName From " & UnitTable & " Where UnitName=@Name And UnitId<>@Id"
        AddParameter(c, "@Name", txtUnitName.Text.Trim)
        AddParameter(c, "@Id", Val(txtId.Text))
        If c.ExecuteScalar() IsNot Nothing Then
            MsgBox("Duplicate Unit Name Found")
            txtUnitName.Focus()
            Exit Sub
        End If
        cn.Close()
        ProcessData()
        ' Opened for help from a lookup, the form closes after one successful save.
        If Me.Tag = "Help" AndAlso txtId.Text = "New" Then Me.Tag = "" : Me.Close()
    End Sub

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' DEL is not handled by lblmode_TextChanged, so the buttons keep their EDIT state during
        ' the check and confirmation; each refusal sets EDIT again.
        lblmode.Text = "DEL"
        ' Tests keep the unit by name, so a unit a test still names is not deleted.
        If UnitTable = "MstUnit" Then
            Dim c As Common.DbCommand = cn.CreateCommand()
            If cn.State = ConnectionState.Closed Then cn.Open()
            c.CommandText = "Select Top 1 TestId From MstTest Where Unit=@Name"
            AddParameter(c, "@Name", txtUnitName.Text.Trim)
            If c.ExecuteScalar() IsNot Nothing Then
                MsgBox("Can't Delete, Exist in Test Master ! ! ! ")
                cn.Close()
                lblmode.Text = "EDIT"
                Exit Sub
            End If
            cn.Close()
        End If
        If MsgBox("Are you Sure !, Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then ProcessData() Else lblmode.Text = "EDIT"
    End Sub

    Private Sub ProcessData()
        ' Closing first lets the connection open afresh whatever state an earlier call left it in.
        ConCommit.Close()
        ConCommit.Open()
        Trans = ConCommit.BeginTransaction
        CmdCommit = ConCommit.CreateCommand
        CmdCommit.Transaction = Trans
        CmdCommit.Connection = ConCommit
        Try
            If lblmode.Text = "DEL" Then
                CmdCommit.CommandText = "Delete From " & UnitTable & " Where UnitId=@Id"
                AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
                CmdCommit.ExecuteNonQuery()
            Else
                If lblmode.Text = "INS" Then
                    ' Inserting writes only the new UnitId; the update below then fills the name
                    ' and remarks for both insert and edit.
                    txtId.Text = Get_Id(UnitTable, "UnitId")
                    CmdCommit.CommandText = "Insert Into " & UnitTable & " (UnitId) Values (@Id)"
                    AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
                    CmdCommit.ExecuteNonQuery()
                    ' The command is reused, so without clearing, the insert's @Id would stay in
                    ' the collection alongside the update's parameters.
                    CmdCommit.Parameters.Clear()
                End If
                CmdCommit.CommandText = "Update " & UnitTable & " Set UnitName=@Name, Remarks=@Remarks Where UnitId=@Id"
                AddParameter(CmdCommit, "@Name", txtUnitName.Text.Trim)
                AddParameter(CmdCommit, "@Remarks", txtRemarks.Text)
                AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
                CmdCommit.ExecuteNonQuery()
            End If
            ' Commit comes before the messages and the reload, so an error in those still reaches
            ' the Catch with the data already saved.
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
            txtUnitName.Focus()
        Catch ex As Exception
            Try
                ' A committed or rolled-back transaction has no Connection, so rollback is skipped
                ' when the failure came after Commit.
                If Not Trans.Connection Is Nothing Then Trans.Rollback()
            Catch ex2 As Exception
                If Not Trans.Connection Is Nothing Then MsgBox("An exception of type " & ex2.GetType().ToString() & " was encountered while attempting to roll back the transaction.")
            End Try
            ' INS and EDIT stay as they were, so the user can correct the entry and save again.
            If lblmode.Text = "INS" Then
                MsgBox("Data Not Inserted " & vbCr & ex.ToString)
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Not Updated " & vbCr & ex.ToString)
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Not Deleted " & vbCr & ex.ToString)
                ' Setting EDIT again re-enables the buttons for the row still loaded.
                lblmode.Text = "EDIT"
            End If
        Finally
            ' Runs on success and failure alike, so ConCommit ends each call closed.
            CmdCommit.Dispose()
            ConCommit.Close()
            Trans.Dispose()
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        findrecord()
    End Sub

    Private Sub findrecord()
        adp = DataAdapter("Select UnitId,UnitName,Remarks From " & UnitTable & " Order By UnitName")
        Lstds = New DataSet
        ' The table takes UnitTable's name, but the grid binds to the first table by position.
        adp.Fill(Lstds, UnitTable)
        dgv1.DataSource = Lstds.Tables(0)
        Call dgvControl(dgv1)
        ' UnitId stays first and hidden; the row handlers read it as Cells(0).
        dgv1.Columns("UnitId").Visible = False
        dgv1.Columns("UnitName").HeaderText = "Unit Name"
        dgv1.Columns("UnitName").Width = 200
        dgv1.Columns("Remarks").Width = 180
    End Sub

    Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick, dgv1.MouseClick
        ' Also wired to MouseClick, so a single click loads the row; the guard covers an empty
        ' grid or no current row.
        If dgv1.Rows.Count < 1 OrElse dgv1.CurrentRow Is Nothing Then Exit Sub
        rowid = dgv1.CurrentRow.Index
        ' Cells(0) is UnitId; its text converts to Integer on assignment.
        entno = dgv1.Rows(rowid).Cells(0).Value.ToString
        Fil_data(entno)
    End Sub

    Private Sub Fil_data(ByVal id As Integer)
        ' Without V the row is not loaded and the mode stays as it was.
        If Not Me.AccessibleDescription.Contains("V") Then
            MsgBox("Access Denied")
            Exit Sub
        End If
        dr = ExecuteReader("Select * From " & UnitTable & " Where UnitId=" & id)
        ' With no matching row, the fields and the mode are left untouched.
        If dr.Read Then
            txtId.Text = dr.Item("UnitId").ToString
            txtUnitName.Text = dr.Item("UnitName").ToString
            txtRemarks.Text = dr.Item("Remarks").ToString
            ' EDIT raises lblmode_TextChanged, which grants Save and Delete from the E and D
            ' letters.
            lblmode.Text = "EDIT"
        End If
        dr.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub lblmode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblmode.TextChanged
        If lblmode.Text = "INS" Then
            btnDelete.Enabled = False : btnsave.Enabled = True
        ElseIf lblmode.Text = "EDIT" Then
            btnsave.Enabled = Me.AccessibleDescription.Contains("E")
            btnDelete.Enabled = Me.AccessibleDescription.Contains("D")
        End If
    End Sub

    Private Sub txtUnitName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUnitName.KeyPress, txtRemarks.KeyPress
        ' Enter in either text box moves focus as Tab would.
        If e.KeyChar = Chr(13) Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub frmUnitMaster_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The list is first loaded here, once the form is on screen, not in Load.
        findrecord()
        txtUnitName.Focus()
        ' The Save handler separately refuses INS mode without N.
        If Not Me.AccessibleDescription.Contains("N") Then btnNew.Enabled = False
    End Sub

    Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled keeps the grid from moving to the next row, so Enter loads the row it was
            ' pressed on.
            e.Handled = True
            dgv1_DoubleClick(dgv1, EventArgs.Empty)
            txtUnitName.Focus()
        End If
    End Sub
End Class
