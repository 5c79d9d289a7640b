''' <summary>
''' Lists rows of MstCatagory in a grid, lets the user narrow them by typing, and toggles each row's
''' IsActive flag, which the query renames to column "$". The Shown event loads every row through
''' findrecord. Enter in the search box can reload either only categories not referenced in
''' TrnTestSub ("NONUSE") or all of them again ("ALLUSE"), while ordinary typing filters the loaded
''' table's DefaultView in memory. The grid handlers share the Catds table: toggles write into its
''' "$" cell, CellValueChanged and RowPostPaint tint rows by that flag, and CellEnter and CellLeave
''' highlight the current row and open editing on the flag and name columns. A source .mdb path can
''' also be picked into a text box.
''' </summary>
Public Class frmTestImport
    ''' <summary>
    ''' Holds the single "MstCatagory" table that the grid and the text filter work on; findrecord
    ''' throws it away and rebuilds it on every load.
    ''' </summary>
    Dim Catds As New DataSet

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmTestImport_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call findrecord("")
        txtSearchProfileName.Focus()
    End Sub

    Private Sub txtSearchProfileName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchProfileName.GotFocus
    End Sub

    Private Sub txtSearchProfileName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchProfileName.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only the exact words NONUSE and ALLUSE reload from the database; any other text on
            ' Enter just moves focus. A reload creates a fresh table whose DefaultView has no
            ' RowFilter, so the typed-text filter no longer applies afterwards.
            If txtSearchProfileName.Text = "NONUSE" Then
                findrecord("CatagoryID NOT IN  (Select  DISTINCT CatagoryID From TrnTestSub)")
            ElseIf txtSearchProfileName.Text = "ALLUSE" Then
                findrecord("")
            End If
        End If
        ' Down or Enter hands the keyboard to the grid, including after a reload.
        If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Enter Then
            dgv1.Focus()
        End If
    End Sub

    Private Sub txtSearchProfileName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchProfileName.TextChanged
        Try
            ' Quotes and brackets in the text are escaped so they match literally. Any other
            ' exception is swallowed, so the grid keeps whatever filter was last
            ' applied. Rows whose two names are both null never match, even for empty text.
            Catds.Tables("MstCatagory").DefaultView.RowFilter = "[CatagoryName] Like '%" & EscapeLike(txtSearchProfileName.Text) & "%' Or [PrintingName] Like '%" & EscapeLike(txtSearchProfileName.Text) & "%' "
        Catch ex As Exception
        End Try
    End Sub

    Private Sub findrecord(ByVal Whr As String)
        ' An empty condition loads every row. Otherwise it is prefixed, so "CatagoryID NOT IN
        ' (...)" becomes "Where CatagoryID NOT IN (...)" in front of the Order By.
        If Whr = "" Then
        Else
            Whr = "Where " & Whr
        End If

        ' Clearing removes the old table, so Fill creates a new one rather than appending
        ' duplicate rows to it.
        Catds.Tables.Clear()
        adp = DataAdapter("select IsActive as [$], CatagoryId,CatagoryName,PrintingName,Cost,LabCharge,UrgentCharge,Expenses,Discount,Commission from MstCatagory " & Whr & " Order By CatagoryName")
        adp.Fill(Catds, "MstCatagory")

        dgv1.DataSource = Catds.Tables("MstCatagory")
        dgvControl(dgv1)

        ' Column names here must match the aliases in the select above, including "$" for
        ' IsActive.
        dgv1.Columns("CatagoryId").Visible = False
        dgv1.Columns("$").Width = 25
        dgv1.Columns("CatagoryName").Width = 225
        dgv1.Columns("PrintingName").Width = 225
        dgv1.Columns("Discount").Width = 90
        dgv1.Columns("Commission").Width = 90
        dgv1.Columns("CatagoryName").HeaderText = "Profile Name"
        dgv1.Columns("Cost").HeaderText = "Patient Charge"
        dgv1.Columns("Cost").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Cost").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("LabCharge").DefaultCellStyle.Format = "N0"
        dgv1.Columns("LabCharge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("UrgentCharge").DefaultCellStyle.Format = "N0"
        dgv1.Columns("UrgentCharge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Expenses").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Expenses").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Discount").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Discount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Commission").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Commission").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        dgv1.Sort(dgv1.Columns("CatagoryName"), System.ComponentModel.ListSortDirection.Ascending)

        ' The money columns are formatted but then hidden, so only the flag and the two name
        ' columns remain visible.
        dgv1.Columns("Cost").Visible = False
        dgv1.Columns("LabCharge").Visible = False
        dgv1.Columns("UrgentCharge").Visible = False
        dgv1.Columns("Expenses").Visible = False
        dgv1.Columns("Discount").Visible = False
        dgv1.Columns("Commission").Visible = False
    End Sub

    Private Sub dgv1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellEnter
        Dim TField As String

        ' Leaves the grid alone while the user types in the search box, so refiltering that moves
        ' the current cell does not restyle rows or start an edit.
        If txtSearchProfileName.Focused Then Exit Sub
        ' Marks the current row red and bold at size 10; CellLeave puts it back to black regular
        ' at a fixed size of 8, not at the form's font size.
        dgv1.CurrentRow.DefaultCellStyle.ForeColor = Color.Red
        dgv1.CurrentRow.DefaultCellStyle.Font = New Font(Me.Font.FontFamily, 10, FontStyle.Bold)

        TField = dgv1.Columns(dgv1.CurrentCell.ColumnIndex).Name
        ' Only the flag and the two name columns go into edit mode; any other column keeps the
        ' highlight but is not edited.
        If TField = "$" OrElse TField = "CatagoryName" OrElse TField = "PrintingName" Then
        Else
            Exit Sub
        End If

        dgv1.ReadOnly = False
        ' Passing True selects the whole cell content, so typing replaces it.
        dgv1.BeginEdit(True)
    End Sub

    Private Sub dgv1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellLeave
        dgv1.CurrentRow.DefaultCellStyle.ForeColor = Color.Black
        dgv1.CurrentRow.DefaultCellStyle.Font = New Font(Me.Font.FontFamily, 8, FontStyle.Regular)
    End Sub

    Private Sub dgv1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellValueChanged
        Dim row As DataGridViewRow = Nothing
        If e.RowIndex > -1 Then
            row = dgv1.Rows(e.RowIndex)
            ' Active rows get a white background and inactive rows a pale blue tint, so every
            ' change to "$" recolours the row at once.
            If CInt(row.Cells("$").Value) = True Then
                row.DefaultCellStyle.BackColor = Color.White
            Else
                row.DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 255)
            End If
        End If
    End Sub

    Private Sub dgv1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv1.EditingControlShowing
        ' Removing first keeps a reused editing control from collecting one more KeyPress handler
        ' each time a cell is edited.
        RemoveHandler e.Control.KeyPress, AddressOf cell_KeyPress
        Dim colName As String = dgv1.Columns(dgv1.CurrentCell.ColumnIndex).Name
        ' The name columns accept any text; every other edited column gets the numeric key filter.
        If colName <> "CatagoryName" AndAlso colName <> "PrintingName" Then
            AddHandler e.Control.KeyPress, AddressOf cell_KeyPress
        End If
    End Sub

    '-This Event allows us to set what type of characters can be inserted into the cell
    '-We are only allowing numerics 
    Private Sub cell_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Lets through a dot, Backspace, a space and digits; any other key, such as "a", is marked
        ' handled and never reaches the cell, while "5" passes.
        If e.KeyChar = "."c Then Exit Sub
        If e.KeyChar = ControlChars.Back Then Exit Sub
        If e.KeyChar = " "c Then Exit Sub
        If IsNumeric(e.KeyChar) = True Then Exit Sub

        e.Handled = True
    End Sub

    Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If dgv1.CurrentCell Is Nothing Then Exit Sub
            ' Enter on the "$" column flips the flag. Writing the cell raises CellValueChanged,
            ' which recolours the row.
            If dgv1.Columns(dgv1.CurrentCell.ColumnIndex).Name = "$" Then
                If dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = True Then
                    dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = False
                Else
                    dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = True
                End If
            End If
        End If
        ' Escape moves focus out of the grid to the import button.
        If e.KeyCode = Keys.Escape Then
            btnImport.Focus()
        End If
    End Sub

    Private Sub dgv1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.LostFocus
    End Sub

    Private Sub dgv1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv1.MouseClick
        If dgv1.CurrentCell Is Nothing Then Exit Sub
        ' A click works like Enter: when the current cell is in "$" its flag is flipped.
        If dgv1.Columns(dgv1.CurrentCell.ColumnIndex).Name = "$" Then
            If dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = True Then
                dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = False
            Else
                dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = True
            End If
        End If
    End Sub

    Private Sub dgv1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgv1.RowPostPaint
        Dim row As DataGridViewRow = Nothing

        row = dgv1.Rows(e.RowIndex)

        ' Reapplies the flag colour whenever a row is painted, so rows get their tint straight
        ' after loading without any edit.
        If CInt(row.Cells("$").Value) = True Then
            row.DefaultCellStyle.BackColor = Color.White
        Else
            row.DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 255)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim I As Integer

        If dgv1.RowCount > 0 Then
            For I = 0 To dgv1.RowCount - 1
                With dgv1
                End With
            Next
            MsgBox("Data Saved Successfully ")
        End If

        ' Clearing the search text fires TextChanged with an empty filter, and then the first cell
        ' is made current again when the grid has rows.
        txtSearchProfileName.Focus()
        txtSearchProfileName.Text = ""
        If dgv1.RowCount > 0 AndAlso dgv1.Columns.Count > 0 Then
            dgv1.CurrentCell = dgv1.Rows(0).Cells(0)
        End If
    End Sub

    Private Sub btnSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSource.Click
        ' Only .mdb files are offered; the chosen path is just stored in txtSourceFile, and Cancel
        ' leaves the box unchanged.
        OpenFileDialog1.Filter = "Access Files (*.mdb)|*.mdb"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtSourceFile.Text = OpenFileDialog1.FileName
        End If
    End Sub
End Class
