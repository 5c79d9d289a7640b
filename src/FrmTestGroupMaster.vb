''' <summary>
''' Test groups (MstTestGroup) and their tests in order (MstTestGroupSub). A group that patient
''' entries already use at its latest revision gets a new revision when its tests are saved
''' again, so the old entries keep the tests they were made with.
''' </summary>
Public Class FrmTestGroupMaster
    ''' <summary>
    ''' Holds the TestGroupId of the group last picked from the list. It is taken from the hidden
    ''' first cell of dgv1 and passed to Fil_data.
    ''' </summary>
    Dim entno As Integer
    ''' <summary>
    ''' Holds the grid index of the picked row in dgv1, as a string.
    ''' </summary>
    Dim rowid As String
    ''' <summary>
    ''' Holds the group list that findrecord fills. txtSearchGroupName_TextChanged filters its first
    ''' table in place instead of querying again.
    ''' </summary>
    Dim Grpds As New DataSet

    Private Sub FrmTestGroupMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then btnExit_Click(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Both grids get the same named columns, because MoveTest copies a row between them cell by
    ''' cell using those names.
    ''' </summary>
    Private Sub Frm_MstTestGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each Dgv As DataGridView In New DataGridView() {dgvTest, dgvTest1}
            Dgv.Columns.Add("TestId", "TestId")
            Dgv.Columns.Add("TestName", "Test Name")
            Dgv.Columns.Add("PrintingName", "Printing Name")
            Dgv.Columns.Add("TestFor", "M/F")
            Dgv.Columns.Add("Age", "Age")
            dgvControl(Dgv)
            ' TestId stays in the grid but is hidden. ProcessData reads it from dgvTest1 to write
            ' MstTestGroupSub.
            Dgv.Columns("TestId").Visible = False
            Dgv.Columns("TestName").Width = 190
            Dgv.Columns("PrintingName").Width = 190
            Dgv.Columns("TestFor").Width = 35
            Dgv.Columns("Age").Width = 55
        Next
        clr()
    End Sub

    ''' <summary>
    ''' Puts the form back into insert mode and reloads the offered tests, so every test starts on
    ''' the offered side and the chosen list is empty.
    ''' </summary>
    Private Sub clr()
        txtId.Text = "New"
        txtTestGroupName.Text = ""
        txtPrintingName.Text = ""
        txtRemarks.Text = ""
        txtCost.Text = "0" : txtLabCharge.Text = "0" : txtUrgentCharge.Text = "0" : txtExpenses.Text = "0" : txtCommission.Text = "0"
        CmbIsActive.SelectedItem = "YES"
        lblmode.Text = "INS"
        btnDelete.Enabled = False
        ' Every active test and sub group is offered; the chosen ones move to dgvTest1.
        If dgvTest.RowCount > 0 Then dgvTest.Rows.Clear()
        If dgvTest1.RowCount > 0 Then dgvTest1.Rows.Clear()
        dr = ExecuteReader("Select TestId,TestName,PrintingName,TestFor,AgeFrom,AgeTo From MstTest Where IsActive<>0 Order By TestName")
        While dr.Read
            ' The Age cell is empty when AgeFrom plus AgeTo is zero, and otherwise reads
            ' "from-to". For example, AgeFrom 12 and AgeTo 60 show as "12-60".
            dgvTest.Rows.Add(dr("TestId"), dr("TestName").ToString, dr("PrintingName").ToString, dr("TestFor").ToString, IIf(Val(dr("AgeFrom").ToString) + Val(dr("AgeTo").ToString) = 0, "", Val(dr("AgeFrom").ToString) & "-" & Val(dr("AgeTo").ToString)))
        End While
        dr.Close()
        cn.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        clr()
        txtTestGroupName.Focus()
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        ' AccessibleDescription carries rights letters, and N is needed to add a group.
        If lblmode.Text = "INS" AndAlso Not Me.AccessibleDescription.Contains("N") Then MsgBox("Access Denied") : Exit Sub
        ' In insert mode the id becomes 0. Val of it is then 0, so the duplicate check below
        ' compares the name against every stored group.
        If lblmode.Text = "INS" Then txtId.Text = 0
        If txtTestGroupName.Text.Trim = "" Then
            MsgBox("Please Enter Test Group Name")
            txtTestGroupName.Focus()
            Exit Sub
        End If
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim c As Common.DbCommand = cn.CreateCommand()
        c.CommandText = "Select TestGroupName From MstTestGroup Where TestGroupName=@Name And TestGroupId<>@Id"
        AddParameter(c, "@Name", txtTestGroupName.Text.Trim)
        AddParameter(c, "@Id", Val(txtId.Text))
        ' Any row returned means another group id already has this name, so the save stops before
        ' ProcessData runs.
        If c.ExecuteScalar() IsNot Nothing Then
            MsgBox("Duplicate Test Group Name Found")
            txtTestGroupName.Focus()
            Exit Sub
        End If
        cn.Close()
        ProcessData()
        ' On success ProcessData calls clr, which sets txtId back to "New". A form opened with Tag
        ' "Help" therefore closes after a successful save, and it stays open after a failed one.
        If Me.Tag = "Help" AndAlso txtId.Text = "New" Then Me.Tag = "" : Me.Close()
    End Sub

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        lblmode.Text = "DEL"
        ' A group used by any patient entry, at any revision, cannot be deleted. The mode goes
        ' back to EDIT so the buttons match the loaded group again.
        If ExecuteScalar("Select Top 1 TestGroupId From TrnTestSub Where TestGroupId=" & Val(txtId.Text)) IsNot Nothing Then
            MsgBox("Can't Delete, Exist in Patient Entry ! ! ! ")
            cn.Close() : lblmode.Text = "EDIT"
            Exit Sub
        End If
        ' The same refusal applies while any profile row in MstCatagorySub still lists the group.
        If ExecuteScalar("Select Top 1 TestGroupId From MstCatagorySub Where TestGroupId=" & Val(txtId.Text)) IsNot Nothing Then
            MsgBox("Can't Delete, Exist in Profile Master ! ! ! ")
            cn.Close() : lblmode.Text = "EDIT"
            Exit Sub
        End If
        cn.Close()
        If MsgBox("Are you Sure !, Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then ProcessData() Else lblmode.Text = "EDIT"
    End Sub

    ''' <summary>
    ''' All writes go through ConCommit inside one transaction, so a failure part way leaves neither
    ''' header, tests nor profile revisions changed. The lookups through ExecuteScalar run outside
    ''' that transaction.
    ''' </summary>
    Private Sub ProcessData()
        Dim Rev As Integer = 1
        ' The connection is closed before it is opened so that the transaction always starts on a
        ' freshly opened connection.
        ConCommit.Close()
        ConCommit.Open()
        Trans = ConCommit.BeginTransaction
        CmdCommit = ConCommit.CreateCommand
        CmdCommit.Transaction = Trans
        CmdCommit.Connection = ConCommit
        Try
            If lblmode.Text = "DEL" Then
                ' Rows are deleted from the child table MstTestGroupSub first and from the header
                ' MstTestGroup second, and every revision of the group goes.
                For Each Tbl As String In New String() {"MstTestGroupSub", "MstTestGroup"}
                    CmdCommit.Parameters.Clear()
                    CmdCommit.CommandText = "Delete From " & Tbl & " Where TestGroupId=@Id"
                    AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
                    CmdCommit.ExecuteNonQuery()
                Next
            Else
                If lblmode.Text = "INS" Then
                    ' A new group takes an id from Get_Id and starts at revision 1, the value Rev
                    ' was given at the top of the method.
                    txtId.Text = Get_Id("MstTestGroup", "TestGroupId")
                    CmdCommit.CommandText = "Insert Into MstTestGroup (TestGroupId,Revision) Values (@Id,@Rev)"
                Else
                    ' A group with no header row yields a null Max, whose ToString is empty, so
                    ' Val gives 0.
                    Rev = Val(ExecuteScalar("Select Max(Revision) From MstTestGroup Where TestGroupId=" & CInt(txtId.Text)).ToString)
                    ' For example, group 7 at revision 2 that has patient entries gets a new
                    ' header row at revision 3, and its revision 2 tests stay untouched. Without
                    ' entries, the revision 2 test rows are deleted and written again.
                    If ExecuteScalar("Select Top 1 TestGroupId From TrnTestSub Where TestGroupId=" & CInt(txtId.Text) & " And Revision=" & Rev) IsNot Nothing Then
                        ' In use: the saved tests become a new revision, and profiles follow it.
                        Rev = Rev + 1
                        CmdCommit.CommandText = "Insert Into MstTestGroup (TestGroupId,Revision) Values (@Id,@Rev)"
                    Else
                        CmdCommit.CommandText = "Delete From MstTestGroupSub Where TestGroupId=@Id And Revision=@Rev"
                    End If
                End If
                ' These two parameters serve whichever command was chosen above. Both the header
                ' insert and the sub delete use @Id and @Rev.
                AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
                AddParameter(CmdCommit, "@Rev", Rev)
                CmdCommit.ExecuteNonQuery()
                CmdCommit.Parameters.Clear()
                ' The Update is keyed on both id and revision, so only the row for the current
                ' revision takes the form's values and older revisions keep theirs.
                CmdCommit.CommandText = "Update MstTestGroup Set GroupDate=@Date, TestGroupName=@Name, PrintingName=@PName, Remarks=@Remarks, Cost=@Cost, LabCharge=@Lab, UrgentCharge=@Urgent, Expenses=@Exp, Commission=@Com, IsActive=@Active Where TestGroupId=@Id And Revision=@Rev"
                AddParameter(CmdCommit, "@Date", Date.Today)
                AddParameter(CmdCommit, "@Name", txtTestGroupName.Text.Trim)
                AddParameter(CmdCommit, "@PName", txtPrintingName.Text)
                AddParameter(CmdCommit, "@Remarks", txtRemarks.Text)
                AddParameter(CmdCommit, "@Cost", Val(txtCost.Text))
                AddParameter(CmdCommit, "@Lab", Val(txtLabCharge.Text))
                AddParameter(CmdCommit, "@Urgent", Val(txtUrgentCharge.Text))
                AddParameter(CmdCommit, "@Exp", Val(txtExpenses.Text))
                AddParameter(CmdCommit, "@Com", Val(txtCommission.Text))
                ' IsActive is stored as a boolean, true only when the combo reads YES.
                AddParameter(CmdCommit, "@Active", CmbIsActive.SelectedItem = "YES")
                AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
                AddParameter(CmdCommit, "@Rev", Rev)
                CmdCommit.ExecuteNonQuery()
                ' Tests are written in the order they appear in dgvTest1, numbered from 1. The Up
                ' and Down buttons set this order.
                For J As Integer = 0 To dgvTest1.RowCount - 1
                    CmdCommit.Parameters.Clear()
                    CmdCommit.CommandText = "Insert Into MstTestGroupSub (TestGroupId,Revision,SrNo,TestId) Values (@Id,@Rev,@Sr,@Test)"
                    AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
                    AddParameter(CmdCommit, "@Rev", Rev)
                    AddParameter(CmdCommit, "@Sr", J + 1)
                    AddParameter(CmdCommit, "@Test", CInt(dgvTest1.Item("TestId", J).Value))
                    CmdCommit.ExecuteNonQuery()
                Next
                CmdCommit.Parameters.Clear()
                ' Every profile row for this group is pointed at the revision just written, so
                ' profiles use the newest test list.
                CmdCommit.CommandText = "Update MstCatagorySub Set Revision=@Rev Where TestGroupId=@Id"
                AddParameter(CmdCommit, "@Rev", Rev)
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
            ' After a commit the form is reset, and the group list is reloaded so a new or renamed
            ' group shows at its latest revision.
            clr()
            findrecord()
            txtTestGroupName.Focus()
        Catch ex As Exception
            Try
                ' Rollback is tried only while the transaction still has a connection. A failed
                ' rollback is reported, and then the original error is shown.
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
                ' After a failed delete the mode returns to EDIT, so lblmode_TextChanged sets the
                ' buttons for the group still on screen.
                lblmode.Text = "EDIT"
            End If
        Finally
            ' The Finally block runs on both paths, so the command, the connection and the
            ' transaction are released whether or not the work committed.
            CmdCommit.Dispose()
            ConCommit.Close()
            Trans.Dispose()
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        findrecord()
    End Sub

    ''' <summary>Lists each group once, at its latest revision.</summary>
    Private Sub findrecord()
        ' Clearing the tables makes the Fill below build a new table rather than add rows to the
        ' one already there.
        Grpds.Tables.Clear()
        adp = DataAdapter("Select A.TestGroupId,A.TestGroupName,A.PrintingName,A.Cost From MstTestGroup A Where A.Revision=(Select Max(B.Revision) From MstTestGroup B Where B.TestGroupId=A.TestGroupId) Order By A.TestGroupName")
        adp.Fill(Grpds, "MstTestGroup")
        dgv1.DataSource = Grpds.Tables("MstTestGroup")
        dgvControl(dgv1)
        dgv1.Columns("TestGroupId").Visible = False
        dgv1.Columns("TestGroupName").HeaderText = "Test Group Name"
        dgv1.Columns("TestGroupName").Width = 170
        dgv1.Columns("PrintingName").HeaderText = "Printing Name"
        dgv1.Columns("PrintingName").Width = 150
        dgv1.Columns("Cost").Width = 60
        dgv1.Columns("Cost").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Private Sub txtSearchGroupName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchGroupName.TextChanged
        ' Until findrecord has run there is no table to filter.
        If Grpds.Tables.Count = 0 Then Exit Sub
        Dim searchText As String = EscapeLike(txtSearchGroupName.Text)
        ' The typed text, passed through EscapeLike, can match anywhere in the name or the
        ' printing name. Typing "cbc" therefore keeps groups whose name or printing name contains
        ' "cbc".
        Grpds.Tables(0).DefaultView.RowFilter = "[TestGroupName] Like '%" & searchText & "%' Or [PrintingName] Like '%" & searchText & "%'"
    End Sub

    ''' <summary>
    ''' The handler is wired to MouseClick as well as DoubleClick, so a single click already loads
    ''' the group.
    ''' </summary>
    Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick, dgv1.MouseClick
        If dgv1.Rows.Count < 1 OrElse dgv1.CurrentRow Is Nothing Then Exit Sub
        rowid = dgv1.CurrentRow.Index
        ' Cell 0 is TestGroupId, the first column of the list query. It is converted to Integer as
        ' it is stored in entno.
        entno = dgv1.Rows(rowid).Cells(0).Value.ToString
        Fil_data(entno)
    End Sub

    Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            dgv1_DoubleClick(dgv1, EventArgs.Empty)
            txtTestGroupName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The V rights letter is needed to view a group. The group is always read at its highest
    ''' revision, which is the one ProcessData edits.
    ''' </summary>
    Private Sub Fil_data(ByVal id As Integer)
        If Not Me.AccessibleDescription.Contains("V") Then
            MsgBox("Access Denied")
            Exit Sub
        End If
        ' clr runs first so the offered grid holds every active test before this group's tests are
        ' moved out of it.
        clr()
        Dim Rev As Integer = Val(ExecuteScalar("Select Max(Revision) From MstTestGroup Where TestGroupId=" & id).ToString)
        dr = ExecuteReader("Select * From MstTestGroup Where TestGroupId=" & id & " And Revision=" & Rev)
        If dr.Read Then
            txtId.Text = dr("TestGroupId").ToString
            txtTestGroupName.Text = dr("TestGroupName").ToString
            txtPrintingName.Text = dr("PrintingName").ToString
            txtRemarks.Text = dr("Remarks").ToString
            txtCost.Text = Val(dr("Cost").ToString) : txtLabCharge.Text = Val(dr("LabCharge").ToString)
            txtUrgentCharge.Text = Val(dr("UrgentCharge").ToString) : txtExpenses.Text = Val(dr("Expenses").ToString)
            txtCommission.Text = Val(dr("Commission").ToString)
            ' A null IsActive shows as YES.
            CmbIsActive.SelectedItem = IIf(IsDBNull(dr("IsActive")) OrElse dr("IsActive"), "YES", "NO")
            lblmode.Text = "EDIT"
        End If
        dr.Close()
        ' The group's tests move from the offered list to the chosen one, in their saved order.
        dr = ExecuteReader("Select TestId From MstTestGroupSub Where TestGroupId=" & id & " And Revision=" & Rev & " Order By SrNo")
        While dr.Read
            ' A saved test that is not in the offered list, for example one no longer active,
            ' finds no match and is not moved to the chosen list.
            For i As Integer = 0 To dgvTest.RowCount - 1
                If dgvTest.Item("TestId", i).Value.ToString = dr("TestId").ToString Then
                    MoveTest(dgvTest, dgvTest1, i)
                    Exit For
                End If
            Next
        End While
        dr.Close()
    End Sub

    ''' <summary>
    ''' The copy is appended at the end of ToDgv, so a test added to the chosen list always goes
    ''' last. The source row is removed only after it has been copied.
    ''' </summary>
    Private Sub MoveTest(ByVal FromDgv As DataGridView, ByVal ToDgv As DataGridView, ByVal Index As Integer)
        Dim rw As DataGridViewRow = FromDgv.Rows(Index)
        ToDgv.Rows.Add(rw.Cells("TestId").Value, rw.Cells("TestName").Value, rw.Cells("PrintingName").Value, rw.Cells("TestFor").Value, rw.Cells("Age").Value)
        FromDgv.Rows.RemoveAt(Index)
    End Sub

    Private Sub dgvTest_MouseDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTest.MouseDoubleClick
        If dgvTest.CurrentRow IsNot Nothing Then MoveTest(dgvTest, dgvTest1, dgvTest.CurrentRow.Index)
    End Sub

    Private Sub dgvTest1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTest1.MouseDoubleClick
        If dgvTest1.CurrentRow Is Nothing Then Exit Sub
        MoveTest(dgvTest1, dgvTest, dgvTest1.CurrentRow.Index)
        ' A test moved back is re-sorted by name so the offered list stays alphabetical.
        dgvTest.Sort(dgvTest.Columns("TestName"), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    Private Sub dgvTest_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvTest.KeyDown
        ' Handled stops the grid from moving down a row before the current row is moved.
        If e.KeyCode = Keys.Enter Then e.Handled = True : dgvTest_MouseDoubleClick(dgvTest, e)
    End Sub

    Private Sub dgvTest1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvTest1.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : dgvTest1_MouseDoubleClick(dgvTest1, e)
    End Sub

    ''' <summary>
    ''' One handler serves both buttons, and the sender decides the direction. Moving row 0 up gives
    ''' -1 and row RowCount-1 down gives RowCount, so both leave the list unchanged.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUp.Click, btnDown.Click
        If dgvTest1.CurrentRow Is Nothing Then Exit Sub
        Dim i As Integer = dgvTest1.CurrentRow.Index
        Dim NewIndex As Integer = i + IIf(sender Is btnUp, -1, 1)
        If NewIndex < 0 OrElse NewIndex >= dgvTest1.RowCount Then Exit Sub
        Dim rw As DataGridViewRow = dgvTest1.Rows(i)
        dgvTest1.Rows.RemoveAt(i)
        ' Removing the row and inserting that same row at the new index moves it.
        dgvTest1.Rows.Insert(NewIndex, rw)
        ' Moving the current cell onto the moved row means repeated presses keep moving the same
        ' test.
        dgvTest1.CurrentCell = dgvTest1.Rows(NewIndex).Cells("TestName")
    End Sub

    ''' <summary>
    ''' The first offered test whose name starts with the typed text, ignoring case and surrounding
    ''' spaces, is scrolled to and selected. An empty box gives a length of 0, so row 0 matches.
    ''' </summary>
    Private Sub txtSearchTestName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchTestName.TextChanged
        Dim n As Integer = txtSearchTestName.Text.Trim.Length
        For i As Integer = 0 To dgvTest.RowCount - 1
            If Strings.Left(dgvTest.Rows(i).Cells("TestName").Value.ToString, n).ToUpper = txtSearchTestName.Text.Trim.ToUpper Then
                dgvTest.FirstDisplayedScrollingRowIndex = i
                dgvTest.CurrentCell = dgvTest.Rows(i).Cells("TestName")
                Exit For
            End If
        Next
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' INS always allows saving. EDIT allows saving only with the E rights letter and deleting only
    ''' with D.
    ''' </summary>
    Private Sub lblmode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblmode.TextChanged
        If lblmode.Text = "INS" Then
            btnDelete.Enabled = False : btnsave.Enabled = True
        ElseIf lblmode.Text = "EDIT" Then
            btnsave.Enabled = Me.AccessibleDescription.Contains("E")
            btnDelete.Enabled = Me.AccessibleDescription.Contains("D")
        End If
    End Sub

    Private Sub txtTestGroupName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTestGroupName.KeyPress, txtPrintingName.KeyPress, txtRemarks.KeyPress, txtCost.KeyPress, txtLabCharge.KeyPress, txtUrgentCharge.KeyPress, txtExpenses.KeyPress, txtCommission.KeyPress
        ' Enter acts as Tab, so the fields can be filled from the keyboard.
        If e.KeyChar = Chr(13) Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub txtTestGroupName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTestGroupName.Leave
        ' The printing name defaults to the group name, but only while it is empty, so a typed
        ' printing name is kept.
        If txtPrintingName.Text = "" Then txtPrintingName.Text = txtTestGroupName.Text
    End Sub

    Private Sub Frm_MstTestGroup_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The list is loaded once the form is shown, so the name search has a table to filter from
        ' the start.
        findrecord()
        ' Group charges are entered here only when the charges are taken per test group.
        grpCost.Enabled = (ChargeOn = "Test Group")
        txtTestGroupName.Focus()
        ' Without the N rights letter, New stays disabled for as long as the form is open.
        If Not Me.AccessibleDescription.Contains("N") Then btnNew.Enabled = False
    End Sub
End Class
