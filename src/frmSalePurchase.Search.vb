Partial Public Class frmSalePurchase
    Inherits System.Windows.Forms.Form

    Private Sub btnExit1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        pnlSearch.Visible = False
    End Sub

    Private Sub btnSearch1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch1.Click

        Dim _CriteriaString As String = ""
        ' SqlData picks the query dialect. One branch compares dates converted with style 103, and
        ' the other compares fixed-width year-first text, which sorts in date order. Both ends of
        ' the range are inclusive.
        If SqlData = True Then
            _CriteriaString = "Convert(DateTime,A.BillDate,103) >= Convert(DateTime,'" & Format(dtpFrom.Value, "dd/MM/yyyy") & "',103) And Convert(DateTime,A.BillDate,103) <= Convert(DateTime,'" & Format(dtpTo.Value, "dd/MM/yyyy") & "',103)"
        Else
            _CriteriaString = "Format(A.BillDate,'yyyyMMdd') >= '" & Format(dtpFrom.Value, "yyyyMMdd") & "' And Format(A.BillDate,'yyyyMMdd') <= '" & Format(dtpTo.Value, "yyyyMMdd") & "'"
        End If

        ' The left join keeps bills whose party has no account row, so those rows show a blank
        ' Account Name. Me.Tag limits the list to this form's entry type.
        sql = "Select A.EntType,A.EntNo,A.BillDate As [Bill Date],A.BillNo As [Bill No],B.AccountName As [Account Name],A.NetAmount As [Net Amount] From TrnSalePurchase A Left Outer Join MstAccount B on A.PartyId=B.AccountId Where A.EntType='" & Me.Tag & "' And " & _CriteriaString
        Dim ds As New DataSet
        adp = DataAdapter(sql)
        adp.Fill(ds)

        dgvSearch.DataSource = ds.Tables(0)
        dgvControl(dgvSearch)

        ' These columns are hidden, not removed, because the double-click handler reads their
        ' cells to load an entry.
        dgvSearch.Columns("EntType").Visible = False
        dgvSearch.Columns("EntNo").Visible = False
        dgvSearch.Columns("Account Name").Width = 500

    End Sub

    ''' <summary>
    ''' Runs only after Validating has let focus leave. A bill number needs a book and a party
    ''' chosen first, with the book checked first; if either is blank the number is cleared and
    ''' focus moves to that picker.
    ''' </summary>
    Private Sub txtBillNo_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBillNo.Validated

        If txtBillNo.Text <> "" Then
            If grdDayBook.TextBox1.Text = "" Then
                MsgBox("Select Book Name")
                txtBillNo.Text = ""
                grdDayBook.TextBox1.Focus()
                Exit Sub
            ElseIf grdParty.TextBox1.Text = "" Then
                MsgBox("Select Party Name")
                txtBillNo.Text = ""
                grdParty.TextBox1.Focus()
                Exit Sub
            Else

            End If
        Else

        End If

    End Sub

    ''' <summary>
    ''' For PUR and INW, a bill number must be unique for each party. For other tags it must be
    ''' unique for each book. An existing entry leaves out its own EntNo, so saving it again is not
    ''' seen as a duplicate.
    ''' </summary>
    Private Sub txtBillNo_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBillNo.Validating
        If Me.Tag = "PUR" Or Me.Tag = "INW" Then
            If UCase(txtId.Text) = "NEW" Then
                sql = "Select EntNo From TrnSalePurchase Where BillNo='" & txtBillNo.Text.Replace("'", "''") & "' And PartyId=" & grdParty.RetCode
            Else
                sql = "Select EntNo From TrnSalePurchase Where BillNo='" & txtBillNo.Text.Replace("'", "''") & "' And PartyId=" & grdParty.RetCode & " And EntNo <> " & EntNo
            End If
            If ExecuteScalar(sql) IsNot Nothing Then
                MsgBox("Duplicate Bill No. For This Party")
                ' An empty number never cancels, so the box can still be left blank.
                e.Cancel = txtBillNo.Text <> ""
                txtBillNo.Focus()
            End If
        Else
            If UCase(txtId.Text) = "NEW" Then
                sql = "Select EntNo From TrnSalePurchase Where BillNo='" & txtBillNo.Text.Replace("'", "''") & "' And BookId=" & grdDayBook.RetCode
            Else
                sql = "Select EntNo From TrnSalePurchase Where BillNo='" & txtBillNo.Text.Replace("'", "''") & "' And BookId=" & grdDayBook.RetCode & " And EntNo <> " & EntNo
            End If
            If ExecuteScalar(sql) IsNot Nothing Then
                MsgBox("Duplicate Bill No. For This Book")
                e.Cancel = txtBillNo.Text <> ""
                txtBillNo.Focus()
            End If
        End If
    End Sub

    Private Sub dgvSearch_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvSearch.MouseDoubleClick
        ' A double-click with no current row does nothing.
        If dgvSearch.CurrentRow Is Nothing Then Exit Sub
        Call Fill_Data(dgvSearch.CurrentRow.Cells("EntType").Value, dgvSearch.CurrentRow.Cells("EntNo").Value)
    End Sub
End Class
