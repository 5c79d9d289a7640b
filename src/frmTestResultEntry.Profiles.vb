Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    Private Sub dgvCatagory_MouseUp(sender As Object, e As MouseEventArgs) Handles dgvCatagory.MouseUp
        If dgvCatagory.CurrentCell Is Nothing Then

        ElseIf dgvCatagory.CurrentCell.ColumnIndex = dgvCatagory.Columns("CatChk").Index Then
            ' Clicking the CatChk check box moves the current cell to a neighbouring row, which
            ' makes the grid commit the check edit before RefreshChkBox reads it. The first row
            ' moves down and every other row moves up. A lone row commits the edit directly.
            If dgvCatagory.RowCount = 1 Then
                dgvCatagory.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ElseIf dgvCatagory.CurrentRow.Index = 0 Then
                dgvCatagory.CurrentCell = dgvCatagory.Rows(dgvCatagory.CurrentRow.Index + 1).Cells("CatChk")
            Else
                dgvCatagory.CurrentCell = dgvCatagory.Rows(dgvCatagory.CurrentRow.Index - 1).Cells("CatChk")
            End If
            RefreshChkBox()
        End If

        If LoadingData = False Then
            If Not dgvCatagory.CurrentCell Is Nothing AndAlso dgvCatagory("RowNo", dgvCatagory.CurrentRow.Index).Value > 0 Then
                ' RowNo holds a 1-based position in dgvTest, so subtract 1 for the row index. For
                ' example, RowNo 5 scrolls to row index 4. A value of 0 or less falls through to
                ' scrolling dgvTest back to its first row.
                dgvTest.FirstDisplayedScrollingRowIndex = dgvCatagory("RowNo", dgvCatagory.CurrentRow.Index).Value - 1
                dgvTest.CurrentCell = dgvTest.Rows(dgvCatagory("RowNo", dgvCatagory.CurrentRow.Index).Value - 1).Cells("TestName")
                btnCatagoryName.Text = dgvTest.CurrentRow.Cells("CatagoryName").Value
                dgvCatagory.Focus()
            Else
                If dgvTest.RowCount > 0 Then
                    dgvTest.FirstDisplayedScrollingRowIndex = 0
                    btnCatagoryName.Text = dgvTest.Rows(0).Cells("CatagoryName").Value
                End If
            End If
        End If
    End Sub

    Private Sub dgvCatagory_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgvCatagory.MouseClick
        ' A (left) click on the tick picks or drops the profile; the right button offers the sets.
        ' MouseUp then commits the tick and shows the ticks again from CatSel.
        If e.Button = MouseButtons.Left AndAlso dgvCatagory.CurrentCell IsNot Nothing AndAlso dgvCatagory.CurrentCell.ColumnIndex = dgvCatagory.Columns("CatChk").Index Then SelectProfile(dgvCatagory.CurrentRow.Index)
    End Sub

    Private Sub dgvCatagory_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgvCatagory.MouseDown
        ' The right button offers the profile sets.
        If e.Button = MouseButtons.Right Then ShowProfileSet()
    End Sub

    Private Sub dgvCatagory_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgvCatagory.KeyDown
        ' As lblCatagory says: Enter picks or drops the profile, Esc goes on to the charges (F2, for
        ' result entry, is the form's). Up from the first row goes back to the search box.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If dgvCatagory.CurrentRow IsNot Nothing Then SelectProfile(dgvCatagory.CurrentRow.Index)
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            MoveFocus(dgvCatagory, 1)
        ElseIf e.KeyCode = Keys.Up AndAlso (dgvCatagory.CurrentRow Is Nothing OrElse dgvCatagory.CurrentRow.Index = 0) Then
            txtSearchCatagory.Focus()
        End If
    End Sub

    Private Sub dgvCatagory_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles dgvCatagory.KeyPress
        ' Space picks like Enter; typing a name carries on in the search box.
        If e.KeyChar = " "c AndAlso dgvCatagory.CurrentRow IsNot Nothing Then
            e.Handled = True
            SelectProfile(dgvCatagory.CurrentRow.Index)
        ElseIf Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = True
            txtSearchCatagory.Focus()
            txtSearchCatagory.Text &= e.KeyChar
            txtSearchCatagory.SelectionStart = txtSearchCatagory.Text.Length
        End If
    End Sub

    Private Sub dgvCatagory_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgvCatagory.KeyUp
        ' Moving through the profiles brings a picked profile's tests into view, as a click does.
        If LoadingData = False AndAlso dgvCatagory.CurrentRow IsNot Nothing AndAlso dgvCatagory("RowNo", dgvCatagory.CurrentRow.Index).Value > 0 Then
            dgvTest.FirstDisplayedScrollingRowIndex = dgvCatagory("RowNo", dgvCatagory.CurrentRow.Index).Value - 1
            btnCatagoryName.Text = dgvTest.Rows(dgvCatagory("RowNo", dgvCatagory.CurrentRow.Index).Value - 1).Cells("CatagoryName").Value & ""
        End If
    End Sub

    Private Sub dgvCatagory_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvCatagory.CellEnter
        ' The rate of the profile under the cursor.
        txtCatCost.Text = Dbl(dgvCatagory("CatCost", e.RowIndex).Value).ToString("N0", info)
    End Sub

    Private Sub dgvCatagory_CellLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvCatagory.CellLeave
        txtCatCost.Text = "0"
    End Sub

    Private Sub dgvCatagory_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles dgvCatagory.GotFocus
        ' The key help under the grid blinks while the grid has the focus.
        tmrCatagory.Start()
    End Sub

    Private Sub dgvCatagory_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles dgvCatagory.LostFocus
        tmrCatagory.Stop()
        lblCatagory.ForeColor = Color.MediumBlue
    End Sub

    ''' <summary>
    ''' Picks the profile of row r of the profile grid, adding its tests to the test grid and its
    ''' charges to DtCharge, or drops a picked one with its test rows and charges. The bound row is
    ''' taken first, because the list re-sorts picked profiles to the top as CatSel changes.
    ''' </summary>
    Private Sub SelectProfile(ByVal r As Integer)
        Dim Cat As DataRow = CType(dgvCatagory.Rows(r).DataBoundItem, DataRowView).Row
        If Val(Cat("CatSel").ToString) = 1 Then
            For i As Integer = dgvTest.RowCount - 1 To 0 Step -1
                If Val(dgvTest("CatagoryId", i).Value & "") = Cat("CatId") Then dgvTest.Rows.RemoveAt(i)
            Next
            For Each Charge As DataRow In DtCharge.Select("CatagoryId=" & Cat("CatId"))
                DtCharge.Rows.Remove(Charge)
            Next
            Cat("CatSel") = 0 : Cat("CatSetId") = 0
        Else
            Cat("CatSel") = 1
            AddNewProfile = True
            AddProfileTest(Cat("CatId"), Cat("CatName").ToString, Dbl(Cat("CatCost")), Dbl(Cat("CatLabCharge")), Dbl(Cat("CatUrgentCharge")), Dbl(Cat("CatExpenses")), Dbl(Cat("CatCommission")), Dbl(Cat("CatDiscount")), Cat("CatPrintingName").ToString, 0)
            AddNewProfile = False
        End If
        AskForPatientSave = True : AskForResultSave = True
        RefreshRow()
        Cal_Charge()
        RefreshChkBox()
    End Sub

    ''' <summary>
    ''' The tick column is not part of the bound profile list, so after each change (which re-sorts
    ''' the list) the pending edit is committed and every tick is set again from CatSel.
    ''' </summary>
    Private Sub RefreshChkBox()
        dgvCatagory.EndEdit()
        If TypeOf dgvCatagory.DataSource Is DataTable Then BindingContext(dgvCatagory.DataSource).EndCurrentEdit()
        For Each Cat As DataGridViewRow In dgvCatagory.Rows
            Cat.Cells("CatChk").Value = (Val(Cat.Cells("CatSel").Value & "") = 1)
        Next
    End Sub

    ''' <summary>
    ''' Notes against each profile (RowNo) where its heading row stands in the test grid, counted
    ''' from 1, or 0 when it is not there, as LoadData does on loading. Only changed values are
    ''' written, since each write re-sorts the list.
    ''' </summary>
    Private Sub RefreshRow()
        If Not DsCatagory.Tables.Contains("Catagory") Then Exit Sub
        For Each Cat As DataRow In DsCatagory.Tables("Catagory").Rows
            Dim No As Integer = 0
            For RowNo As Integer = 0 To dgvTest.RowCount - 1
                If Val(dgvTest("TestId", RowNo).Value & "") = 0 AndAlso Val(dgvTest("TestGroupId", RowNo).Value & "") = 0 AndAlso Val(dgvTest("CatagoryId", RowNo).Value & "") = Cat("CatId") Then
                    No = RowNo + 1
                    Exit For
                End If
            Next
            If Val(Cat("RowNo").ToString) <> No Then Cat("RowNo") = No
        Next
    End Sub

    ''' <summary>
    ''' Lists the active profile sets; Enter or a double click on one adds its profiles
    ''' (AddFromProfileSet).
    ''' </summary>
    Private Sub ShowProfileSet()
        sql = "Select CatagorySetId,CatagorySetName As [Profile Set] From MstCatagorySet Where IsActive<>0 Order By CatagorySetName"
        adp = DataAdapter(sql)
        Dim Sets As New DataTable
        adp.Fill(Sets)
        dgvProfileSet.DataSource = Sets
        dgvProfileSet.Columns("CatagorySetId").Visible = False
        dgvProfileSet.Columns("Profile Set").Width = dgvProfileSet.Width - 5
        pnlProfileSet.Visible = True
        pnlProfileSet.BringToFront()
        dgvProfileSet.Focus()
    End Sub

    Private Sub txtSearchCatagory_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSearchCatagory.TextChanged
        ' The profile list shows the names that begin with the typed text ("[" and quotes taken
        ' literally, as the lookups do).
        If Not DsCatagory.Tables.Contains("Catagory") Then Exit Sub
        DsCatagory.Tables("Catagory").DefaultView.RowFilter = "CatName Like '" & EscapeLike(txtSearchCatagory.Text) & "%'"
        RefreshChkBox()
    End Sub

    Private Sub txtSearchCatagory_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSearchCatagory.KeyDown
        If e.KeyCode = Keys.Down Then dgvCatagory.Focus()
        If e.KeyCode = Keys.Up Then MoveFocus(txtSearchCatagory, -1)
    End Sub

    Private Sub txtSearchCatagory_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtSearchCatagory.KeyPress
        ' Enter goes to the found profiles, where Enter picks one.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            dgvCatagory.Focus()
        End If
    End Sub

    Private Sub txtSearchCatagory_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSearchCatagory.KeyUp
        ' F3 offers the profile sets, as F3 offers help in the lookups.
        If e.KeyCode = Keys.F3 Then ShowProfileSet()
    End Sub

    Private Sub btnCatagoryName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles btnCatagoryName.TextChanged
        ' With no profile to name, the heading keeps the form's title.
        If btnCatagoryName.Text = "" Then btnCatagoryName.Text = "Test Result Entry"
    End Sub

    Private Sub btnCloseSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSet.Click
        pnlProfileSet.Visible = False
        txtSearchCatagory.Focus()

    End Sub

    Private Sub dgvProfileSet_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvProfileSet.KeyDown
        Dim SetId As Integer = 0
        If e.KeyCode = Keys.Enter Then
            SetId = dgvProfileSet("CatagorySetId", dgvProfileSet.CurrentRow.Index).Value
            AddFromProfileSet(SetId)
        End If
    End Sub

    Private Sub AddFromProfileSet(ByVal SetId As Integer)
        Dim ds As New System.Data.DataSet
        Dim i As Integer
        Dim j As Integer
        Dim intCatagoryId As Integer
        Dim CatagoryId As Integer
        Dim CatagoryName As String
        Dim PrintCatagoryName As String
        Dim CatagoryCost As Double
        Dim CatagoryLabCharges As Double
        Dim CatagoryUrgentCharge As Double
        Dim CatagoryCommission As Double
        Dim CatagoryExpenses As Double
        Dim CatagoryDiscount As Double
        Dim Cost As Double
        Dim SubTotal As Double
        Dim LabCharge As Double
        Dim UrgentCharge As Double
        Dim Discount As Double
        Dim Amount As Double

        CostOn = "S"
        sql = "Select " & _
              "CatagoryId " & _
              "From MstCatagorySetSub " & _
              "Where CatagorySetId = " & SetId & _
              " Order By Sr"
        adp = DataAdapter(sql)
        ds.Clear()
        adp.Fill(ds, "MstProfileSet")
        ' Each category in the set is added once, in the Sr order stored for the set.
        For i = 0 To ds.Tables("MstProfileSet").Rows.Count - 1
            intCatagoryId = ds.Tables("MstProfileSet").Rows(i).Item("CatagoryId")
            ' This scan assumes the selected categories (CatSel = "1") sit at the top of
            ' dgvCatagory. It stops at the first unselected row. A category that is already
            ' selected is only tagged with this SetId, so its tests and charges are not added a
            ' second time.
            For j = 0 To dgvCatagory.RowCount - 1
                If intCatagoryId = dgvCatagory.Rows(j).Cells("CatId").Value AndAlso dgvCatagory.Rows(j).Cells("CatSel").Value = "1" Then
                    dgvCatagory.Rows(j).Cells("CatSetId").Value = SetId
                    GoTo NextCatagory
                Else
                    If dgvCatagory.Rows(j).Cells("CatSel").Value <> "1" Then
                        Exit For
                    End If
                End If
            Next
            For j = 0 To dgvCatagory.Rows.Count - 1
                If dgvCatagory("CatId", j).Value = intCatagoryId Then
                    ' AddNewProfile stays True only while AddProfileTest runs for this category.
                    AddNewProfile = True
                    With dgvCatagory.Rows(j)
                        CatagoryId = .Cells("CatId").Value
                        CatagoryName = .Cells("CatName").Value
                        CatagoryCost = Dbl(.Cells("CatCost").Value)
                        ' Missing charge values count as 0, so one blank charge does not block the
                        ' whole set.
                        CatagoryLabCharges = Dbl(IIf(IsDBNull(.Cells("CatLabCharge").Value), 0, .Cells("CatLabCharge").Value))
                        CatagoryUrgentCharge = Dbl(IIf(IsDBNull(.Cells("CatUrgentCharge").Value), 0, .Cells("CatUrgentCharge").Value))
                        CatagoryExpenses = Dbl(IIf(IsDBNull(.Cells("CatExpenses").Value), 0, .Cells("CatExpenses").Value))
                        CatagoryCommission = Dbl(IIf(IsDBNull(.Cells("CatCommission").Value), 0, .Cells("CatCommission").Value))
                        CatagoryDiscount = Dbl(IIf(IsDBNull(.Cells("CatDiscount").Value), 0, .Cells("CatDiscount").Value))
                        PrintCatagoryName = .Cells("CatPrintingName").Value

                        dgvCatagory.Rows(j).Cells("CatSetId").Value = SetId
                        dgvCatagory.Rows(j).Cells("CatSel").Value = "1"
                        AddProfileTest(CatagoryId, CatagoryName, CatagoryCost, CatagoryLabCharges, CatagoryUrgentCharge, CatagoryExpenses, CatagoryCommission, CatagoryDiscount, PrintCatagoryName, SetId)
                    End With
                    AddNewProfile = False
                    txtSearchCatagory.Text = ""
                    Exit For
                End If
            Next
' GoTo jumps here to skip adding a category that is already selected.
NextCatagory:
        Next
        RefreshRow()
        Cost = 0
        SubTotal = 0
        LabCharge = 0
        Amount = 0
        Discount = 0
        UrgentCharge = 0
        ' The set's own charges go into DtCharge as one row keyed by SetId, apart from the
        ' per-category charges. If MstCatagorySet has no row for SetId, no charge row is added.
        sql = "Select * From MstCatagorySet Where CatagorySetId = " & SetId
        DrCost = ExecuteReader(sql)
        If DrCost.Read Then
            DtCharge.Rows.Add(SetId, _
                            0, _
                            DrCost("Cost"), _
                            DrCost("LabCharge"), _
                            DrCost("UrgentCharge"), _
                            DrCost("Expenses"), _
                            DrCost("Discount"), 0, 0)

        End If
        ' Cal_Charge runs only after the set's charge row is in DtCharge, so the totals include
        ' it.
        Cal_Charge()
        RefreshChkBox()
        pnlProfileSet.Visible = False
        txtSearchCatagory.Focus()

    End Sub

    ''' <summary>
    ''' Adds a picked profile to the end of the test grid: its heading row (TestGroupId and TestId 0,
    ''' laid out as Add_Result shows a saved one, with the profile's charges in the charge columns
    ''' and the set id in the TestGroupId tag for the save), then each test group of the profile,
    ''' in its order, with its tests (Add_Test). The charges go into DtCharge; Cal_Charge leaves out
    ''' those of a profile taken in a profile set, whose own row carries the charge.
    ''' </summary>
    Private Sub AddProfileTest(ByVal C_Id As Integer, ByVal C_Name As String, ByVal C_Cost As Double, ByVal C_LabCharge As Double, ByVal C_UrgentCharge As Double, ByVal C_Expenses As Double, ByVal C_Commission As Double, ByVal C_Discount As Double, ByVal C_PrintingName As String, ByVal SetId As Integer)
        Dim r As Integer = dgvTest.RowCount
        dgvTest.Rows.Add(New String() {"False", " ", C_Id, 0, 0, 0, "", C_PrintingName, " ", "", "", "", "", "", "", "", "", C_Cost, C_LabCharge, C_UrgentCharge, C_Expenses, C_Commission, C_Discount, "", "", "", C_Name, 0, 0, 0, 0, False, ""})
        With dgvTest.Rows(r)
            .Cells("TestGroupId").Tag = SetId
            .DefaultCellStyle.ForeColor = Color.Green
            .DefaultCellStyle.BackColor = Color.PeachPuff
            .Cells("TestName").Style.Font = New Font("Courier New", 12, FontStyle.Bold)
            .Cells("TestName").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Cells("PlusMinus").Value = "[+]"
            .Cells("PlusMinus").Tag = "+"
        End With
        For Each Grp As DataRow In ReadRows("Select TestGroupId,Revision From MstCatagorySub Where CatagoryId=@Id Order By Sr", C_Id).Rows
            Add_Test(C_Id, C_Name, Grp("TestGroupId"), Val(Grp("Revision").ToString))
        Next
        DtCharge.Rows.Add(SetId, C_Id, C_Cost, C_LabCharge, C_UrgentCharge, C_Expenses, C_Discount, C_Commission, 0)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim j As Integer
        ' This builds a comma-separated list of the checked ProfileIds, for example "3,7". If
        ' nothing is checked it stays an empty string.
        SelectiveCatagory = ""
        For j = 0 To dgvPrint.RowCount - 1
            If dgvPrint("Chk1", j).Value Then
                If SelectiveCatagory = "" Then
                    SelectiveCatagory = dgvPrint("ProfileId", j).Value
                Else
                    SelectiveCatagory = SelectiveCatagory & "," & dgvPrint("ProfileId", j).Value
                End If
            End If
        Next
        pnlPrint.Hide()
        CrystalReport()
    End Sub

    Private Sub btnCancelPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        pnlPrint.Hide()
        btnPrintReport.Focus()
    End Sub

    Private Sub dgvPrint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvPrint.GotFocus
        lblPrint.Text = "Press Enter to Select / Deselect"
    End Sub

    Private Sub dgvPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvPrint.KeyDown
        Dim i As Integer
        Dim j As Integer

        Dim ParentChk As Boolean
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ParentChk = False
            ' The row with ProfileId "000000" is the parent biochemistry entry. While it is
            ' checked, rows with BioChem = "1" cannot be checked. If more than one such row
            ' exists, the last one decides.
            If BioChemistryExist = True Then
                For i = 0 To dgvPrint.RowCount - 1
                    If dgvPrint.Rows(i).Cells("ProfileId").Value = "000000" Then
                        If dgvPrint.Rows(i).Cells("Chk1").Value = True Then
                            ParentChk = True
                        Else
                            ParentChk = False
                        End If
                    End If
                Next
            End If
            If dgvPrint.Rows.Count > 0 Then
                If dgvPrint.Columns(dgvPrint.CurrentCell.ColumnIndex).Name = "Chk1" Then
                    If dgvPrint.CurrentRow.Cells("Chk1").Value = True Then
                        dgvPrint.CurrentRow.Cells("Chk1").Value = False
                    Else
                        If ParentChk = True AndAlso dgvPrint.CurrentRow.Cells("BioChem").Value = "1" Then
                        Else
                            dgvPrint.CurrentRow.Cells("Chk1").Value = True
                            ' Checking the parent clears every individual biochemistry row, so the
                            ' parent and its separate tests are never printed together.
                            If dgvPrint.CurrentRow.Cells("ProfileId").Value = "000000" Then
                                For j = 0 To dgvPrint.RowCount - 1
                                    If dgvPrint.Rows(j).Cells("BioChem").Value = "1" Then
                                        dgvPrint.Rows(j).Cells("Chk1").Value = False
                                    End If
                                Next
                            End If
                        End If
                    End If
                End If
            End If
            ' Handled is read only after this handler returns, so this final False lets the grid
            ' act on Enter as usual.
            e.Handled = False
            If dgvPrint.RowCount > 0 Then
                ' Enter on the last row moves on to the print button.
                If dgvPrint.CurrentRow.Index = dgvPrint.RowCount - 1 Then
                    btnPrint.Focus()
                End If
            End If
        End If
        If e.KeyCode = Keys.Down Then
            If dgvPrint.RowCount > 0 Then
                If dgvPrint.CurrentRow.Index = dgvPrint.RowCount - 1 Then
                    btnPrint.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as for the Enter key. Here the current cell is the one the mouse click selected.
    ''' </summary>
    Private Sub dgvPrint_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvPrint.MouseClick
        Dim i As Integer
        Dim j As Integer
        Dim ParentChk As Boolean
        If dgvPrint.Rows.Count > 0 Then
            ParentChk = False
            If BioChemistryExist = True Then
                For i = 0 To dgvPrint.RowCount - 1
                    If dgvPrint.Rows(i).Cells("ProfileId").Value = "000000" Then
                        If dgvPrint.Rows(i).Cells("Chk1").Value = True Then
                            ParentChk = True
                        Else
                            ParentChk = False
                        End If
                    End If
                Next
            End If
            If dgvPrint.Columns(dgvPrint.CurrentCell.ColumnIndex).Name = "Chk1" Then
                If dgvPrint.CurrentRow.Cells("Chk1").Value = True Then
                    dgvPrint.CurrentRow.Cells("Chk1").Value = False
                Else
                    ' Leave the box unchecked while the parent biochemistry row is checked.
                    If ParentChk = True Then
                        If dgvPrint.CurrentRow.Cells("BioChem").Value = "1" Then
                            Exit Sub
                        End If
                    End If

                    dgvPrint.CurrentRow.Cells("Chk1").Value = True
                    If dgvPrint.CurrentRow.Cells("ProfileId").Value = "000000" Then
                        For j = 0 To dgvPrint.RowCount - 1
                            If dgvPrint.Rows(j).Cells("BioChem").Value = "1" Then
                                dgvPrint.Rows(j).Cells("Chk1").Value = False
                            End If
                        Next
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub cmbPageBreak_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPageBreak.SelectedIndexChanged
        Dim id As Integer
        ' ResultFormLoaded keeps this handler from writing to the database while the combo is
        ' being filled during form load.
        If ResultFormLoaded Then


            ' A patient still marked "New" has no MstPatient row to update yet.
            If txtId.Text <> "New" Then

                sql = " Update MstPatient Set " & _
                " PageBreak= '" & IIf(cmbPageBreak.SelectedItem = "YES", "Y", "N") & "'" & _
                " Where PatientId = " & Val(txtId.Text)

                CmdCommit = ConCommit.CreateCommand
                CmdCommit.CommandText = sql
                CmdCommit.Connection = ConCommit

                ' ConCommit is opened only if it is closed, and it is closed again after the
                ' update.
                If ConCommit.State = ConnectionState.Closed Then
                    ConCommit.Open()
                End If
                id = CmdCommit.ExecuteNonQuery()
                ConCommit.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' DataReceived fires on a serial-port worker thread. ReadExisting returns whatever bytes have
    ''' arrived so far, so one analyser message may come in over several calls.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ReceivedText(SerialPort1.ReadExisting())
    End Sub
    Private Delegate Sub SetTextCallback(ByVal [text] As String)

    ''' <summary>
    ''' Controls may only be touched on the UI thread. Invoke blocks the worker thread until the
    ''' text has been appended.
    ''' </summary>
    Private Sub ReceivedText(ByVal [text] As String)
        If Me.rtbHematologyData.InvokeRequired Then
            Dim x As New SetTextCallback(AddressOf ReceivedText)
            Me.Invoke(x, New Object() {(text)})
        Else
            ' Appending keeps the chunks in the order they arrived, so a split message is rebuilt
            ' in rtbHematologyData.
            Me.rtbHematologyData.Text &= [text]
        End If
    End Sub
End Class
