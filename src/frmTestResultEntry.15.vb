Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    Private Sub dgvCatagory_MouseUp(sender As Object, e As MouseEventArgs) Handles dgvCatagory.MouseUp
        If dgvCatagory.CurrentCell Is Nothing Then

        ElseIf dgvCatagory.CurrentCell.ColumnIndex = dgvCatagory.Columns("CatChk").Index Then
            ' Clicking the CatChk check box moves the current cell to a neighbouring row, which
            ' makes the grid commit the check edit before RefreshChkBox reads it. The first row
            ' moves down and every other row moves up.
            If dgvCatagory.CurrentRow.Index = 0 Then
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
                If intCatagoryId = dgvCatagory.Rows(j).Cells("CatId").Value Then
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
