' Loads a saved sale or purchase bill back into the form. Fill_Data first reads the header row of
' the entry and fills the book, party, date, number and total fields. It then rebuilds the tax
' grid from the ten tax slots stored on that row, looking up each tax's name and its setting for
' the book. Next it reads the entry's item lines into the item grid and ends with one empty row
' numbered for the next line. The shared variables sql, rd and adp hold the query text, reader and
' adapter, and each step reuses them in turn.
Partial Public Class frmSalePurchase
    Inherits System.Windows.Forms.Form

#Region "My Varibale"

#End Region


#Region "All Function"
    ''' <summary>
    ''' Ent_type is matched against EntType with single quotes doubled, and Ent_No against EntNo.
    ''' When no header row matches, the fields and the tax grid keep their earlier contents and only
    ''' the item part below runs.
    ''' </summary>
    Private Sub Fill_Data(ByVal Ent_type As String, ByVal Ent_No As Integer)
        ' i numbers the item rows from 1, and after the loop it gives the serial of the trailing
        ' blank row.
        Dim i As Integer
        ' Only the row with Sr=1 is read for the header, so the totals and tax slots come from
        ' that one row of the entry. Both account joins are outer joins, so a missing book or
        ' party account leaves its name null instead of dropping the bill.
        sql = "Select A.BillDate , A.BillNo , A.ChallanDate, A.ChallanNo, B.AccountName As BookName , " & _
              "C.AccountName As PartyName , A.TotalQuantity , A.TotalPieces , A.GrossAmount , " & _
              "A.TaxId01  , A.TaxId02  , A.TaxId03  , A.TaxId04  , A.TaxId05  , A.TaxId06  , A.TaxId07  , A.TaxId08  , " & _
              "A.TaxId09  , A.TaxId10  , A.Operator01 , A.Operator02 , A.Operator03 , A.Operator04 , A.Operator05 , A.Operator06 , " & _
              "A.Operator07 , A.Operator08 , A.Operator09 , A.Operator10 , " & _
              "A.Percentage01 , A.Percentage02 , A.Percentage03 , A.Percentage04 , A.Percentage05 , " & _
              "A.Percentage06 , A.Percentage07 , A.Percentage08 , A.Percentage09 , A.Percentage10 , " & _
              "A.Amount01 , A.Amount02 , A.Amount03 , A.Amount04 , A.Amount05 , A.Amount06 , A.Amount07 , A.Amount08 , " & _
              "A.Amount09 , A.Amount10 , A.RoundOff , " & _
              "A.NetAmount , A.Remarks, A.AcountEffect  " & _
              "From (TrnSalePurchase A  Left Outer Join MstAccount B ON A.BookId = B.AccountId)  " & _
              "Left Outer Join MstAccount C ON A.PartyId = C.AccountId  " & _
              "Where A.EntType = '" & Replace(Ent_type, "'", "''") & "' And A.EntNo=" & Ent_No & " And A.Sr=1"

        rd = ExecuteReader(sql)
        If rd.Read Then
            ' EntNo keeps the loaded number, and txtId is the value the item query at the end is
            ' keyed on.
            txtId.Text = Ent_No : EntNo = Ent_No
            ' ToString turns a null name from the outer join into an empty string, so a bill whose
            ' account is gone still loads with a blank name.
            grdDayBook.TextBox1.Text = rd.Item("BookName").ToString
            grdParty.TextBox1.Text = rd.Item("PartyName").ToString
            ' The stored dates are assigned as Date values, so the culture does not change the
            ' day or month.
            dtpBillDate.Value = CDate(rd.Item("BillDate"))
            ' These columns are assigned as they come, without ToString, so a null in any of them
            ' raises a cast error instead of showing a blank.
            txtBillNo.Text = rd.Item("BillNo")
            dtpChallanDate.Value = CDate(rd.Item("ChallanDate"))
            txtChallanNo.Text = rd.Item("ChallanNo")
            txtQuantity.Text = rd.Item("TotalQuantity")
            txtPieces.Text = rd.Item("TotalPieces")
            txtGross.Text = rd.Item("GrossAmount")
            txtNet.Text = rd.Item("NetAmount")
            txtRemarks.Text = rd.Item("Remarks")
            ' Clearing first keeps tax rows of a previously shown bill from mixing with this one.
            If dgvTaxSetting.RowCount > 0 Then
                dgvTaxSetting.Rows.Clear()
            End If
            ' TaxSr counts only the filled slots. For example, if slots 01 and 03 hold taxes and
            ' slot 02 is zero, the grid gets rows numbered 1 and 2.
            Dim TaxSr As Integer = 0
            ' Each of the ten slots repeats this block. A slot whose TaxId, passed through Dbl, is
            ' not above zero is skipped. Otherwise one grid row is built from the master tax data
            ' plus the slot's own operator, percentage and amount.
            If Dbl(rd.Item("TaxId01").ToString) > 0 Then
                ' The setting is matched on the book code from grdDayBook. A tax with no setting
                ' for that book still returns its row, with the setting columns empty.
                Dim Tsql As String = "Select A.TaxName,A.TaxId,B.TaxCode,B.Formula,B.RoundOff From MstTax A Left Outer Join (Select * From MstTaxSetting Where BookId = " & grdDayBook.RetCode & ") B " & _
                 "On A.TaxId = B.TaxId Where A.TaxId = " & rd.Item("TaxId01")
                Dim Tds As New DataSet
                adp = DataAdapter(Tsql)
                adp.Fill(Tds)
                TaxSr = TaxSr + 1
                ' Rows(0) expects the tax id to exist in MstTax; if it does not, the table is
                ' empty and this line throws. The values go in grid column order: serial, code,
                ' id, name, operator, percentage, amount, formula, round-off.
                dgvTaxSetting.Rows.Add(TaxSr, Tds.Tables(0).Rows(0)("TaxCode"), Tds.Tables(0).Rows(0)("TaxId"), Tds.Tables(0).Rows(0)("TaxName"), rd.Item("Operator01"), rd.Item("Percentage01"), rd.Item("Amount01"), Tds.Tables(0).Rows(0)("Formula"), Tds.Tables(0).Rows(0)("RoundOff"))
            End If

            ' This works the same as slot 01 but reads the 02 columns, and the serial continues
            ' from TaxSr.
            If Dbl(rd.Item("TaxId02").ToString) > 0 Then
                Dim Tsql As String = "Select A.TaxName,A.TaxId,B.TaxCode,B.Formula,B.RoundOff From MstTax A Left Outer Join (Select * From MstTaxSetting Where BookId = " & grdDayBook.RetCode & ") B " & _
             "On A.TaxId = B.TaxId Where A.TaxId = " & rd.Item("TaxId02")
                Dim Tds As New DataSet
                adp = DataAdapter(Tsql)
                adp.Fill(Tds)
                TaxSr = TaxSr + 1
                dgvTaxSetting.Rows.Add(TaxSr, Tds.Tables(0).Rows(0)("TaxCode"), Tds.Tables(0).Rows(0)("TaxId"), Tds.Tables(0).Rows(0)("TaxName"), rd.Item("Operator02"), rd.Item("Percentage02"), rd.Item("Amount02"), Tds.Tables(0).Rows(0)("Formula"), Tds.Tables(0).Rows(0)("RoundOff"))
            End If

            If Dbl(rd.Item("TaxId03").ToString) > 0 Then
                Dim Tsql As String = "Select A.TaxName,A.TaxId,B.TaxCode,B.Formula,B.RoundOff From MstTax A Left Outer Join (Select * From MstTaxSetting Where BookId = " & grdDayBook.RetCode & ") B " & _
             "On A.TaxId = B.TaxId Where A.TaxId = " & rd.Item("TaxId03")
                Dim Tds As New DataSet
                adp = DataAdapter(Tsql)
                adp.Fill(Tds)
                TaxSr = TaxSr + 1
                dgvTaxSetting.Rows.Add(TaxSr, Tds.Tables(0).Rows(0)("TaxCode"), Tds.Tables(0).Rows(0)("TaxId"), Tds.Tables(0).Rows(0)("TaxName"), rd.Item("Operator03"), rd.Item("Percentage03"), rd.Item("Amount03"), Tds.Tables(0).Rows(0)("Formula"), Tds.Tables(0).Rows(0)("RoundOff"))
            End If

            If Dbl(rd.Item("TaxId04").ToString) > 0 Then
                Dim Tsql As String = "Select A.TaxName,A.TaxId,B.TaxCode,B.Formula,B.RoundOff From MstTax A Left Outer Join (Select * From MstTaxSetting Where BookId = " & grdDayBook.RetCode & ") B " & _
             "On A.TaxId = B.TaxId Where A.TaxId = " & rd.Item("TaxId04")
                Dim Tds As New DataSet
                adp = DataAdapter(Tsql)
                adp.Fill(Tds)
                TaxSr = TaxSr + 1
                dgvTaxSetting.Rows.Add(TaxSr, Tds.Tables(0).Rows(0)("TaxCode"), Tds.Tables(0).Rows(0)("TaxId"), Tds.Tables(0).Rows(0)("TaxName"), rd.Item("Operator04"), rd.Item("Percentage04"), rd.Item("Amount04"), Tds.Tables(0).Rows(0)("Formula"), Tds.Tables(0).Rows(0)("RoundOff"))
            End If

            If Dbl(rd.Item("TaxId05").ToString) > 0 Then
                Dim Tsql As String = "Select A.TaxName,A.TaxId,B.TaxCode,B.Formula,B.RoundOff From MstTax A Left Outer Join (Select * From MstTaxSetting Where BookId = " & grdDayBook.RetCode & ") B " & _
             "On A.TaxId = B.TaxId Where A.TaxId = " & rd.Item("TaxId05")
                Dim Tds As New DataSet
                adp = DataAdapter(Tsql)
                adp.Fill(Tds)
                TaxSr = TaxSr + 1
                dgvTaxSetting.Rows.Add(TaxSr, Tds.Tables(0).Rows(0)("TaxCode"), Tds.Tables(0).Rows(0)("TaxId"), Tds.Tables(0).Rows(0)("TaxName"), rd.Item("Operator05"), rd.Item("Percentage05"), rd.Item("Amount05"), Tds.Tables(0).Rows(0)("Formula"), Tds.Tables(0).Rows(0)("RoundOff"))
            End If

            If Dbl(rd.Item("TaxId06").ToString) > 0 Then
                Dim Tsql As String = "Select A.TaxName,A.TaxId,B.TaxCode,B.Formula,B.RoundOff From MstTax A Left Outer Join (Select * From MstTaxSetting Where BookId = " & grdDayBook.RetCode & ") B " & _
             "On A.TaxId = B.TaxId Where A.TaxId = " & rd.Item("TaxId06")
                Dim Tds As New DataSet
                adp = DataAdapter(Tsql)
                adp.Fill(Tds)
                TaxSr = TaxSr + 1
                dgvTaxSetting.Rows.Add(TaxSr, Tds.Tables(0).Rows(0)("TaxCode"), Tds.Tables(0).Rows(0)("TaxId"), Tds.Tables(0).Rows(0)("TaxName"), rd.Item("Operator06"), rd.Item("Percentage06"), rd.Item("Amount06"), Tds.Tables(0).Rows(0)("Formula"), Tds.Tables(0).Rows(0)("RoundOff"))
            End If

            If Dbl(rd.Item("TaxId07").ToString) > 0 Then
                Dim Tsql As String = "Select A.TaxName,A.TaxId,B.TaxCode,B.Formula,B.RoundOff From MstTax A Left Outer Join (Select * From MstTaxSetting Where BookId = " & grdDayBook.RetCode & ") B " & _
             "On A.TaxId = B.TaxId Where A.TaxId = " & rd.Item("TaxId07")
                Dim Tds As New DataSet
                adp = DataAdapter(Tsql)
                adp.Fill(Tds)
                TaxSr = TaxSr + 1
                dgvTaxSetting.Rows.Add(TaxSr, Tds.Tables(0).Rows(0)("TaxCode"), Tds.Tables(0).Rows(0)("TaxId"), Tds.Tables(0).Rows(0)("TaxName"), rd.Item("Operator07"), rd.Item("Percentage07"), rd.Item("Amount07"), Tds.Tables(0).Rows(0)("Formula"), Tds.Tables(0).Rows(0)("RoundOff"))
            End If

            If Dbl(rd.Item("TaxId08").ToString) > 0 Then
                Dim Tsql As String = "Select A.TaxName,A.TaxId,B.TaxCode,B.Formula,B.RoundOff From MstTax A Left Outer Join (Select * From MstTaxSetting Where BookId = " & grdDayBook.RetCode & ") B " & _
             "On A.TaxId = B.TaxId Where A.TaxId = " & rd.Item("TaxId08")
                Dim Tds As New DataSet
                adp = DataAdapter(Tsql)
                adp.Fill(Tds)
                TaxSr = TaxSr + 1
                dgvTaxSetting.Rows.Add(TaxSr, Tds.Tables(0).Rows(0)("TaxCode"), Tds.Tables(0).Rows(0)("TaxId"), Tds.Tables(0).Rows(0)("TaxName"), rd.Item("Operator08"), rd.Item("Percentage08"), rd.Item("Amount08"), Tds.Tables(0).Rows(0)("Formula"), Tds.Tables(0).Rows(0)("RoundOff"))
            End If

            If Dbl(rd.Item("TaxId09").ToString) > 0 Then
                Dim Tsql As String = "Select A.TaxName,A.TaxId,B.TaxCode,B.Formula,B.RoundOff From MstTax A Left Outer Join (Select * From MstTaxSetting Where BookId = " & grdDayBook.RetCode & ") B " & _
             "On A.TaxId = B.TaxId Where A.TaxId = " & rd.Item("TaxId09")
                Dim Tds As New DataSet
                adp = DataAdapter(Tsql)
                adp.Fill(Tds)
                TaxSr = TaxSr + 1
                dgvTaxSetting.Rows.Add(TaxSr, Tds.Tables(0).Rows(0)("TaxCode"), Tds.Tables(0).Rows(0)("TaxId"), Tds.Tables(0).Rows(0)("TaxName"), rd.Item("Operator09"), rd.Item("Percentage09"), rd.Item("Amount09"), Tds.Tables(0).Rows(0)("Formula"), Tds.Tables(0).Rows(0)("RoundOff"))
            End If

            ' This is the last slot, so a bill shows at most ten taxes, since only these ten
            ' column sets are read.
            If Dbl(rd.Item("TaxId10").ToString) > 0 Then
                Dim Tsql As String = "Select A.TaxName,A.TaxId,B.TaxCode,B.Formula,B.RoundOff From MstTax A Left Outer Join (Select * From MstTaxSetting Where BookId = " & grdDayBook.RetCode & ") B " & _
             "On A.TaxId = B.TaxId Where A.TaxId = " & rd.Item("TaxId10")
                Dim Tds As New DataSet
                adp = DataAdapter(Tsql)
                adp.Fill(Tds)
                TaxSr = TaxSr + 1
                dgvTaxSetting.Rows.Add(TaxSr, Tds.Tables(0).Rows(0)("TaxCode"), Tds.Tables(0).Rows(0)("TaxId"), Tds.Tables(0).Rows(0)("TaxName"), rd.Item("Operator10"), rd.Item("Percentage10"), rd.Item("Amount10"), Tds.Tables(0).Rows(0)("Formula"), Tds.Tables(0).Rows(0)("RoundOff"))
            End If
        End If
        ' The header reader is closed before rd is reassigned by the next query, so it is not left
        ' open.
        rd.Close()
        ' The item lines are selected by the form's Tag and the number in txtId, not by the
        ' parameters. They therefore belong to the header just loaded only when Tag equals
        ' Ent_type. Integer.Parse throws if txtId does not hold a number.
        sql = "Select * from TrnSalePurchaseSub Where EntType='" & Replace(CStr(Me.Tag), "'", "''") & "' And EntNo= " & Integer.Parse(txtId.Text)
        rd = ExecuteReader(sql)
        i = 1
        ' dgvItem is emptied even when no item lines follow, so a bill with no lines shows only
        ' the blank row added at the end.
        If dgvItem.RowCount > 0 Then dgvItem.Rows.Clear()
        Do While rd.Read
            ' One lookup per line fetches the code and name. As with the taxes, a missing ItemId
            ' leaves the table empty and Rows(0) throws.
            Dim ItmSql As String = "Select ItemCode,ItemName From MstItem Where ItemId = " & rd.Item("ItemId")
            Dim ItmDs As New DataSet
            adp = DataAdapter(ItmSql)
            adp.Fill(ItmDs)
            ' Rateper decides which measure the rate applies to: "Q" shows Quantity, "P" shows
            ' Pieces, and any other value shows None. The initial "Quantity" is always replaced by
            ' one of these cases.
            Dim col_name As String = "Quantity"
            Select Case rd.Item("Rateper")
                Case "Q"
                    col_name = "Quantity"
                Case "P"
                    col_name = "Pieces"
                Case Else
                    col_name = "None"
            End Select
            ' Str puts a space before positive numbers, so the first serial is " 1". The five
            ' Nothing values leave the columns between rate-per and amount empty on load.
            dgvItem.Rows.Add(Str(i), ItmDs.Tables(0).Rows(0)("ItemCode"), rd.Item("ItemId"), ItmDs.Tables(0).Rows(0)("ItemName"), rd.Item("Unit"), rd.Item("Pieces"), rd.Item("Quantity"), rd.Item("Rate"), col_name, Nothing, Nothing, Nothing, Nothing, Nothing, rd.Item("Amount"))
            i = i + 1
        Loop
        rd.Close()

        ' After three item lines i is 4, so a blank row with serial " 4" is appended, ready for
        ' the next line to be typed.
        dgvItem.Rows.Add(Str(i))
        ' The search panel is hidden once the bill is shown.
        pnlSearch.Visible = False
    End Sub

#End Region


End Class
