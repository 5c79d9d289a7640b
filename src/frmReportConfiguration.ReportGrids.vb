' Lets the user build a report layout in grids. Fields picked from the transaction or patient
' field lists are appended to the report-column grid or the group grid, and rows in either grid
' can be moved with the keypad plus and minus keys or deleted. The current cell of either grid
' gets a text box or list editor placed over it. Once FormLoaded is set, both grids keep their Sr
' column renumbered 1..n through RowStateChanged, and changes to the report grid are followed by
' PageSize. lblmode gates behaviour: Delete works only in EDIT mode, and the cell editors appear
' in any mode except VIEW.
Partial Public Class frmReportConfiguration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends the field selected in dgvTransaction as a new report column. The loop looks for an
    ''' existing row with the same table and field name. The first match prompts once: Yes stops the
    ''' search and adds a duplicate, No leaves without adding anything. Each new row carries
    ''' CdReportConfiguration, a provisional Sr of count + 1, the picked field's settings, and the
    ''' fixed trailing values N and Y.
    ''' </summary>
    Private Sub AddInTest2()
        For I = 0 To dgvReport.Rows.Count - 1
            With dgvTransaction.Rows(dgvTransaction.CurrentCell.RowIndex)
                If .Cells("TTableName").Value = dgvReport.Rows(I).Cells("RTableName").Value AndAlso .Cells("TFieldName").Value = dgvReport.Rows(I).Cells("RFieldName").Value Then
                    If MsgBox("Item Already Selected ! ! ! , Want to Add Again ? ", vbYesNo) = vbYes Then
                        Exit For
                    Else
                        Exit Sub
                    End If
                End If
            End With
        Next

        With dgvTransaction.Rows(dgvTransaction.CurrentCell.RowIndex)
            dgvReport.Rows.Add(CdReportConfiguration,
                               dgvReport.Rows.Count + 1,
                               .Cells("TTableName").Value,
                               .Cells("TTableShortName").Value,
                               .Cells("TFieldName").Value,
                               .Cells("TDescription").Value,
                               .Cells("TDataType").Value,
                               .Cells("TLength").Value,
                               .Cells("TDecimal").Value,
                               .Cells("TFormat").Value,
                               .Cells("TAlignment").Value,
                               .Cells("TGroup").Value,
                               .Cells("TGroupTotal").Value,
                               .Cells("TLastTotal").Value,
                               .Cells("TRepeat").Value,
                               "N",
                               "Y")
        End With
        ' Making the new last row's Sr cell current turns it into CurrentRow, which the tooltip
        ' line reads. With 4 rows already present, the new row sits at index 4 with Sr 5, and
        ' renumbering gives it the same value.
        dgvReport.CurrentCell = dgvReport.Rows(dgvReport.RowCount - 1).Cells("Sr")

        ' The Sr cell's tooltip shows the qualified table.field name, because Sr is the only
        ' identifying column visible in a narrow view.
        dgvReport.Rows(dgvReport.CurrentRow.Index).Cells("Sr").ToolTipText = dgvReport.Rows(dgvReport.CurrentRow.Index).Cells("RTableName").Value & "." & dgvReport.Rows(dgvReport.CurrentRow.Index).Cells("RFieldName").Value
        ' PageSize is rerun after report columns are added or deleted, and after a Length edit.
        PageSize()
    End Sub


    ''' <summary>
    ''' Same add-with-duplicate-check as AddInTest2, but it copies the P columns of the field
    ''' selected in dgvPatient into the G-prefixed group grid.
    ''' </summary>
    Private Sub AddInGroup1()
        For I = 0 To dgvGroup.Rows.Count - 1
            With dgvPatient.Rows(dgvPatient.CurrentCell.RowIndex)
                If .Cells("PTableName").Value = dgvGroup.Rows(I).Cells("GTableName").Value AndAlso .Cells("PFieldName").Value = dgvGroup.Rows(I).Cells("GFieldName").Value Then
                    If MsgBox("Item Already Selected ! ! ! , Want to Add Again ? ", vbYesNo) = vbYes Then
                        Exit For
                    Else
                        Exit Sub
                    End If
                End If
            End With
        Next

        With dgvPatient.Rows(dgvPatient.CurrentCell.RowIndex)
            dgvGroup.Rows.Add(CdReportConfiguration,
                               dgvGroup.Rows.Count + 1,
                               .Cells("PTableName").Value,
                               .Cells("PTableShortName").Value,
                               .Cells("PFieldName").Value,
                               .Cells("PDescription").Value,
                               .Cells("PDataType").Value,
                               .Cells("PLength").Value,
                               .Cells("PDecimal").Value,
                               .Cells("PFormat").Value,
                               .Cells("PAlignment").Value,
                               .Cells("PGroup").Value,
                               .Cells("PGroupTotal").Value,
                               .Cells("PLastTotal").Value,
                               .Cells("PRepeat").Value,
                               "N",
                               "Y")
        End With
        dgvGroup.CurrentCell = dgvGroup.Rows(dgvGroup.RowCount - 1).Cells("Sr")

        dgvGroup.Rows(dgvGroup.CurrentRow.Index).Cells("Sr").ToolTipText = dgvGroup.Rows(dgvGroup.CurrentRow.Index).Cells("GTableName").Value & "." & dgvGroup.Rows(dgvGroup.CurrentRow.Index).Cells("GFieldName").Value
        ' Group additions also rerun PageSize, although deleting a group row does not.
        PageSize()
    End Sub
    ''' <summary>
    ''' Same as AddInGroup1, except the source row is the one selected in dgvTransaction.
    ''' </summary>
    Private Sub AddInGroup2()
        For I = 0 To dgvGroup.Rows.Count - 1
            With dgvTransaction.Rows(dgvTransaction.CurrentCell.RowIndex)
                If .Cells("TTableName").Value = dgvGroup.Rows(I).Cells("GTableName").Value AndAlso .Cells("TFieldName").Value = dgvGroup.Rows(I).Cells("GFieldName").Value Then
                    If MsgBox("Item Already Selected ! ! ! , Want to Add Again ? ", vbYesNo) = vbYes Then
                        Exit For
                    Else
                        Exit Sub
                    End If
                End If
            End With
        Next

        With dgvTransaction.Rows(dgvTransaction.CurrentCell.RowIndex)
            dgvGroup.Rows.Add(CdReportConfiguration,
                               dgvGroup.Rows.Count + 1,
                               .Cells("TTableName").Value,
                               .Cells("TTableShortName").Value,
                               .Cells("TFieldName").Value,
                               .Cells("TDescription").Value,
                               .Cells("TDataType").Value,
                               .Cells("TLength").Value,
                               .Cells("TDecimal").Value,
                               .Cells("TFormat").Value,
                               .Cells("TAlignment").Value,
                               .Cells("TGroup").Value,
                               .Cells("TGroupTotal").Value,
                               .Cells("TLastTotal").Value,
                               .Cells("TRepeat").Value,
                               "N",
                               "Y")
        End With

        dgvGroup.CurrentCell = dgvGroup.Rows(dgvGroup.RowCount - 1).Cells("Sr")

        dgvGroup.Rows(dgvGroup.CurrentRow.Index).Cells("Sr").ToolTipText = dgvGroup.Rows(dgvGroup.CurrentRow.Index).Cells("GTableName").Value & "." & dgvGroup.Rows(dgvGroup.CurrentRow.Index).Cells("GFieldName").Value
        PageSize()
    End Sub

    ''' <summary>
    ''' PageSize runs only when the current cell is in the RLength column. Edits to other columns
    ''' leave the page size untouched.
    ''' </summary>
    Private Sub dgvReport_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvReport.CellValueChanged
        If dgvReport.CurrentCell Is Nothing Then Exit Sub
        If dgvReport.CurrentCell.ColumnIndex = dgvReport.Columns("RLength").Index Then
            PageSize()
        End If
    End Sub

    ''' <summary>
    ''' Delete asks for confirmation and works only in EDIT mode. Keypad plus moves the current row
    ''' up and keypad minus moves it down. Tab jumps to the patient field list and Escape jumps to
    ''' the Save button.
    ''' </summary>
    Private Sub dgvReport_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvReport.KeyDown
        If e.KeyCode = Keys.Delete Then
            If lblmode.Text = "EDIT" Then
                If MsgBox("Are You Sure ! ! ! Want to Remove Item  ? ", vbYesNo) = vbYes Then
                    RemoveField()
                    PageSize()
                End If
            End If
        End If
        If e.KeyCode = Keys.Add Then
            ' The first row cannot move up, so MoveRow never receives a target index of -1.
            If dgvReport.CurrentCell Is Nothing OrElse dgvReport.CurrentCell.RowIndex = 0 Then Exit Sub
            MoveRow(-1)
        End If
        If e.KeyCode = Keys.Subtract Then
            ' The last row cannot move down, so the insert index never passes the end of the grid.
            If dgvReport.CurrentCell Is Nothing OrElse dgvReport.CurrentCell.RowIndex = dgvReport.RowCount - 1 Then Exit Sub
            MoveRow(1)
        End If
        If e.KeyCode = Keys.Tab Then
            dgvPatient.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            btnSave.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same keys as the report grid, but removing a group row does not rerun PageSize.
    ''' </summary>
    Private Sub dgvGroup_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvGroup.KeyDown
        If e.KeyCode = Keys.Delete Then
            If lblmode.Text = "EDIT" Then
                If MsgBox("Are You Sure ! ! ! Want to Remove Group  ? ", vbYesNo) = vbYes Then
                    RemoveGroup()
                End If
            End If
        End If
        If e.KeyCode = Keys.Add Then
            If dgvGroup.CurrentCell Is Nothing OrElse dgvGroup.CurrentCell.RowIndex = 0 Then Exit Sub
            MoveGroupRow(-1)
        End If
        If e.KeyCode = Keys.Subtract Then
            If dgvGroup.CurrentCell Is Nothing OrElse dgvGroup.CurrentCell.RowIndex = dgvGroup.RowCount - 1 Then Exit Sub
            MoveGroupRow(1)
        End If
        If e.KeyCode = Keys.Tab Then
            dgvPatient.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            btnSave.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Removing the row fires RowStateChanged, which closes the gap in Sr numbering.
    ''' </summary>
    Private Sub RemoveField()
        If dgvReport.CurrentRow Is Nothing Then Exit Sub
        dgvReport.Rows.Remove(dgvReport.CurrentRow)
    End Sub
    Private Sub RemoveGroup()
        If dgvGroup.CurrentRow Is Nothing Then Exit Sub
        dgvGroup.Rows.Remove(dgvGroup.CurrentRow)
    End Sub
    ''' <summary>
    ''' Deletes the report identified by the form's CdReportConfiguration from the header, sub and
    ''' group tables. It then stores the title grid's Sr values, clears both detail grids and
    ''' selects a neighbouring title.
    ''' </summary>
    Private Sub RemoveReport()
        If dgvTitle.CurrentRow Is Nothing Then Exit Sub

        sql = "Delete From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
        ExecuteNonQuery(sql)

        sql = "Delete From MstReportConfigurationSub Where CdReportConfiguration = " & CdReportConfiguration
        ExecuteNonQuery(sql)

        sql = "Delete From MstReportConfigurationGroup Where CdReportConfiguration = " & CdReportConfiguration
        ExecuteNonQuery(sql)

        ' The Sr values are written as the grid holds them before the row is removed. The removed
        ' report's own update matches no record, because that record was already deleted.
        For I = 0 To dgvTitle.Rows.Count - 1
            sql = "Update MstReportConfiguration Set Sr = " & dgvTitle.Rows(I).Cells("Sr").Value & " Where CdReportConfiguration = " & dgvTitle.Rows(I).Cells("CdReportConfiguration").Value
            ExecuteNonQuery(sql)
        Next

        ' K must be read before Remove, since CurrentRow changes once the row is gone.
        Dim K As Integer = dgvTitle.CurrentRow.Index
        dgvReport.Rows.Clear()
        dgvGroup.Rows.Clear()
        dgvTitle.Rows.Remove(dgvTitle.CurrentRow)

        ' The selection stays at the same index, or falls back to the last row. For example, with
        ' 3 titles and index 2 removed, K = 2 exceeds the new last index 1, so row 1 is selected.
        ' Removing index 0 selects the title that moved into index 0.
        If dgvTitle.CurrentCell Is Nothing Then
            If dgvTitle.Rows.Count > 0 Then
                If K > dgvTitle.Rows.Count - 1 Then
                    dgvTitle.CurrentCell = dgvTitle.Rows(dgvTitle.Rows.Count - 1).Cells("ReportName")
                Else
                    dgvTitle.CurrentCell = dgvTitle.Rows(K).Cells("ReportName")
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Moves the current report row by i positions, which is -1 for up and +1 for down. The row is
    ''' detached and reinserted, and the cursor is returned to the same column. Exceptions are
    ''' caught and discarded.
    ''' </summary>
    Private Sub MoveRow(i As Integer)
        Try
            If dgvReport.SelectedCells.Count > 0 Then
                Dim r As Integer = dgvReport.CurrentCell.RowIndex
                Dim c As Integer = dgvReport.CurrentCell.ColumnIndex
                Dim dataGridViewRow As DataGridViewRow = dgvReport.CurrentRow
                dgvReport.Rows.Remove(dataGridViewRow)
                ' Both Remove and Insert fire RowStateChanged, so Sr follows the new order. A row
                ' at index 3 moved with i = -1 lands at index 2 and gets Sr 3.
                dgvReport.Rows.Insert(r + i, dataGridViewRow)
                ' The current cell is set by column index c and the new row index, so the user
                ' keeps editing the same column.
                dgvReport.CurrentCell = dgvReport.Item(c, r + i)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The same move for the group grid. Because Sr is the group order, moving a row up changes the
    ''' group nesting.
    ''' </summary>
    Private Sub MoveGroupRow(i As Integer)
        Try
            If dgvGroup.SelectedCells.Count > 0 Then
                Dim r As Integer = dgvGroup.CurrentCell.RowIndex
                Dim c As Integer = dgvGroup.CurrentCell.ColumnIndex
                Dim dataGridViewRow As DataGridViewRow = dgvGroup.CurrentRow
                dgvGroup.Rows.Remove(dataGridViewRow)
                dgvGroup.Rows.Insert(r + i, dataGridViewRow)
                dgvGroup.CurrentCell = dgvGroup.Item(c, r + i)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The same move for dgvTitle, whose Sr values RemoveReport writes to MstReportConfiguration.
    ''' </summary>
    Private Sub MoveTitleRow(i As Integer)
        Try
            If dgvTitle.SelectedCells.Count > 0 Then
                Dim r As Integer = dgvTitle.CurrentCell.RowIndex
                Dim c As Integer = dgvTitle.CurrentCell.ColumnIndex
                Dim dataGridViewRow As DataGridViewRow = dgvTitle.CurrentRow
                dgvTitle.Rows.Remove(dataGridViewRow)
                dgvTitle.Rows.Insert(r + i, dataGridViewRow)
                dgvTitle.CurrentCell = dgvTitle.Item(c, r + i)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' In VIEW mode no editor is placed, so the grid stays read-only to the user.
    ''' </summary>
    Private Sub dgvReport_CurrentCellChanged(sender As Object, e As EventArgs) Handles dgvReport.CurrentCellChanged
        If lblmode.Text = "VIEW" Then Exit Sub
        ActiveCell()
    End Sub
    ''' <summary>
    ''' Same rule as the report grid: no group editor in VIEW mode.
    ''' </summary>
    Private Sub dgvGroup_CurrentCellChanged(sender As Object, e As EventArgs) Handles dgvGroup.CurrentCellChanged
        If lblmode.Text = "VIEW" Then Exit Sub
        ActiveCellGroup()
    End Sub
    ''' <summary>
    ''' Puts the editor for the current report column over its cell: the list for alignment,
    ''' totals and repeat, the text box for description, length, decimals and format. The other
    ''' columns come from the field pickers and are not edited. The Leave handlers write it back.
    ''' </summary>
    Private Sub ActiveCell()
        If dgvReport.CurrentCell Is Nothing Then Exit Sub
        Select Case dgvReport.Columns(dgvReport.CurrentCell.ColumnIndex).Name
            Case "RDescription", "RLength", "RDecimal", "RFormat"
                CellEditor(dgvReport, txtReport, cmbReport, Nothing)
            Case "RAlignment"
                CellEditor(dgvReport, txtReport, cmbReport, {"Left", "Right", "Center"})
            Case "RGroupTotal", "RLastTotal"
                CellEditor(dgvReport, txtReport, cmbReport, {"None", "Sum", "Count", "Average"})
            Case "RRepeat"
                CellEditor(dgvReport, txtReport, cmbReport, {"Y", "N"})
            Case Else
                txtReport.Visible = False
                cmbReport.Visible = False
        End Select
    End Sub
    ''' <summary>
    ''' The same for the group grid. Font columns are set through the Format button's font dialog.
    ''' </summary>
    Private Sub ActiveCellGroup()
        ' No current cell means the grid is empty or cleared, and there is nothing to place an
        ' editor over.
        If dgvGroup.CurrentCell Is Nothing Then Exit Sub
        Select Case dgvGroup.Columns(dgvGroup.CurrentCell.ColumnIndex).Name
            Case "GDescription", "GDecimal", "GFormat", "GP1HeaderDescription", "GP2HeaderDescription", "GS1HeaderDescription", _
                 "GS2HeaderDescription", "GP1FooterDescription", "GP2FooterDescription", "GS1FooterDescription", "GS2FooterDescription"
                CellEditor(dgvGroup, txtGroup, cmbGroup, Nothing)
            Case "GAlignment"
                CellEditor(dgvGroup, txtGroup, cmbGroup, {"Left", "Right", "Center"})
            Case "GGroupBreak", "GVisible"
                CellEditor(dgvGroup, txtGroup, cmbGroup, {"Y", "N"})
            Case Else
                txtGroup.Visible = False
                cmbGroup.Visible = False
        End Select
    End Sub
    ''' <summary>
    ''' Shows the text box, or the list filled with Items, over the grid's current cell with the
    ''' cell's value. Both sit in the grid's panel, so the cell rectangle is offset by the grid's
    ''' position, as txtTitle is placed over dgvTitle.
    ''' </summary>
    Private Sub CellEditor(ByVal dgv As DataGridView, ByVal txt As TextBox, ByVal cmb As ComboBox, ByVal Items() As String)
        ' The text box is the default editor. Passing Items switches to the list and hides the
        ' text box, so only one editor shows at a time.
        Dim Editor As Control = txt
        If Items Is Nothing Then
            cmb.Visible = False
            txt.Text = Convert.ToString(dgv.CurrentCell.Value)
        Else
            txt.Visible = False
            ' The list is refilled on every call, since the same ComboBox serves columns with
            ' different choices.
            cmb.Items.Clear()
            cmb.Items.AddRange(Items)
            ' The cell's value is matched as a string against the list items, so a stored Y
            ' selects the Y entry.
            cmb.SelectedItem = Convert.ToString(dgv.CurrentCell.Value)
            Editor = cmb
        End If
        ' With cutOverflow False the rectangle covers the whole cell. Its coordinates are relative
        ' to the grid, so the grid's Left and Top are added. A cell at (40, 22) in a grid placed
        ' at (10, 100) puts the editor at (50, 122).
        Dim Rec As Rectangle = dgv.GetCellDisplayRectangle(dgv.CurrentCell.ColumnIndex, dgv.CurrentCell.RowIndex, False)
        Editor.Size = dgv.CurrentCell.Size
        Editor.Location = New Point(Rec.Left + dgv.Left, Rec.Top + dgv.Top)
        Editor.Visible = True
        ' Focus moves to the editor so typing goes into it, and its Leave handler later commits
        ' the value.
        Editor.Focus()
    End Sub
    ''' <summary>
    ''' Sr is the column order that Save writes and Show sorts by, so it is renumbered 1..n
    ''' whenever rows change state, as after an add, a removal or a move up or down.
    ''' </summary>
    Private Sub dgvReport_RowStateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowStateChangedEventArgs) Handles dgvReport.RowStateChanged
        ' While the form is loading, stored Sr values are kept as loaded. Renumbering starts only
        ' after FormLoaded is set.
        If FormLoaded = False Then Exit Sub
        For I As Integer = 0 To dgvReport.Rows.Count - 1
            ' RowStateChanged also fires on selection changes, so this loop runs often. It always
            ' rewrites the same 1..n sequence in row order.
            dgvReport.Rows(I).Cells("Sr").Value = I + 1
        Next I
    End Sub
    ''' <summary>
    ''' In the group grid Sr is also the group order that Save writes, so moving a group row up
    ''' makes it an outer group.
    ''' </summary>
    Private Sub dgvGroup_RowStateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowStateChangedEventArgs) Handles dgvGroup.RowStateChanged
        ' Same load guard as the report grid, so group order read from the database is not
        ' overwritten during loading.
        If FormLoaded = False Then Exit Sub
        For I As Integer = 0 To dgvGroup.Rows.Count - 1
            dgvGroup.Rows(I).Cells("Sr").Value = I + 1
        Next I
    End Sub
End Class
