' Drives keyboard entry of item lines and taxes on the sale/purchase form. Enter in the item
' picker, unit picker, overlay text box or rate-basis combo stores a value in dgvItem's current
' cell and moves to the next visible column, adding a new row after the last one. Edits to numeric
' columns run Cal_Amount, which rebuilds the row's discount, GST and amount and then calls
' Cal_Gross, whose totals land in txtPieces, txtQuantity and txtGross. Those boxes' TextChanged
' handlers pass the totals to TaxCalc as TPCS, TQTY and GAMT, and a gross change reruns
' Cal_Tax(0). Cal_Tax evaluates each tax row's formula through TaxCalc, stores each amount back
' under its TaxCode, and adds the signed amounts to the gross to get txtNet.
Partial Public Class frmSalePurchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter in the item picker commits an item. With text, it fills the cell and ItemId from
    ''' RetCode and copies the item's master data into the row. With no text, item entry ends and
    ''' focus goes to txtGross. After a commit the picker hides and the next visible column becomes
    ''' current.
    ''' </summary>
    Private Sub grdItemName_TKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdItemName.TKeyPress
        If e.KeyChar <> ControlChars.Cr Then Exit Sub
        If dgvItem.CurrentCell Is Nothing Then Exit Sub
        If grdItemName.TextBox1.Text <> "" Then
            dgvItem.CurrentCell.Value = grdItemName.TextBox1.Text
            dgvItem.CurrentRow.Cells("ItemId").Value = grdItemName.RetCode

            ' Val turns RetCode into a number, so the query only carries a numeric id. If no item
            ' matches, the row's other cells keep their values.
            sql = "select * from MstItem Where ItemId=" & Val(grdItemName.RetCode)
            rd = ExecuteReader(sql)
            If rd.Read() Then
                dgvItem.CurrentRow.Cells("ItemCode").Value = rd("ItemCode")
                dgvItem.CurrentRow.Cells("Unit").Value = rd("Unit")
                dgvItem.CurrentRow.Cells("Rate").Value = rd("Rate")
                ' The stored one-letter code is mapped to the labels that Cal_Amount switches on.
                ' Any code other than P or N, including an empty one, means the rate applies per
                ' quantity.
                Select Case rd("RatePer")
                    Case "P"
                        dgvItem.CurrentRow.Cells("RatePer").Value = "Pieces"
                    Case "N"
                        dgvItem.CurrentRow.Cells("RatePer").Value = "None"
                    Case Else
                        dgvItem.CurrentRow.Cells("RatePer").Value = "Quantity"
                End Select
                dgvItem.CurrentRow.Cells("GSTPer").Value = rd("GST")
            End If
            rd.Close()
        Else
            txtGross.Focus()
            Exit Sub
        End If
        grdItemName.Visible = False
        dgvItem.Focus()
        Dim Index As Integer = 0
        ' Index is the column after i, so the first visible column to the right of the current one
        ' becomes current and hidden columns are skipped.
        For i As Integer = dgvItem.CurrentCell.ColumnIndex To dgvItem.Columns.Count - 1
            Index = i + 1
            If dgvItem.Columns(Index).Visible Then
                dgvItem.CurrentCell = dgvItem.CurrentRow.Cells(Index)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Follows the same commit-and-advance path as the item picker, but an empty unit keeps the
    ''' cell's old value and still moves on.
    ''' </summary>
    Private Sub grdUnit_TKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdUnit.TKeyPress
        If e.KeyChar <> ControlChars.Cr Then Exit Sub
        If dgvItem.CurrentCell Is Nothing Then Exit Sub
        If grdUnit.TextBox1.Text <> "" Then dgvItem.CurrentCell.Value = grdUnit.TextBox1.Text
        grdUnit.Visible = False
        dgvItem.Focus()
        Dim Index As Integer = 0
        For i As Integer = dgvItem.CurrentCell.ColumnIndex To dgvItem.Columns.Count - 1
            Index = i + 1
            If dgvItem.Columns(Index).Visible Then
                dgvItem.CurrentCell = dgvItem.CurrentRow.Cells(Index)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Enter commits the overlay text box. The value is formatted by column, the row is
    ''' recalculated when a numeric column changed, and the cursor moves to the next visible cell or
    ''' on to a new line.
    ''' </summary>
    Private Sub txtItem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtItem.KeyPress
        If dgvItem.CurrentCell Is Nothing Then Exit Sub
        If e.KeyChar = Chr(13) Then
            Select Case dgvItem.Columns(dgvItem.CurrentCell.ColumnIndex).Name
                Case "Pieces"
                    dgvItem.CurrentCell.Value = txtItem.Text
                Case "Quantity"
                    dgvItem.CurrentCell.Value = Dbl(txtItem.Text).ToString("N3", info)
                Case "Rate"
                    ' The rate keeps as many decimals as were typed, between 3 and 6 places.
                    ' "12.3456" has 4 digits after the point and shows with N4, while "12.5" or
                    ' "12.1234567" fall back to N2. Only the text after the first point is
                    ' counted.
                    If txtItem.Text.Contains(".") Then
                        Dim arr() As String = txtItem.Text.Split("."c)
                        Select Case Len(Trim(arr(1)))
                            Case 3
                                dgvItem.CurrentCell.Value = Dbl(txtItem.Text).ToString("N3", info)
                            Case 4
                                dgvItem.CurrentCell.Value = Dbl(txtItem.Text).ToString("N4", info)
                            Case 5
                                dgvItem.CurrentCell.Value = Dbl(txtItem.Text).ToString("N5", info)
                            Case 6
                                dgvItem.CurrentCell.Value = Dbl(txtItem.Text).ToString("N6", info)
                            Case Else
                                dgvItem.CurrentCell.Value = Dbl(txtItem.Text).ToString("N2", info)
                        End Select
                    Else
                        dgvItem.CurrentCell.Value = Dbl(txtItem.Text).ToString("N2", info)
                    End If
                Case "Amount"
                    dgvItem.CurrentCell.Value = Dbl(txtItem.Text).ToString("N2", info)
                Case Else
                    dgvItem.CurrentCell.Value = txtItem.Text
            End Select

            ' Only these columns feed Cal_Amount. Text and code columns are stored without
            ' recalculating.
            If dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("Pieces").Index OrElse _
                dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("Quantity").Index OrElse _
                dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("Rate").Index OrElse _
                dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("DiscPer").Index OrElse _
                dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("DiscAmount").Index OrElse _
                dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("GSTPer").Index OrElse _
                dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("GSTAmount").Index OrElse _
                dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("Amount").Index Then Cal_Amount(dgvItem)

            txtItem.Visible = False
            dgvItem.Focus()
            Dim Index, RowIndex As Integer
            Index = 0
            'Enter in last cell then add new row that will be selected
            For i As Integer = dgvItem.CurrentCell.ColumnIndex To dgvItem.Columns.Count - 1
                ' On reaching the last column, a row is added only when the current row is the
                ' grid's last, so editing an earlier line just moves down. Sr is one-based: moving
                ' to row index 4 writes "5", and Trim drops the leading space that Str gives
                ' positive numbers. RatePer defaults to Quantity so Cal_Amount has a basis before
                ' one is picked.
                If i = dgvItem.Columns.Count - 1 Then
                    If dgvItem.CurrentRow.Index = dgvItem.Rows.Count - 1 Then
                        dgvItem.Rows.Add()
                    End If
                    RowIndex = dgvItem.CurrentRow.Index + 1
                    dgvItem.Rows(RowIndex).Cells("Sr").Value = Str(RowIndex + 1).Trim
                    dgvItem.Rows(RowIndex).Cells("RatePer").Value = "Quantity"
                    dgvItem.CurrentCell = dgvItem.Rows(RowIndex).Cells("ItemCode")
                    Exit Sub
                End If
                Index = i + 1
                If dgvItem.Columns(Index).Visible Then
                    dgvItem.CurrentCell = dgvItem.CurrentRow.Cells(Index)
                    Exit Sub
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Recalculates the current row from the edited column onward by falling through the labels
    ''' below. Example: Quantity 10 at Rate 5 gives CalculativeAmount 50. DiscPer 10 then gives
    ''' DiscAmount 5, and GSTPer 18 gives GSTAmount (50 - 5) * 18 / 100 = 8.1. Amount is 50 - 5 +
    ''' 8.1 = 53.1.
    ''' </summary>
    Private Sub Cal_Amount(ByVal dgv As DataGridView)
        With dgv
            ' An edit to DiscPer keeps CalculativeAmount and starts at the discount. An edit to
            ' DiscAmount or GSTPer starts at GST, so a typed discount is kept. A typed GSTAmount
            ' is kept and only Amount is rebuilt, and a typed Amount is kept while only the totals
            ' are refreshed.
            If dgv.CurrentCell.ColumnIndex = dgvItem.Columns("DiscPer").Index Then
            ElseIf dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("DiscAmount").Index OrElse _
                dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("GSTPer").Index Then
                GoTo CalcGST
            ElseIf dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("GSTAmount").Index Then
                GoTo CalcAmount
            ElseIf dgvItem.CurrentCell.ColumnIndex = dgvItem.Columns("Amount").Index Then
                GoTo CalcGross
            Else
                ' Any other column, such as Quantity, Pieces or Rate, rebuilds CalculativeAmount
                ' from the RatePer basis. With None, or any value not listed, the cell keeps its
                ' current value.
                Select Case dgv.CurrentRow.Cells("RatePer").Value
                    Case "Quantity"
                        dgv.CurrentRow.Cells("CalculativeAmount").Value = Dbl(dgv.CurrentRow.Cells("Quantity").Value) * Dbl(dgv.CurrentRow.Cells("Rate").Value)
                    Case "Pieces"
                        dgv.CurrentRow.Cells("CalculativeAmount").Value = Dbl(dgv.CurrentRow.Cells("Pieces").Value) * Dbl(dgv.CurrentRow.Cells("Rate").Value)
                    Case "None"
                End Select
            End If

            ' Discount and GST amounts are recalculated only when their columns are visible. A
            ' hidden column's stored value still enters the later steps.
            If dgv.Columns("DiscAmount").Visible Then dgv.CurrentRow.Cells("DiscAmount").Value = Val(dgv.CurrentRow.Cells("CalculativeAmount").Value) * Val(dgv.CurrentRow.Cells("DiscPer").Value) / 100
CalcGST:
            If dgv.Columns("GSTAmount").Visible Then dgv.CurrentRow.Cells("GSTAmount").Value = (Val(dgv.CurrentRow.Cells("CalculativeAmount").Value) - Val(dgv.CurrentRow.Cells("DiscAmount").Value)) * Val(dgv.CurrentRow.Cells("GSTPer").Value) / 100
CalcAmount:
            ' Amount is rebuilt on every path except an edit of Amount itself, which jumps past
            ' this line.
            dgv.CurrentRow.Cells("Amount").Value = Val(dgv.CurrentRow.Cells("CalculativeAmount").Value) - Val(dgv.CurrentRow.Cells("DiscAmount").Value) + Val(dgv.CurrentRow.Cells("GSTAmount").Value)
CalcGross:
        End With
        ' Totals are refreshed after every line change, and that in turn recomputes the taxes,
        ' through txtGross_TextChanged when the gross changes and directly when only the pieces
        ' or quantity do.
        Dim OldGross As String = txtGross.Text, OldCount As String = txtPieces.Text & "/" & txtQuantity.Text
        Cal_Gross()
        ' Pieces and quantity are compared as one joined text, so a change in either one counts.
        If txtGross.Text = OldGross AndAlso txtPieces.Text & "/" & txtQuantity.Text <> OldCount Then Cal_Tax(0)
    End Sub

    ''' <summary>
    ''' Enter recalculates and moves on. Focusing the grid takes focus from the combo, so its Leave
    ''' handler stores the chosen basis in the cell and recalculates again.
    ''' </summary>
    Private Sub cmbRatePer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbRatePer.KeyPress
        If e.KeyChar = Chr(13) Then
            If dgvItem.CurrentCell Is Nothing Then Exit Sub
            Cal_Amount(dgvItem)
            dgvItem.Focus()
            Dim Index As Integer = 0
            For i As Integer = dgvItem.CurrentCell.ColumnIndex To dgvItem.Columns.Count - 1
                Index = i + 1
                If dgvItem.Columns(Index).Visible Then
                    dgvItem.CurrentCell = dgvItem.CurrentRow.Cells(Index)
                    Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Leaving the combo by any route writes its text into the current cell and reruns the row
    ''' calculation, so a changed basis reaches CalculativeAmount.
    ''' </summary>
    Private Sub cmbRatePer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRatePer.Leave
        dgvItem.CurrentCell.Value = cmbRatePer.Text
        cmbRatePer.Visible = False
        Cal_Amount(dgvItem)
    End Sub
    ''' <summary>
    ''' The grid is focused before its current cell is set, so dgvTaxSetting_CurrentCellChanged
    ''' passes its Focused check and opens the editor on the first Percentage.
    ''' </summary>
    Private Sub txtGross_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGross.KeyPress
        If e.KeyChar = Chr(13) Then
            dgvTaxSetting.Focus()
            If dgvTaxSetting.Rows.Count > 0 Then dgvTaxSetting.CurrentCell = dgvTaxSetting.Rows(0).Cells("Percentage")
        End If
    End Sub
    ''' <summary>
    ''' Hides the editor on every cell move, then reopens it over Percentage or Amnt cells only
    ''' while the grid has focus.
    ''' </summary>
    Private Sub dgvTaxSetting_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTaxSetting.CurrentCellChanged
        txtTaxSetting.Visible = False
        If dgvTaxSetting.Focused = False Then Exit Sub
        If dgvTaxSetting.CurrentCell Is Nothing Then Exit Sub
        If dgvTaxSetting.CurrentRow.Index < 0 Then Exit Sub
        If dgvTaxSetting.CurrentCell.ColumnIndex = dgvTaxSetting.Columns("Percentage").Index OrElse dgvTaxSetting.CurrentCell.ColumnIndex = dgvTaxSetting.Columns("Amnt").Index Then
            ' The cell rectangle is relative to the grid, so the grid's Left and Top are added to
            ' place the box over the cell within the grid's container.
            Dim Lft As Integer = dgvTaxSetting.GetCellDisplayRectangle(dgvTaxSetting.CurrentCell.ColumnIndex, dgvTaxSetting.CurrentCell.RowIndex, False).Left + dgvTaxSetting.Left
            Dim Tp As Integer = dgvTaxSetting.GetCellDisplayRectangle(dgvTaxSetting.CurrentCell.ColumnIndex, dgvTaxSetting.CurrentCell.RowIndex, False).Top + dgvTaxSetting.Top
            txtTaxSetting.Visible = True
            txtTaxSetting.Size = dgvTaxSetting.CurrentCell.Size
            txtTaxSetting.Location = New Point(Lft, Tp)
            txtTaxSetting.Text = dgvTaxSetting.CurrentCell.Value
            txtTaxSetting.Focus()
        End If
    End Sub
    Private Sub txtTaxSetting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTaxSetting.KeyPress
        If dgvTaxSetting.CurrentCell Is Nothing = False Then
            e.KeyChar = Chr(onlynumber(Asc(e.KeyChar), sender))
            ' Enter stores the value with two decimals. A typed Percentage recomputes taxes from
            ' this row on and then moves to its Amnt. A typed Amnt is kept: it is written to
            ' TaxCalc under the row's TaxCode and only later rows are recomputed, so Cal_Tax does
            ' not overwrite it while later formulas still see it. On the last row, focus passes to
            ' txtNet.
            If e.KeyChar = Chr(13) Then
                dgvTaxSetting.CurrentCell.Value = Dbl(txtTaxSetting.Text).ToString("N2", info)
                dgvTaxSetting.Focus()
                If dgvTaxSetting.CurrentCell.ColumnIndex = dgvTaxSetting.Columns("Percentage").Index Then
                    Cal_Tax(dgvTaxSetting.CurrentRow.Index)
                    dgvTaxSetting.CurrentCell = dgvTaxSetting.CurrentRow.Cells("Amnt")
                Else
                    ' Str always writes a period as the decimal separator, so the statement's
                    ' number does not depend on the culture used by info.
                    TaxCalc.ExecuteStatement("[" & dgvTaxSetting.CurrentRow.Cells("TaxCode").Value & "]=" & Str(Dbl(dgvTaxSetting.CurrentCell.Value)))
                    Cal_Tax(dgvTaxSetting.CurrentRow.Index + 1)
                    If dgvTaxSetting.CurrentRow.Index = dgvTaxSetting.Rows.Count - 1 Then
                        txtNet.Focus()
                    Else
                        dgvTaxSetting.CurrentCell = dgvTaxSetting.Rows(dgvTaxSetting.CurrentRow.Index + 1).Cells("Percentage")
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sums every grid row, including a blank trailing one. Pieces and Quantity are set before
    ''' Gross, so TPCS and TQTY already hold the new totals when a gross change reruns Cal_Tax(0).
    ''' </summary>
    Private Sub Cal_Gross()
        Dim Gross As Decimal = 0 : Dim Quantity As Decimal = 0 : Dim PCS As Decimal = 0
        Dim Disc As Decimal = 0 : Dim GST As Decimal = 0
        For i As Integer = 0 To dgvItem.Rows.Count - 1
            Gross += Dbl(dgvItem.Rows(i).Cells("Amount").Value)
            Quantity += Dbl(dgvItem.Rows(i).Cells("Quantity").Value)
            PCS += Dbl(dgvItem.Rows(i).Cells("Pieces").Value)
            Disc += Dbl(dgvItem.Rows(i).Cells("DiscAmount").Value)
            GST += Dbl(dgvItem.Rows(i).Cells("GSTAmount").Value)
        Next
        txtPieces.Text = PCS
        txtQuantity.Text = Dbl(Quantity).ToString("N3", info)
        txtGross.Text = Dbl(Gross).ToString("N2", info)
    End Sub
    ''' <summary>
    ''' Frm is the first row to recompute. Earlier rows keep their Amnt but still count toward the
    ''' net. Each recomputed row evaluates its Formula through TaxCalc, takes Percentage percent of
    ''' it rounded to 2 places, and writes the result back under its TaxCode so later rows' formulas
    ''' can use it.
    ''' </summary>
    Private Sub Cal_Tax(ByVal Frm As Integer)
        Dim Amount As Decimal
        Dim Stmt As String

        NetTot = Dbl(txtGross.Text)
        For i As Integer = 0 To dgvTaxSetting.RowCount - 1
            If i >= Frm Then
                Amount = TaxCalc.Eval(dgvTaxSetting.Rows(i).Cells("Formula").Value)
                dgvTaxSetting.Rows(i).Cells("Amnt").Value = Math.Round(Dbl(Amount) * Dbl(dgvTaxSetting.Rows(i).Cells("Percentage").Value) / 100, 2)
                Stmt = ""
                With dgvTaxSetting.Rows(i)
                    If IsNumeric(.Cells("Amnt").Value) Then
                        Stmt = "[" & .Cells("TaxCode").Value & "]=" & Str(.Cells("Amnt").Value)
                    Else
                        ' A non-numeric amount is sent as 0, so the row's TaxCode still receives a
                        ' value.
                        Stmt = "[" & .Cells("TaxCode").Value & "]=0"
                    End If
                End With
                TaxCalc.ExecuteStatement(Stmt)
            End If
            ' The Oper sign is joined to "1", so "-" yields a factor of -1 and subtracts the row.
            ' Example: gross 1000, a "+" row at 5% of a formula worth 1000 adds 50, and a "-" row
            ' of 10 then gives a net of 1040.
            NetTot += Dbl(dgvTaxSetting.Rows(i).Cells("Amnt").Value) * Dbl(dgvTaxSetting.Rows(i).Cells("Oper").Value & "1")
        Next
        txtNet.Text = Dbl(NetTot).ToString("N2", info)
    End Sub
    Private Sub txtTaxSetting_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxSetting.Leave
        txtTaxSetting.Visible = False
    End Sub
    ''' <summary>
    ''' Publishes the piece total to TaxCalc as TPCS so tax formulas can use it. Non-numeric text
    ''' sends 0.
    ''' </summary>
    Private Sub txtPieces_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPieces.TextChanged
        Dim Stmt As String = ""
        If IsNumeric(txtPieces.Text) Then
            Stmt = "[TPCS]=" & Str(IIf(txtPieces.Text = "", 0, Dbl(txtPieces.Text)))
        Else
            Stmt = "[TPCS]=0"
        End If
        TaxCalc.ExecuteStatement(Stmt)
    End Sub
    ''' <summary>
    ''' Publishes the quantity total as TQTY in the same way. Non-numeric text sends 0.
    ''' </summary>
    Private Sub txtQuantity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuantity.TextChanged
        Dim Stmt As String = ""
        If IsNumeric(txtQuantity.Text) Then
            Stmt = "[TQTY]=" & Str(IIf(txtQuantity.Text = "", 0, Dbl(txtQuantity.Text)))
        Else
            Stmt = "[TQTY]=0"
        End If
        TaxCalc.ExecuteStatement(Stmt)
    End Sub
    ''' <summary>
    ''' Publishes the gross as GAMT and recomputes every tax row. This is how any gross change,
    ''' whether typed or set by Cal_Gross, reaches txtNet.
    ''' </summary>
    Private Sub txtGross_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGross.TextChanged
        Dim Stmt As String = ""
        If IsNumeric(txtGross.Text) Then
            Stmt = "[GAMT]=" & Str(IIf(txtGross.Text = "", 0, Dbl(txtGross.Text)))
        Else
            Stmt = "[GAMT]=0"
        End If
        TaxCalc.ExecuteStatement(Stmt)
        Cal_Tax(0)
    End Sub
    ''' <summary>
    ''' Reformats a typed gross to two decimals. If that changes the text, TextChanged fires and the
    ''' taxes are recomputed.
    ''' </summary>
    Private Sub txtGross_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtGross.Validating
        txtGross.Text = Dbl(txtGross.Text).ToString("N2", info)
    End Sub
    Private Sub txtNet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNet.KeyPress
        If e.KeyChar = Chr(13) Then txtRemarks.Focus()
    End Sub
    ''' <summary>
    ''' Reformats a typed net to two decimals. Nothing is recomputed from it.
    ''' </summary>
    Private Sub txtNet_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNet.Validating
        txtNet.Text = Dbl(txtNet.Text).ToString("N2", info)
    End Sub
End Class
