' Drives the keyboard and mouse behaviour of the test master form. It filters and searches the
' test lists, reorders value rows, and edits the dgvTest1 value grid through two floating editors.
' GetTestValue lays txtValue or cmbType over the current cell and focuses it. The editors' Enter
' handlers write the typed text back into the cell, move the current cell and call GetTestValue
' again, so editing walks the grid row by row. Leaving an editor or scrolling the grid hides it.
' Enter in the other fields moves focus along fixed chains that end at btnSave.
Imports System.Data.oledb

Partial Public Class FrmTestMaster
    Inherits System.Windows.Forms.Form

    Private Sub txtSearchTestName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchTestName.TextChanged
        Try
            ' The search text goes into the filter expression with its quotes doubled. If the
            ' filter is still invalid, the exception is swallowed and the previous filter stays in force.
            ds.Tables(0).DefaultView.RowFilter = "[Test Name] Like '%" & txtSearchTestName.Text.Replace("'", "''") & "%' Or [PrintingName] Like '%" & txtSearchTestName.Text.Replace("'", "''") & "%' "

            ' Runs after each filter change over the rows now shown, copying each row's ToolTip
            ' cell into the tooltip of its Test Name cell.
            For i As Integer = 0 To dgv1.RowCount - 1
                dgv1.Rows(i).Cells("Test Name").ToolTipText = dgv1.Rows(i).Cells("ToolTip").Value
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub chkEncryptFormula_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEncryptFormula.CheckedChanged

    End Sub

    ''' <summary>
    ''' The formula list panel appears as soon as its search box gets focus, so results are visible
    ''' while typing.
    ''' </summary>
    Private Sub txtSearchTestFormula_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchTestFormula.GotFocus
        pnlFormula.Visible = True
    End Sub

    ''' <summary>
    ''' Enter or Down hands focus to the formula grid, so the row picked by the search can then be
    ''' chosen with the keyboard.
    ''' </summary>
    Private Sub txtSearchTestFormula_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchTestFormula.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            dgvFormula.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Prefix search, not a filter: the first row whose Test Name starts with the trimmed text,
    ''' ignoring case, is scrolled to the top and selected, and the loop stops there. For example,
    ''' typing "hb" stops at "HbA1c" even if a later row is "HB Total". Empty text has length 0 and
    ''' matches row 0, so clearing the box jumps back to the first row. Any error while reading a
    ''' cell ends the search silently.
    ''' </summary>
    Private Sub txtSearchTestFormula_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchTestFormula.TextChanged
        Try
            Dim len As Integer
            If dgvFormula.RowCount > 0 Then
                For i As Integer = 0 To dgvFormula.RowCount - 1
                    len = txtSearchTestFormula.Text.Trim.Length
                    If Microsoft.VisualBasic.Left(dgvFormula.Rows(i).Cells("Test Name").Value, len).ToUpper = txtSearchTestFormula.Text.Trim.ToUpper Then
                        dgvFormula.FirstDisplayedScrollingRowIndex = i
                        dgvFormula.CurrentCell = dgvFormula.Rows(i).Cells("Test Name")
                        dgvFormula.CurrentCell.Selected = True
                        Exit For

                    End If
                Next

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows chkUnitIfNumeric only while column 0 holds a mix of values. blnt records that
    ''' HasNumber returned true for some row so far, and blnn that it returned false for some row.
    ''' The handler returns as soon as both are set. Until then each row hides the checkbox unless
    ''' the user has already ticked it. If every value is of one kind, the checkbox ends up hidden
    ''' unless it is checked. Nothing happens until FormLoaded is set.
    ''' </summary>
    Private Sub dgvTest1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTest1.CurrentCellChanged

        If FormLoaded Then
            Dim blnt As Boolean = False
            Dim blnn As Boolean = False
            For i As Integer = 0 To dgvTest1.RowCount - 1
                Dim blnNum = HasNumber(dgvTest1.Item(0, i).Value)

                If blnNum.ToString = True Then
                    blnt = True
                Else
                    blnn = True
                End If
                If blnt = True AndAlso blnn = True Then

                    chkUnitIfNumeric.Visible = True
                    Return
                Else
                    If chkUnitIfNumeric.Checked = True Then


                    Else
                        chkUnitIfNumeric.Visible = False
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Enter is marked handled so the grid does not make its own move down. In the ValueType
    ''' column, Enter on the last row offers to append a row, and declining moves on to
    ''' txtDefaultValue. On any other row it opens the editor on the next row's TestValue. In any
    ''' other column it only moves the current cell to the same row's ValueType.
    ''' </summary>
    Private Sub dgvTest1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvTest1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If dgvTest1.CurrentCell Is Nothing Then Exit Sub
            If dgvTest1.CurrentCell.ColumnIndex = dgvTest1.Columns("ValueType").Index Then
                If dgvTest1.CurrentRow.Index = dgvTest1.RowCount - 1 Then
                    If MsgBox("Add New Value ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                        e.Handled = True

                        dgvTest1.Rows.Add()
                        dgvTest1.Rows(dgvTest1.RowCount - 1).Cells("ValueType").Value = "Normal"
                        dgvTest1.CurrentCell = dgvTest1.Rows(dgvTest1.RowCount - 1).Cells("TestValue")
                        GetTestValue()
                    Else
                        txtDefaultValue.Focus()
                    End If
                Else
                    dgvTest1.CurrentCell = dgvTest1.Rows(dgvTest1.CurrentRow.Index + 1).Cells("TestValue")
                    GetTestValue()
                End If
            Else

                dgvTest1.CurrentCell = dgvTest1.CurrentRow.Cells("ValueType")


            End If

        Else


        End If
    End Sub

    ''' <summary>
    ''' Enter is also swallowed on key up, so the grid never acts on it.
    ''' </summary>
    Private Sub dgvTest1_KeyUP(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvTest1.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

        End If
    End Sub
    ''' <summary>
    ''' Places the floating editor exactly over the current cell. The cell rectangle is in grid
    ''' coordinates, and adding the grid's Left and Top turns it into coordinates of the grid's
    ''' parent, so the editors must share that parent. For example, a cell at (40, 22) in a grid
    ''' placed at (10, 100) puts the editor at (50, 122). Columns 0 and 2 get the text box and every
    ''' other column gets the combo. A cell that is not on screen yields an empty rectangle, which
    ''' puts the editor at the grid's top-left corner.
    ''' </summary>
    Private Sub GetTestValue()

        If Not dgvTest1.CurrentCell Is Nothing Then
            Dim rec = dgvTest1.GetCellDisplayRectangle(dgvTest1.CurrentCell.ColumnIndex, dgvTest1.CurrentCell.RowIndex, False)
            Dim ctrlX = rec.Left + dgvTest1.Left
            rec = dgvTest1.GetCellDisplayRectangle(dgvTest1.CurrentCell.ColumnIndex, dgvTest1.CurrentCell.RowIndex, False)
            Dim ctrlY = rec.Top + dgvTest1.Top
            If dgvTest1.CurrentCell.ColumnIndex = 0 Or dgvTest1.CurrentCell.ColumnIndex = 2 Then
                txtValue.Size = dgvTest1.CurrentCell.Size
                txtValue.Visible = True
                txtValue.Text = dgvTest1.CurrentCell.Value
                txtValue.Location = New Point(ctrlX, ctrlY)

                txtValue.Focus()
            Else
                cmbType.Size = dgvTest1.CurrentCell.Size
                cmbType.Visible = True
                cmbType.Text = dgvTest1.CurrentCell.Value
                cmbType.Location = New Point(ctrlX, ctrlY)

                cmbType.Focus()

            End If

        End If


    End Sub

    Private Sub dgvTest1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvTest1.KeyPress

    End Sub

    ''' <summary>
    ''' A click loads the record whose key is the text of the first cell of the current row. The row
    ''' index and key are kept in rowid and entno before Fil_data is called. An empty grid is
    ''' ignored.
    ''' </summary>
    Private Sub dgv1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv1.MouseClick
        If dgv1.RowCount < 1 Then Exit Sub
        rowid = dgv1.CurrentRow.Index
        entno = dgv1.Rows(rowid).Cells(0).Value.ToString
        Fil_data(entno)
    End Sub
    ''' <summary>
    ''' Each of the six labels is visible exactly when pnlText is hidden, so the text panel and the
    ''' labels never show together.
    ''' </summary>
    Private Sub pnlText_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlText.VisibleChanged
        If pnlText.Visible = True Then
            lblCommon.Visible = False
            lblCCol.Visible = False
            lblMale.Visible = False
            lblMCol.Visible = False
            lblFemale.Visible = False
            lblFCol.Visible = False
        Else
            lblCommon.Visible = True
            lblCCol.Visible = True
            lblMale.Visible = True
            lblMCol.Visible = True
            lblFemale.Visible = True
            lblFCol.Visible = True

        End If
    End Sub
    ''' <summary>
    ''' i is the signed offset, -1 for up and +1 for down. The current row is removed and reinserted
    ''' i places away, which works only with unbound rows. The current cell is then restored in the
    ''' same column of the moved row, so repeated clicks keep moving the same row. The callers check
    ''' the bounds, and any remaining exception is swallowed.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If dgvTest1.SelectedCells.Count > 0 Then
                Dim ColIndx, rwIndx As Integer
                rwIndx = dgvTest1.CurrentCell.RowIndex
                ColIndx = dgvTest1.CurrentCell.ColumnIndex


                Dim row As DataGridViewRow
                row = Me.dgvTest1.CurrentRow
                Me.dgvTest1.Rows.Remove(row)
                Me.dgvTest1.Rows.Insert(rwIndx + i, row)
                dgvTest1.CurrentCell = dgvTest1(ColIndx, rwIndx + i)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        If Me.dgvTest1.CurrentCell Is Nothing Then
        Else
            ' A row already at the top cannot move up.
            If dgvTest1.CurrentCell.RowIndex = 0 Then Exit Sub
            MoveRow(-1)
        End If
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        If Me.dgvTest1.CurrentCell Is Nothing Then
        Else
            ' A row already at the bottom cannot move down. With 5 rows, Down on index 4 does
            ' nothing.
            If dgvTest1.CurrentCell.RowIndex = dgvTest1.RowCount - 1 Then Exit Sub
            MoveRow(+1)

        End If
    End Sub

    ''' <summary>
    ''' Every combo edit inside the grid starts as a fixed list with its first item selected, not
    ''' with the cell's previous value.
    ''' </summary>
    Private Sub dgvTest1_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvTest1.EditingControlShowing
        If TypeOf e.Control Is ComboBox Then
            Dim cmb As ComboBox = CType(e.Control, ComboBox)
            cmb.DropDownStyle = ComboBoxStyle.DropDownList
            cmb.SelectedIndex = 0

        End If
    End Sub

    Private Sub dgv1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.MouseHover
    End Sub

    ''' <summary>
    ''' Enter steps focus rdbResult to txtInteger to txtDecimal to btnSave.
    ''' </summary>
    Private Sub rdbResult_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rdbResult.KeyPress
        If e.KeyChar = Chr(13) Then txtInteger.Focus()
    End Sub
    Private Sub txtInteger_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInteger.KeyPress
        If e.KeyChar = Chr(13) Then txtDecimal.Focus()
    End Sub
    Private Sub txtDecimal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDecimal.KeyPress
        If e.KeyChar = Chr(13) Then
            btnSave.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter steps focus txtRemarks to txtGoToNext to CmbIsActive to cmbPrintInReport to
    ''' cmbHematologyAnalyser to txtHematologyCalculation to txtHematologyInteger to
    ''' txtHematologyDecimal to btnSave.
    ''' </summary>
    Private Sub txtRemarks_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRemarks.KeyPress
        If e.KeyChar = Chr(13) Then txtGoToNext.Focus()
    End Sub
    Private Sub CmbIsActive_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbIsActive.KeyPress
        If e.KeyChar = Chr(13) Then
            cmbPrintInReport.Focus()
        End If
    End Sub
    Private Sub cmbPrintInReport_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPrintInReport.KeyPress
        If e.KeyChar = Chr(13) Then
            cmbHematologyAnalyser.Focus()
        End If
    End Sub
    Private Sub cmbHematologyAnalyser_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbHematologyAnalyser.KeyPress
        If e.KeyChar = Chr(13) Then
            txtHematologyCalculation.Focus()
        End If
    End Sub
    Private Sub txtHematologyCalculation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHematologyCalculation.KeyPress
        If e.KeyChar = Chr(13) Then
            txtHematologyInteger.Focus()
        End If
    End Sub
    Private Sub txtHematologyInteger_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHematologyInteger.KeyPress
        If e.KeyChar = Chr(13) Then txtHematologyDecimal.Focus()
    End Sub
    Private Sub txtHematologyDecimal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHematologyDecimal.KeyPress
        If e.KeyChar = Chr(13) Then
            btnSave.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clicking any cell opens the floating editor for that cell's column.
    ''' </summary>
    Private Sub dgvTest1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvTest1.MouseClick
        GetTestValue()
    End Sub

    Private Sub txtValue_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles txtValue.Invalidated
    End Sub

    ''' <summary>
    ''' Handles key down for txtValue. In column 0, Up and Down move the editor to the TestValue
    ''' cell of the row above or below. Nothing happens at the first or last row.
    ''' </summary>
    Private Sub txtTitle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtValue.KeyDown
        If dgvTest1.CurrentCell.ColumnIndex = 0 Then
            If e.KeyCode = Keys.Up Then
                If dgvTest1.CurrentRow.Index > 0 Then
                    dgvTest1.CurrentCell = dgvTest1.Rows(dgvTest1.CurrentRow.Index - 1).Cells("TestValue")

                    GetTestValue()
                End If
            End If
            If e.KeyCode = Keys.Down Then
                If dgvTest1.CurrentRow.Index < dgvTest1.Rows.Count - 1 Then
                    dgvTest1.CurrentCell = dgvTest1.Rows(dgvTest1.CurrentRow.Index + 1).Cells("TestValue")
                    GetTestValue()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter commits the text box into the current cell. From column 2, focus moves to the next
    ''' row's TestValue, or to txtDefaultValue on the last row. From any other column it moves to
    ''' the same row's ValueType. GetTestValue then opens whichever editor suits the new current
    ''' cell.
    ''' </summary>
    Private Sub txtTitle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValue.KeyPress
        If e.KeyChar = Chr(13) Then


            If e.KeyChar = Chr(13) Then

                dgvTest1.CurrentCell.Value = txtValue.Text
                If dgvTest1.CurrentCell.ColumnIndex = 2 Then
                    If dgvTest1.CurrentCell.RowIndex = dgvTest1.RowCount - 1 Then
                        txtDefaultValue.Focus()


                    Else
                        dgvTest1.CurrentCell = dgvTest1.Rows(dgvTest1.CurrentRow.Index + 1).Cells("TestValue")

                    End If
                Else
                    dgvTest1.CurrentCell = dgvTest1.CurrentRow.Cells("ValueType")
                End If
                GetTestValue()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by both editors. Alt+Delete removes the current row after confirmation. If no current
    ''' cell remains, focus returns to the grid; otherwise the editor reopens on the new current
    ''' cell. Insert appends a row with ValueType "Normal" and opens the editor on its TestValue.
    ''' </summary>
    Private Sub txtValue_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtValue.KeyUp, cmbType.KeyUp
        If e.Modifiers = Keys.Alt And e.KeyCode = Keys.Delete Then
            If MsgBox("Are You Sure ! Want To Delete '" & dgvTest1.CurrentRow.Cells("TestValue").Value & "'", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                dgvTest1.Rows.Remove(dgvTest1.CurrentRow)
                If dgvTest1.CurrentCell Is Nothing Then
                    dgvTest1.Focus()
                Else
                    GetTestValue()
                End If
            End If
        End If
        If e.KeyCode = Keys.Insert Then
            If MsgBox("Add New Value ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                dgvTest1.Rows.Add()
                dgvTest1.Rows(dgvTest1.RowCount - 1).Cells("ValueType").Value = "Normal"
                dgvTest1.CurrentCell = dgvTest1.Rows(dgvTest1.RowCount - 1).Cells("TestValue")
                GetTestValue()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Cell values are written only on Enter, so leaving the text box throws away any text not yet
    ''' committed.
    ''' </summary>
    Private Sub txtTitle_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValue.Leave
        txtValue.Visible = False
    End Sub

    ''' <summary>
    ''' When the grid regains focus on a column 0 cell, the text editor reopens there.
    ''' </summary>
    Private Sub dgvTest1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTest1.GotFocus
        If dgvTest1.CurrentCell Is Nothing Then Exit Sub
        If dgvTest1.CurrentCell.ColumnIndex = 0 Then
            GetTestValue()
        End If
    End Sub

    ''' <summary>
    ''' Enter commits the combo text into the current cell and then moves on the same way as the
    ''' grid's Enter in ValueType. On the last row it offers a new "Normal" row, and declining goes
    ''' to txtDefaultValue. On any other row it opens the next row's TestValue.
    ''' </summary>
    Private Sub cmbType_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbType.KeyPress
        If e.KeyChar = Chr(13) Then


            If e.KeyChar = Chr(13) Then
                dgvTest1.CurrentCell.Value = cmbType.Text
                If dgvTest1.CurrentRow.Index = dgvTest1.RowCount - 1 Then
                    If MsgBox("Add New Value ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                        e.Handled = True

                        dgvTest1.Rows.Add()
                        dgvTest1.Rows(dgvTest1.RowCount - 1).Cells("ValueType").Value = "Normal"
                        dgvTest1.CurrentCell = dgvTest1.Rows(dgvTest1.RowCount - 1).Cells("TestValue")
                        GetTestValue()
                    Else

                        txtDefaultValue.Focus()
                    End If
                Else
                    dgvTest1.CurrentCell = dgvTest1.Rows(dgvTest1.CurrentRow.Index + 1).Cells("TestValue")
                    GetTestValue()
                End If

            Else


            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Left reopens the editor only while the current cell is in column 0.
    ''' </summary>
    Private Sub cmbType_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbType.KeyUp
        If e.KeyCode = Keys.Left Then
            If Not dgvTest1.CurrentCell Is Nothing Then
                If dgvTest1.CurrentCell.ColumnIndex = 0 Then
                    GetTestValue()

                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Like the text box, the combo hides itself on leave, and its value is kept only if Enter was
    ''' pressed.
    ''' </summary>
    Private Sub cmbType_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType.Leave
        cmbType.Visible = False
    End Sub

    Private Sub txtGoToNext_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGoToNext.KeyPress
        If e.KeyChar = Chr(13) Then CmbIsActive.Focus()
    End Sub

    ''' <summary>
    ''' The editors' positions were computed for the cell rectangles before the scroll, so both are
    ''' hidden rather than left over the wrong cells.
    ''' </summary>
    Private Sub dgvTest1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgvTest1.Scroll
        txtValue.Visible = False
        cmbType.Visible = False
    End Sub

End Class
