' Drives a voucher entry form whose title and day-book list depend on its Tag code (PUR, INW, SAL,
' OUT or CON). When the form is first shown, it sets the lookup queries and grid column styles,
' then calls Clear to start a blank entry. Clear and a change of day book both call
' Fill_TaxSetting, which reloads the tax rows for the selected book. Pressing Enter moves focus
' from party to bill number and date, then challan number and date, then into the item grid.
' There, each change of current cell places a matching editor over the cell, and Enter in the
' item-code lookup fills the row from MstItem.
Partial Public Class frmSalePurchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the form to a fresh entry: EntNo 0, id shown as "NEW", and totals rendered through
    ''' the shared format info. The item grid is left with exactly one row whose first cell is "1"
    ''' and whose rate basis is "Quantity".
    ''' </summary>
    Private Sub Clear()
        pnlSearch.Visible = False

        EntNo = 0
        txtId.Text = "NEW"
        grdParty.TextBox1.Text = ""

        txtBillNo.Text = ""
        dtpBillDate.Value = Date.Today
        txtChallanNo.Text = ""
        dtpChallanDate.Value = Date.Today

        ' The row count is checked before clearing, so an already empty grid is left alone.
        If dgvItem.RowCount > 0 Then dgvItem.Rows.Clear()
        txtPieces.Text = Dbl(0).ToString("N0", info)
        txtQuantity.Text = Dbl(0).ToString("N3", info)
        txtGross.Text = Dbl(0).ToString("N2", info)
        dgvItem.Rows.Add("1")
        dgvItem.Rows(0).Cells("RatePer").Value = "Quantity"

        If dgvTaxSetting.RowCount > 0 Then dgvTaxSetting.Rows.Clear()

        txtNet.Text = Dbl(0).ToString("N2", info)
        txtRemarks.Text = ""

        ' With no day book chosen, the user is sent there first. Otherwise the tax rows for that
        ' book are rebuilt, because Rows.Clear above emptied them, and entry resumes at the party.
        If grdDayBook.TextBox1.Text = "" Then
            grdDayBook.TextBox1.Focus()
        Else
            Fill_TaxSetting()
            grdParty.TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Escape goes through the same path as the Exit button, so closing behaves the same either
    ''' way.
    ''' </summary>
    Private Sub frmSalePurchase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            btnExit_Click(Me, System.EventArgs.Empty)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' A Tag outside the five listed codes matches no case, so the form keeps its designer title.
    ''' </summary>
    Private Sub frmSalePurchase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 900
        Me.Height = 550
        Select Case Tag
            Case "PUR"
                Text = "Purchase Entry"
            Case "INW"
                Text = "Inward Entry"
            Case "SAL"
                Text = "Sale Entry"
            Case "OUT"
                Text = "Outward Entry"
            Case "CON"
                Text = "Consumption Entry"
        End Select
    End Sub

    Private Sub frmSalePurchase_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' A new VBScript engine is created and stored in TaxCalc each time the form is shown.
        TaxCalc = New MSScriptControl.ScriptControlClass()
        TaxCalc.Language = "VBscript"

        With grdDayBook
            ' The Tag is placed directly in the SQL, so only accounts whose AcType equals it are
            ' offered. For example, Tag "SAL" lists only sale books.
            .DbQuery = "Select AccountId,AccountName From MstAccount Where AcType='" & Tag & "'"
        End With

        With grdParty
            .DbQuery = "Select AccountId,AccountName From MstAccount "
        End With

        With grdItemCode
            .DbQuery = "Select ItemId,ItemCode From MstItem Where ItemCode<>''"
        End With

        With grdItemName
            .DbQuery = "Select ItemId,ItemName From MstItem Where ItemName<>''"
        End With
        grdItemName.HelpFrm = My.Forms.frmItemMaster
        grdItemCode.HelpFrm = My.Forms.frmItemMaster
        grdParty.HelpFrm = My.Forms.frmAccountMaster

        With dgvItem
            .Columns("Sr").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("Pieces").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Quantity").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Display formats only: a Quantity of 2.5 shows as 2.500, and Rate and Amount show two
            ' decimals.
            .Columns("Quantity").DefaultCellStyle.Format = "N3"

            .Columns("Rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Rate").DefaultCellStyle.Format = "N2"

            .Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Amount").DefaultCellStyle.Format = "N2"

            .Columns("ItemCode").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("ItemName").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Unit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("RatePer").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With

        With dgvTaxSetting
            .Columns("TaxSR").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("TaxName").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Oper").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Percentage").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Amnt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        txtGross.Text = Dbl(txtGross.Text).ToString("N2", info)
        txtNet.Text = Dbl(txtNet.Text).ToString("N2", info)
        ' Clear runs last so the row it adds uses the column styles set above, and its focus
        ' choice is what the user sees first.
        Clear()
    End Sub

    ''' <summary>
    ''' Any key in the day-book lookup, not only Enter, moves focus to the party.
    ''' </summary>
    Private Sub grdDayBook_TKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdDayBook.TKeyPress
        grdParty.TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Every text change in the day-book lookup rebuilds the tax grid, so the tax rows always
    ''' follow the current book.
    ''' </summary>
    Private Sub grdDayBook_TTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDayBook.TTextChanged
        Fill_TaxSetting()
    End Sub

    ''' <summary>
    ''' Empties the tax grid and adds one row per MstTaxSetting record for the book in
    ''' grdDayBook.RetCode. Each row's tax name comes from a separate scalar query on MstTax. The
    ''' amount column starts at 0.
    ''' </summary>
    Private Sub Fill_TaxSetting()
        If dgvTaxSetting.RowCount > 0 Then dgvTaxSetting.Rows.Clear()
        Dim k As Integer = 1
        Dim n As String = "AMT" & Trim(Str(k))

        sql = "Select * From MstTaxSetting Where BookId = " & grdDayBook.RetCode
        dr = ExecuteReader(sql)
        Dim x As String = ""
        If dr.HasRows Then
            Do While dr.Read
                x = ExecuteScalar("Select TaxName From MstTax Where TaxId = " & dr("TaxId"))
                ' The values are positional, so they must match the dgvTaxSetting column order. A
                ' RoundOff of 0 shows "No", and any other value shows "Yes".
                dgvTaxSetting.Rows.Add(dr("Sr"), dr("TaxCode"), dr("TaxId"), x, dr("Operator"), dr("Percentage"), 0, dr("Formula"), IIf(dr("RoundOff") = 0, "No", "Yes"))
            Loop
        End If
        ' The shared reader dr is closed here so it can be reused by later queries.
        dr.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only Enter advances, so other keys stay with the party lookup.
    ''' </summary>
    Private Sub grdParty_TKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdParty.TKeyPress
        If e.KeyChar = ControlChars.Cr Then
            txtBillNo.Focus()
        End If
    End Sub

    Private Sub txtBillNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBillNo.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            dtpBillDate.Focus()
        End If
    End Sub

    Private Sub dtpBillDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpBillDate.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            txtChallanNo.Focus()
        End If
    End Sub

    Private Sub txtChallanNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChallanNo.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            dtpChallanDate.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter lands on the ItemCode cell of the last item row. With three rows, that is row index 2,
    ''' which continues entry where the user left off.
    ''' </summary>
    Private Sub dtpChallanDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpChallanDate.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            dgvItem.Focus()

            If dgvItem.Rows.Count > 0 Then
                Dim r As Integer = dgvItem.Rows.Count - 1
                dgvItem.CurrentCell = dgvItem.Rows(r).Cells("ItemCode")
            End If
        End If
    End Sub

    ''' <summary>
    ''' All overlay editors are hidden first, so at most one of these four is shown after the move.
    ''' Editors open only when the grid itself has focus, so current-cell changes made while the
    ''' grid is unfocused do not pop one up.
    ''' </summary>
    Private Sub dgvItem_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvItem.CurrentCellChanged
        grdItemCode.Visible = False
        grdItemName.Visible = False
        grdUnit.Visible = False
        txtItem.Visible = False

        If dgvItem.Focused Then
            If dgvItem.CurrentCell Is Nothing Then Exit Sub
            If dgvItem.CurrentRow.Index < 0 Then Exit Sub

            If dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("ItemCode").Index Then
                ' The cell rectangle is relative to the grid, so adding the grid's Left and Top
                ' gives a point in the grid's parent. For example, a cell at (120, 40) in a grid
                ' at (10, 150) puts the lookup at (130, 190).
                Dim u As Integer = dgvItem.GetCellDisplayRectangle(dgvItem.CurrentCell.ColumnIndex, dgvItem.CurrentCell.RowIndex, False).Left + dgvItem.Left
                Dim v As Integer = dgvItem.GetCellDisplayRectangle(dgvItem.CurrentCell.ColumnIndex, dgvItem.CurrentCell.RowIndex, False).Top + dgvItem.Top
                ' This replaces the query set when the form was shown with a full list sorted by
                ' code.
                grdItemCode.DbQuery = "Select ItemId,ItemCode From MstItem Order By ItemCode"
                grdItemCode.Visible = True
                grdItemCode.Size = dgvItem.CurrentCell.Size
                grdItemCode.Location = New Point(u, v)
                ' A DBNull cell is shown as empty text in the lookup instead of being assigned
                ' directly.
                grdItemCode.TextBox1.Text = IIf(IsDBNull(dgvItem.CurrentCell.Value), "", dgvItem.CurrentCell.Value)
                grdItemCode.Focus()

            ElseIf dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("ItemName").Index Then
                Dim x As Integer = dgvItem.GetCellDisplayRectangle(dgvItem.CurrentCell.ColumnIndex, dgvItem.CurrentCell.RowIndex, False).Left + dgvItem.Left
                Dim y As Integer = dgvItem.GetCellDisplayRectangle(dgvItem.CurrentCell.ColumnIndex, dgvItem.CurrentCell.RowIndex, False).Top + dgvItem.Top
                grdItemName.DbQuery = "Select ItemId,Itemname From MstItem Order By ItemName"
                grdItemName.Visible = True
                grdItemName.Size = dgvItem.CurrentCell.Size
                grdItemName.Location = New Point(x, y)
                grdItemName.TextBox1.Text = dgvItem.CurrentCell.Value
                grdItemName.Focus()
            ElseIf dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("Unit").Index Then
                Dim x As Integer = dgvItem.GetCellDisplayRectangle(dgvItem.CurrentCell.ColumnIndex, dgvItem.CurrentCell.RowIndex, False).Left + dgvItem.Left
                Dim y As Integer = dgvItem.GetCellDisplayRectangle(dgvItem.CurrentCell.ColumnIndex, dgvItem.CurrentCell.RowIndex, False).Top + dgvItem.Top
                grdUnit.DbQuery = "Select UnitId,UnitName From MstItemUnit Order By UnitName"
                grdUnit.Visible = True
                grdUnit.Size = dgvItem.CurrentCell.Size
                grdUnit.Location = New Point(x, y)
                grdUnit.TextBox1.Text = dgvItem.CurrentCell.Value
                grdUnit.Focus()

            ElseIf dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("RatePer").Index Then
                Dim x As Integer = dgvItem.GetCellDisplayRectangle(dgvItem.CurrentCell.ColumnIndex, dgvItem.CurrentCell.RowIndex, False).Left + dgvItem.Left
                Dim y As Integer = dgvItem.GetCellDisplayRectangle(dgvItem.CurrentCell.ColumnIndex, dgvItem.CurrentCell.RowIndex, False).Top + dgvItem.Top
                cmbRatePer.Visible = True
                cmbRatePer.Size = dgvItem.CurrentCell.Size
                cmbRatePer.Location = New Point(x, y)
                cmbRatePer.Text = dgvItem.CurrentCell.Value
                ' An empty rate basis defaults to the combo's first entry.
                If cmbRatePer.Text = "" Then cmbRatePer.SelectedIndex = 0
                cmbRatePer.Focus()

            ElseIf dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("Pieces").Index _
       OrElse dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("Quantity").Index _
       OrElse dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("Rate").Index _
       OrElse dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("DiscPer").Index _
       OrElse dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("DiscAmount").Index _
       OrElse dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("GSTPer").Index _
       OrElse dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("GSTAmount").Index _
       OrElse dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("Amount").Index Then

                ' All numeric columns share the single txtItem box, which is sized and placed over
                ' the current cell and seeded with its value.
                Dim x As Integer = dgvItem.GetCellDisplayRectangle(dgvItem.CurrentCell.ColumnIndex, dgvItem.CurrentCell.RowIndex, False).Left + dgvItem.Left
                Dim y As Integer = dgvItem.GetCellDisplayRectangle(dgvItem.CurrentCell.ColumnIndex, dgvItem.CurrentCell.RowIndex, False).Top + dgvItem.Top
                txtItem.Visible = True
                txtItem.Size = dgvItem.CurrentCell.Size
                txtItem.Location = New Point(x, y)
                txtItem.Text = dgvItem.CurrentCell.Value
                txtItem.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only on Enter. A non-empty code is written to the cell with its ItemId, then the item's
    ''' name, unit and rate basis are copied from MstItem into the same row.
    ''' </summary>
    Private Sub grdItemCode_TKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdItemCode.TKeyPress
        If e.KeyChar <> ControlChars.Cr Then Exit Sub
        If dgvItem.CurrentCell Is Nothing Then Exit Sub
        If grdItemCode.TextBox1.Text <> "" Then
            dgvItem.CurrentCell.Value = grdItemCode.TextBox1.Text
            dgvItem.CurrentRow.Cells("ItemId").Value = grdItemCode.RetCode

            sql = "select * from MstItem Where ItemId=" & grdItemCode.RetCode
            rd = ExecuteReader(sql)
            If rd.Read Then
                dgvItem.CurrentRow.Cells("ItemName").Value = rd("ItemName")
                dgvItem.CurrentRow.Cells("Unit").Value = rd("Unit")
                ' Stored codes map to display text: "P" becomes Pieces, "N" becomes None, and any
                ' other value becomes Quantity.
                Select Case rd("RatePer")
                    Case "P"
                        dgvItem.CurrentRow.Cells("RatePer").Value = "Pieces"
                    Case "N"
                        dgvItem.CurrentRow.Cells("RatePer").Value = "None"
                    Case Else
                        dgvItem.CurrentRow.Cells("RatePer").Value = "Quantity"
                End Select

            End If
            rd.Close()
        End If
        ' The lookup is hidden and the grid refocused even when the code was blank, so Enter on an
        ' empty lookup still moves on.
        grdItemCode.Visible = False
        dgvItem.Focus()
        Dim x As Integer = 0

        ' Starting one column to the right, the loop selects the first visible column. That
        ' selection raises CurrentCellChanged again, which opens that column's editor. For
        ' example, if the next column is hidden, the one after it becomes current.
        For I As Integer = dgvItem.CurrentCell.ColumnIndex To dgvItem.Columns.Count - 1
            x = I + 1
            If dgvItem.Columns(x).Visible = True Then
                dgvItem.CurrentCell = dgvItem.CurrentRow.Cells(x)
                Exit Sub
            End If
        Next
    End Sub

End Class
