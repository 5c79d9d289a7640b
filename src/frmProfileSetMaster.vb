''' <summary>
''' Profile Set Master: a set of profiles (MstCatagorySet, its profiles in MstCatagorySetSub by Sr)
''' with its own charges; Patient Entry adds the set's profiles and bills the set's charge.
''' </summary>
Public Class frmProfileSetMaster
    ''' <summary>
    ''' Id of the set last picked in dgv1, taken from the row's hidden first cell and handed to
    ''' Fil_data.
    ''' </summary>
    Dim entno As Integer
    ''' <summary>
    ''' Index of the current dgv1 row, held as text and used to look the row up again.
    ''' </summary>
    Dim rowid As String
    ''' <summary>
    ''' Backs dgv1; findrecord replaces it with a fresh DataSet on each refresh.
    ''' </summary>
    Dim Lstds As DataSet

    ''' <summary>
    ''' Escape takes the same path as the Exit button.
    ''' </summary>
    Private Sub frmProfileSetMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then btnExit_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub frmProfileSetMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both profile grids get the same two named columns, so MoveProfile and Fil_data can copy
        ' a row between them by column name.
        For Each g As DataGridView In {dgvCatagory, dgvCatagory1}
            g.Columns.Add("CatagoryId", "CatagoryId")
            g.Columns.Add("CatagoryName", "Profile Name")
            dgvControl(g)
            g.Columns("CatagoryId").Visible = False
            g.Columns("CatagoryName").Width = 375
        Next
        ' clr adds two-value rows to dgvCatagory, so it has to run after the columns exist.
        clr()
        Call dgvControl(dgv1)
    End Sub

    ''' <summary>
    ''' Returns the form to a new, empty set and rebuilds both profile lists from the database,
    ''' dropping any unsaved picks.
    ''' </summary>
    Private Sub clr()
        txtId.Text = "New"
        txtCatagorySetName.Text = ""
        txtPrintingName.Text = ""
        For Each t As TextBox In {txtCost, txtLabCharge, txtUrgentCharge, txtExpenses, txtCommission, txtDiscount}
            ' Each charge starts as 0 in the same "N0" format that Fil_data and Charges_Validating
            ' use.
            t.Text = CDbl(0).ToString("N0", info)
        Next
        CmbIsActive.SelectedItem = "YES"
        chkPrintProfileSetNameInBill.Checked = False
        ' Setting "INS" raises lblmode_TextChanged only when the text changes, so Delete is also
        ' disabled directly for the case where the form was already in insert mode.
        lblmode.Text = "INS"
        btnDelete.Enabled = False
        ' The active profiles to pick from, by name; the set's own are moved to dgvCatagory1.
        dgvCatagory.Rows.Clear()
        dgvCatagory1.Rows.Clear()
        ' Only active profiles are offered, so a set's profile that is no longer active is not
        ' found by Fil_data, does not reach the set's list, and is not written back on the next
        ' save.
        dr = ExecuteReader("Select CatagoryId,CatagoryName From MstCatagory Where IsActive<>0 Order By CatagoryName")
        While dr.Read
            dgvCatagory.Rows.Add(dr("CatagoryId"), dr("CatagoryName").ToString)
        End While
        dr.Close()
        cn.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        clr()
        txtCatagorySetName.Focus()
    End Sub

    ''' <summary>
    ''' Rights come from letters in AccessibleDescription: "N" is needed to add, and the edit right
    ''' is applied by lblmode_TextChanged through the Save button.
    ''' </summary>
    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        If lblmode.Text = "INS" AndAlso Not Me.AccessibleDescription.Contains("N") Then MsgBox("Access Denied") : Exit Sub
        ' An unsaved set has no id yet; 0 keeps the duplicate check below from excluding any
        ' existing set.
        If lblmode.Text = "INS" Then txtId.Text = 0
        If txtCatagorySetName.Text.Trim = "" Then
            MsgBox("Please Enter Profile Set Name")
            txtCatagorySetName.Focus()
            Exit Sub
        End If
        ' Sets with the trimmed name, other than this one, are counted as duplicates; editing set
        ' 5 and keeping its own name passes, because id 5 is excluded.
        If Qry("Select CatagorySetName From MstCatagorySet Where CatagorySetName=@Name And CatagorySetId<>@Id", txtCatagorySetName.Text.Trim, Val(txtId.Text)).ExecuteScalar() IsNot Nothing Then
            MsgBox("Duplicate Profile Set Name Found")
            txtCatagorySetName.Focus()
            Exit Sub
        End If
        ' ProcessData writes on ConCommit, a separate connection, so cn is closed once the check
        ' is done.
        cn.Close()
        ProcessData()
    End Sub

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The mode is set before the check so ProcessData takes the delete path; a refusal or a No
        ' puts it back to "EDIT".
        lblmode.Text = "DEL"
        ' A patient entry that took the set groups its bill by it, so the set is kept.
        If DoesRecordExist("MstCatagorySet", Val(txtId.Text)) Then
            MsgBox("Can't Delete, Exist in Patient Entry ! ! ! ")
            lblmode.Text = "EDIT"
            Exit Sub
        End If
        If MsgBox("Are you Sure !, Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then ProcessData() Else lblmode.Text = "EDIT"
    End Sub

    ''' <summary>
    ''' Insert, update and delete share one transaction chosen by lblmode. An insert first adds a
    ''' row holding only the new id, then falls through the same update as an edit, so both write
    ''' the fields and the profile list in one place.
    ''' </summary>
    Private Sub ProcessData()
        ' Closing first lets Open succeed even if an earlier call left the connection open.
        ConCommit.Close()
        ConCommit.Open()
        Trans = ConCommit.BeginTransaction
        CmdCommit = ConCommit.CreateCommand
        CmdCommit.Transaction = Trans
        CmdCommit.Connection = ConCommit
        Try
            If lblmode.Text = "INS" Then
                txtId.Text = Get_Id("MstCatagorySet", "CatagorySetId")
                ' Only the key is inserted here; the Update below fills the rest of the row.
                CmdCommit.CommandText = "Insert Into MstCatagorySet (CatagorySetId) Values (@Id)"
                AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
                CmdCommit.ExecuteNonQuery()
                ' Cleared so the following statement can add its own @Id.
                CmdCommit.Parameters.Clear()
            End If
            ' The set's profiles are written again on every save; a delete drops them with the set.
            CmdCommit.CommandText = "Delete From MstCatagorySetSub Where CatagorySetId=@Id"
            ' The set-row delete below reuses this @Id without clearing it.
            AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
            CmdCommit.ExecuteNonQuery()
            If lblmode.Text = "DEL" Then
                CmdCommit.CommandText = "Delete From MstCatagorySet Where CatagorySetId=@Id"
                CmdCommit.ExecuteNonQuery()
            Else
                CmdCommit.Parameters.Clear()
                ' Reached for both "INS" and "EDIT", which is why a new set needs its bare row
                ' inserted first.
                CmdCommit.CommandText = "Update MstCatagorySet Set CatagorySetName=@Name,PrintingName=@PrintingName,IsActive=@IsActive,Cost=@Cost,LabCharge=@LabCharge," & _
                    "UrgentCharge=@UrgentCharge,Expenses=@Expenses,Commission=@Commission,Discount=@Discount,PrintProfileSetNameInBill=@PrintName Where CatagorySetId=@Id"
                AddParameter(CmdCommit, "@Name", txtCatagorySetName.Text.Trim)
                AddParameter(CmdCommit, "@PrintingName", txtPrintingName.Text)
                AddParameter(CmdCommit, "@IsActive", CmbIsActive.Text = "YES")
                ' Charges are read back with Dbl from their formatted text.
                AddParameter(CmdCommit, "@Cost", Dbl(txtCost.Text))
                AddParameter(CmdCommit, "@LabCharge", Dbl(txtLabCharge.Text))
                AddParameter(CmdCommit, "@UrgentCharge", Dbl(txtUrgentCharge.Text))
                AddParameter(CmdCommit, "@Expenses", Dbl(txtExpenses.Text))
                AddParameter(CmdCommit, "@Commission", Dbl(txtCommission.Text))
                AddParameter(CmdCommit, "@Discount", Dbl(txtDiscount.Text))
                AddParameter(CmdCommit, "@PrintName", chkPrintProfileSetNameInBill.Checked)
                AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
                CmdCommit.ExecuteNonQuery()
                ' Sr follows the order of the set's list, from 1.
                CmdCommit.CommandText = "Insert Into MstCatagorySetSub (Sr,CatagorySetId,CatagoryId) Values (@Sr,@Id,@CatagoryId)"
                ' An empty set list writes no rows; three profiles are written with Sr 1, 2 and 3
                ' in grid order.
                For J As Integer = 0 To dgvCatagory1.RowCount - 1
                    CmdCommit.Parameters.Clear()
                    AddParameter(CmdCommit, "@Sr", J + 1)
                    AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
                    AddParameter(CmdCommit, "@CatagoryId", CInt(dgvCatagory1("CatagoryId", J).Value))
                    CmdCommit.ExecuteNonQuery()
                Next
            End If
            ' The set row and its profiles are committed together; a failure in any statement goes
            ' to the Catch and rolls all of them back.
            Trans.Commit()
            If lblmode.Text = "INS" Then
                MsgBox("Data Inserted Successfully")
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Updated Successfully")
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Deleted Successfully")
            End If
            ' clr returns the form to insert mode, and findrecord shows the changed list.
            clr()
            findrecord()
            txtCatagorySetName.Focus()
        Catch ex As Exception
            Try
                ' A SqlTransaction's Connection is Nothing once it has been committed or rolled
                ' back, so this skips a transaction that is already finished.
                If Not Trans.Connection Is Nothing Then Trans.Rollback()
            Catch ex2 As Exception
                If Not Trans.Connection Is Nothing Then MsgBox("An exception of type " & ex2.GetType().ToString() & " was encountered while attempting to roll back the transaction.")
            End Try
            ' The form keeps its values, so the user can retry; a failed delete goes back to edit
            ' mode.
            If lblmode.Text = "INS" Then
                MsgBox("Data Not Inserted " & vbCr & ex.ToString)
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Not Updated " & vbCr & ex.ToString)
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Not Deleted " & vbCr & ex.ToString)
                lblmode.Text = "EDIT"
            End If
        Finally
            ' Runs on success and failure alike, so the connection and transaction are released on
            ' both paths.
            CmdCommit.Dispose()
            ConCommit.Close()
            Trans.Dispose()
        End Try
    End Sub

    Private Sub findrecord()
        adp = DataAdapter("Select CatagorySetId,CatagorySetName,PrintingName,Cost From MstCatagorySet Order By CatagorySetName")
        Lstds = New DataSet
        adp.Fill(Lstds, "MstCatagorySet")
        ' The DataSet is new on each call, so the grid is rebound to the current table.
        dgv1.DataSource = Lstds.Tables(0)
        Call dgvControl(dgv1)
        ' CatagorySetId stays first and hidden; the row handlers read it as Cells(0).
        dgv1.Columns("CatagorySetId").Visible = False
        dgv1.Columns("CatagorySetName").HeaderText = "Profile Set Name"
        dgv1.Columns("CatagorySetName").Width = 170
        dgv1.Columns("PrintingName").Width = 150
        dgv1.Columns("Cost").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Cost").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    ''' <summary>
    ''' Also handles a single mouse click, so one click on a row loads it.
    ''' </summary>
    Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick, dgv1.MouseClick
        If dgv1.Rows.Count < 1 OrElse dgv1.CurrentRow Is Nothing Then Exit Sub
        rowid = dgv1.CurrentRow.Index
        ' The hidden id text is converted to Integer for Fil_data.
        entno = dgv1.Rows(rowid).Cells(0).Value.ToString
        Fil_data(entno)
    End Sub

    ''' <summary>
    ''' Requires the "V" right. It rebuilds the lists with clr before loading, so the set's profiles
    ''' are moved out of a complete pick list.
    ''' </summary>
    Private Sub Fil_data(ByVal id As Integer)
        If Not Me.AccessibleDescription.Contains("V") Then
            MsgBox("Access Denied")
            Exit Sub
        End If
        clr()
        Dim t As DataTable = Tbl("Select * From MstCatagorySet Where CatagorySetId=@Id", id)
        ' An id with no row leaves the form cleared in insert mode.
        If t.Rows.Count > 0 Then
            With t.Rows(0)
                txtId.Text = .Item("CatagorySetId").ToString
                txtCatagorySetName.Text = .Item("CatagorySetName").ToString
                txtPrintingName.Text = .Item("PrintingName").ToString
                txtCost.Text = Dbl(.Item("Cost")).ToString("N0", info)
                txtLabCharge.Text = Dbl(.Item("LabCharge")).ToString("N0", info)
                txtUrgentCharge.Text = Dbl(.Item("UrgentCharge")).ToString("N0", info)
                txtExpenses.Text = Dbl(.Item("Expenses")).ToString("N0", info)
                txtCommission.Text = Dbl(.Item("Commission")).ToString("N0", info)
                txtDiscount.Text = Dbl(.Item("Discount")).ToString("N0", info)
                ' A Null or false flag shows "NO".
                CmbIsActive.SelectedItem = If(IsDBNull(.Item("IsActive")) OrElse Not CBool(.Item("IsActive")), "NO", "YES")
                chkPrintProfileSetNameInBill.Checked = Not IsDBNull(.Item("PrintProfileSetNameInBill")) AndAlso CBool(.Item("PrintProfileSetNameInBill"))
            End With
            ' Enables Save and Delete according to the "E" and "D" rights.
            lblmode.Text = "EDIT"
        End If
        ' The set's profiles, in their order, move from the list to pick from into the set's list.
        For Each r As DataRow In Tbl("Select CatagoryId From MstCatagorySetSub Where CatagorySetId=@Id Order By Sr", id).Rows
            For Each rw As DataGridViewRow In dgvCatagory.Rows
                If CInt(rw.Cells("CatagoryId").Value) = CInt(r("CatagoryId")) Then
                    dgvCatagory1.Rows.Add(rw.Cells("CatagoryId").Value, rw.Cells("CatagoryName").Value)
                    dgvCatagory.Rows.Remove(rw)
                    ' Leaves the scan right after a row is removed, rather than going on through a
                    ' collection that has just changed.
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub dgvCatagory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvCatagory.KeyDown, dgvCatagory1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled keeps the grid from also moving down a row on Enter.
            e.Handled = True
            MoveProfile(sender)
        End If
    End Sub

    Private Sub dgvCatagory_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvCatagory.MouseDoubleClick, dgvCatagory1.MouseDoubleClick
        MoveProfile(sender)
    End Sub

    ''' <summary>
    ''' Moves the current profile from one list to the other: a picked one goes to the end of the
    ''' set, one taken out goes back among the profiles by name.
    ''' </summary>
    Private Sub MoveProfile(ByVal g As DataGridView)
        If g.CurrentRow Is Nothing Then Exit Sub
        Dim rw As DataGridViewRow = g.CurrentRow
        ' Works from either grid: the target is whichever grid did not raise the event.
        Dim Other As DataGridView = If(g Is dgvCatagory, dgvCatagory1, dgvCatagory)
        Other.Rows.Add(rw.Cells("CatagoryId").Value, rw.Cells("CatagoryName").Value)
        ' Only the pick list is sorted; the set's list keeps its order, which becomes Sr on save.
        If Other Is dgvCatagory Then dgvCatagory.Sort(dgvCatagory.Columns("CatagoryName"), System.ComponentModel.ListSortDirection.Ascending)
        ' The row is removed only after its values have been copied into the other grid.
        g.Rows.Remove(rw)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The mode label drives the buttons. "DEL" changes neither, and "INS" enables Save without the
    ''' "N" right, which btn_save_Click checks itself.
    ''' </summary>
    Private Sub lblmode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblmode.TextChanged
        If lblmode.Text = "INS" Then
            btnDelete.Enabled = False : btnsave.Enabled = True
        ElseIf lblmode.Text = "EDIT" Then
            btnsave.Enabled = Me.AccessibleDescription.Contains("E")
            btnDelete.Enabled = Me.AccessibleDescription.Contains("D")
        End If
    End Sub

    Private Sub Fields_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCatagorySetName.KeyPress, txtPrintingName.KeyPress, CmbIsActive.KeyPress, chkPrintProfileSetNameInBill.KeyPress, txtCost.KeyPress, txtLabCharge.KeyPress, txtUrgentCharge.KeyPress, txtExpenses.KeyPress, txtCommission.KeyPress, txtDiscount.KeyPress
        ' Enter on the set name fills a blank printing name; "Lipid Panel" with no printing name
        ' gives the printing name "Lipid Panel".
        If e.KeyChar = Chr(13) AndAlso sender Is txtCatagorySetName AndAlso txtPrintingName.Text = "" Then txtPrintingName.Text = txtCatagorySetName.Text
        key13(Asc(e.KeyChar))
    End Sub

    Private Sub Charges_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCost.Validating, txtLabCharge.Validating, txtUrgentCharge.Validating, txtExpenses.Validating, txtCommission.Validating, txtDiscount.Validating
        ' Each charge is rewritten with no decimal places as it is left, matching the format clr
        ' and Fil_data use.
        sender.Text = Dbl(sender.Text).ToString("N0", info)
    End Sub

    Private Sub frmProfileSetMaster_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The list of sets is filled once the form is on screen.
        findrecord()
        txtCatagorySetName.Focus()
        ' Without the "N" right, New stays disabled for the whole session of the form.
        If Not Me.AccessibleDescription.Contains("N") Then btnNew.Enabled = False
    End Sub

    Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on a row loads it as a click does, then moves focus to the name for editing.
            dgv1_DoubleClick(dgv1, EventArgs.Empty)
            txtCatagorySetName.Focus()
        End If
    End Sub
End Class
