''' <summary>
''' Maintains the MstLab table from one form: the entry fields insert, update or delete a single lab
''' row, and a grid on panel1 lists all labs so a double-click or Enter loads one back into the
''' fields. The text of lblmode (INS, EDIT or DEL) is the shared state: clr and Fil_data set it, its
''' TextChanged handler enables the buttons, and ProcessData reads it to choose the SQL inside one
''' transaction. Letters in the form's AccessibleDescription gate actions: N allows new entries, V
''' loading a row, E saving edits and D deleting.
''' </summary>
Public Class FrmLabMaster
    ''' <summary>
    ''' Holds the LabId of the chosen grid row, converted from the text of its first cell.
    ''' </summary>
    Private entno As Integer            ' Get rowvalue
    ''' <summary>
    ''' Holds the grid row index as text, set just before the id is read from that row.
    ''' </summary>
    Private rowid As String

    Private Sub FrmLabMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then btnExit_Click(Me, EventArgs.Empty)
    End Sub
    Private Sub Frm_MstLab_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lays panel1 exactly over Panel2, so the search grid covers the entry area whenever it is
        ' shown.
        panel1.Size = Panel2.Size
        panel1.Location = Panel2.Location
        clr()
        Call dgvControl(dgv1)
    End Sub
    Private Sub clr()
        txtId.Text = "New"
        txtLabName.Text = "" : txtSeries.Text = ""
        txtRemarks.Text = ""
        txtLabName.Focus()
        lblmode.Text = "INS"
        lbltitle.Text = "Lab Master"
        panel1.Visible = False
        btnDelete.Enabled = False
    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        clr()
    End Sub
    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        If lblmode.Text = "INS" AndAlso Me.AccessibleDescription.Contains("N") = False Then MsgBox("Access Denied") : Exit Sub
        ' A new row has no id yet, so 0 is used to give the duplicate query below a number to
        ' exclude.
        If lblmode.Text = "INS" Then txtId.Text = 0
        ' Check Mandatory Fields
        If txtLabName.Text = "" Then
            MsgBox("Please Enter Lab Name")
            txtLabName.Focus() : Exit Sub
        End If
        If txtSeries.Text = "" Then
            MsgBox("Please Enter Case No. Series")
            txtSeries.Focus() : Exit Sub
        End If
        ' duplicate checking
        sql = "Select LabName From MstLab Where LabName='" & txtLabName.Text.Replace("'", "''") & "' and LabId<>" & txtId.Text
        If cn.State = ConnectionState.Closed Then cn.Open()
        If ExecuteScalar(sql) IsNot Nothing Then
            MsgBox("Duplicate Lab Name Found")
            txtLabName.Focus()
        Else
            cn.Close()
            ProcessData()
            ' When the form is opened with Tag "Help", it closes itself after a successful save.
            If Me.Tag = "Help" AndAlso txtId.Text = "New" Then Me.Tag = "" : Me.Close()
        End If
    End Sub
    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        lblmode.Text = "DEL"
        ' Deletion is refused while any MstPatient row still refers to this LabId.
        If ExecuteScalar("Select Top 1 LabId From MstPatient Where LabId= " & txtId.Text) IsNot Nothing Then
            MsgBox("Can't Delete, Exist in Patient Entry ! ! ! ")
            cn.Close() : lblmode.Text = "EDIT"
        Else
            cn.Close()
            ' Answering No restores EDIT, whose TextChanged handler re-applies the E and D
            ' permissions to the buttons.
            If MsgBox("Are you Sure !, Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then ProcessData() Else lblmode.Text = "EDIT"
        End If
    End Sub
    Private Sub ProcessData()
        Dim rowAfftected As Integer = 0
        ' Closing first lets Open succeed even if a previous call left the connection open.
        ConCommit.Close() : ConCommit.Open()
        Trans = ConCommit.BeginTransaction()
        CmdCommit = ConCommit.CreateCommand() : CmdCommit.Transaction = Trans
        CmdCommit.Connection = ConCommit
        Try
            If lblmode.Text = "DEL" Then
                If DoesRecordExist("MstLab", txtId.Text) = True Then
                    ' Exit Sub inside Try still runs the Finally block, so the command, connection
                    ' and transaction are released on this path too.
                    lblmode.Text = "EDIT" : Trans.Rollback() : Exit Sub
                Else
                    CmdCommit.CommandText = "Delete From MstLab Where LabId = " & txtId.Text
                    rowAfftected = CmdCommit.ExecuteNonQuery()
                End If
            Else
                If lblmode.Text = "INS" Then
                    ' A new row is inserted with only its id, and the shared Update below then
                    ' fills the other columns, so inserts and edits write the same fields.
                    txtId.Text = Get_Id("MstLab", "LabId")
                    CmdCommit.CommandText = "Insert Into MstLab (LabId) Values (" & txtId.Text & ")"
                    rowAfftected = CmdCommit.ExecuteNonQuery()
                End If
                ' CInt turns "12" into 12; non-numeric text such as "abc" throws, which lands in
                ' the Catch, rolls back and reports the failure for the current mode.
                CmdCommit.CommandText = "Update MstLab Set LabName='" & txtLabName.Text.Replace("'", "''") & "', CaseNoSeries=" & CInt(txtSeries.Text) & _
                                        ",Remarks='" & txtRemarks.Text.Replace("'", "''") & "' Where LabId=" & txtId.Text
                rowAfftected = CmdCommit.ExecuteNonQuery()
            End If
            Trans.Commit()
            If lblmode.Text = "INS" Then
                MsgBox("Data Inserted Successfully")
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Updated Successfully")
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Deleted Successfully")
            End If
            Call clr()
        Catch ex As Exception
            Try
                ' A transaction that has already ended has no connection, so rollback is attempted
                ' only while one is still attached.
                If Not (Trans.Connection Is Nothing) Then Trans.Rollback()
            Catch ex2 As Exception
                If Not (Trans.Connection Is Nothing) Then MsgBox("An exception of type " + ex2.GetType().ToString() + " was encountered while attempting to roll back the transaction.")
            End Try
            If lblmode.Text = "INS" Then
                MsgBox("Data Not Inserted " & Chr(13) & ex.ToString())
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Not Updated " & Chr(13) & ex.ToString())
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Not Deleted " & Chr(13) & ex.ToString())
                ' The loaded row still exists after a failed delete, so the mode returns to EDIT.
                lblmode.Text = "EDIT"
            End If
        Finally
            CmdCommit.Dispose() : ConCommit.Close() : Trans.Dispose()
        End Try
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        panel1.BringToFront()
        panel1.Visible = True
        findrecord()
        lbltitle.Text = "Lab Search"
    End Sub
    Private Sub findrecord()
        ' Fills the grid with every lab, sorted by name.
        adp = DataAdapter("select LabId,LabName,Remarks from MstLab Order By LabName")
        ds = New DataSet()
        adp.Fill(ds, "MstLab")
        dgv1.DataSource = ds.Tables(0)
        Call dgvControl(dgv1)
        ' LabId stays in column 0 though hidden, because the double-click and Enter handlers read
        ' the id from Cells(0).
        dgv1.Columns("LabId").Visible = False
        dgv1.Columns("LabName").HeaderText = "Lab Name"
        dgv1.Focus()
    End Sub
    Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick
        If dgv1.Rows.Count < 1 Then Exit Sub
        rowid = dgv1.CurrentRow.Index
        ' The cell text is converted to Integer on assignment to entno.
        entno = dgv1.Rows(rowid).Cells(0).Value.ToString
        Call Fil_data(entno)
        lbltitle.Text = "Lab Master"
        panel1.Visible = False
    End Sub
    Private Sub Fil_data(ByVal id As Integer)
        ' Without V the fields are left unchanged and only the access-denied message is shown.
        If Me.AccessibleDescription.Contains("V") = False Then GoTo L1
        dr = ExecuteReader("select * from MstLab where LabId=" & id.ToString & "")
        If dr.Read Then
            txtId.Text = dr.Item("LabId").ToString
            txtLabName.Text = dr.Item("LabName").ToString
            ' A NULL CaseNoSeries is shown as 0 so the series field is never empty for a loaded
            ' row.
            txtSeries.Text = IIf(IsDBNull(dr.Item("CaseNoSeries")) = True, 0, dr.Item("CaseNoSeries"))
            txtRemarks.Text = dr.Item("Remarks").ToString
            ' Setting EDIT fires lblmode_TextChanged, which enables Save and Delete by the E and D
            ' letters.
            lblmode.Text = "EDIT"
        End If
        dr.Close()
        panel1.Visible = False             ' Make Grid Invisible
        txtLabName.Focus()
        Exit Sub
L1:     MsgBox("Access Denied")
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnExit1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit1.Click
        panel1.Visible = False
        clr()
    End Sub
    Private Sub lblmode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblmode.TextChanged
        If lblmode.Text = "INS" Then
            ' New entries cannot be deleted, and Save stays enabled since btn_save_Click checks
            ' the N letter itself.
            btnDelete.Enabled = False : btnsave.Enabled = True
        ElseIf lblmode.Text = "EDIT" Then
            If Me.AccessibleDescription.Contains("E") = True Then btnsave.Enabled = True Else btnsave.Enabled = False
            If Me.AccessibleDescription.Contains("D") = True Then btnDelete.Enabled = True Else btnDelete.Enabled = False
        End If
    End Sub
    Private Sub txtTestGroup_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLabName.KeyPress, txtRemarks.KeyPress, txtSeries.KeyPress
        ' Pressing Enter in any of the three text boxes moves focus to the next control.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then SendKeys.Send("{Tab}")
    End Sub
    Private Sub Frm_MstLab_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        txtLabName.Focus()
        If Me.AccessibleDescription.Contains("N") = True Then Exit Sub
        ' Without N the New button is disabled once the form is shown.
        btnNew.Enabled = False
    End Sub

    Private Sub dgv1_KeyDown(sender As Object, e As KeyEventArgs) Handles dgv1.KeyDown
        ' Enter in the grid loads the current row the same way a double-click does.
        If e.KeyCode = Keys.Enter Then
            If dgv1.Rows.Count < 1 Then Exit Sub
            rowid = dgv1.CurrentRow.Index
            entno = dgv1.Rows(rowid).Cells(0).Value.ToString
            Call Fil_data(entno)
            lbltitle.Text = "Lab Master"
            panel1.Visible = False
        End If
    End Sub
End Class
