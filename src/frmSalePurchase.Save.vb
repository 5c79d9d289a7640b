' Saves a sale or purchase entry from the form inside one SQL Server transaction, and handles the
' New, Search and Remarks-Enter actions. The save handler reads the book and party ids from the
' two lookup grids and copies the first ten tax-grid rows into fixed slots. It then writes the
' header row in TrnSalePurchase, replaces all item rows in TrnSalePurchaseSub and updates the two
' TrnLedger rows. For a new entry the header and ledger rows are first inserted as stubs keyed by
' EntType, EntNo and Sr, so each later step is an update with the same key. The form's Tag sets
' the entry type and the debit/credit direction, and the shared connection, command and
' transaction are opened for each save and released in Finally.
Imports System.Data.SqlClient
Imports System.Globalization
Imports Microsoft.VisualBasic.Strings
Partial Public Class frmSalePurchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds every SQL statement from the form's current controls and runs them in one
    ''' transaction, so either the header, items and both ledger rows are all written or, on any
    ''' exception, the rollback path runs and nothing is committed.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' BCOD is the book id and PCOD the party id; both go into the header, each item row and
        ' the ledger rows.
        BCOD = grdDayBook.RetCode
        PCOD = grdParty.RetCode

        ' On a sale the party is debited and the book credited, and on a purchase the other way
        ' round; any other Tag leaves DCOD and CCOD as they were before this call.
        Select Case Me.Tag
            Case "SAL"
                DCOD = PCOD : CCOD = BCOD
            Case "PUR"
                DCOD = BCOD : CCOD = PCOD

        End Select

        Dim TAXID01, TAXID02, TAXID03, TAXID04, TAXID05, TAXID06, TAXID07, TAXID08, TAXID09, TAXID10 As Integer
        Dim OPER01, OPER02, OPER03, OPER04, OPER05, OPER06, OPER07, OPER08, OPER09, OPER10 As String
        Dim PER01, PER02, PER03, PER04, PER05, PER06, PER07, PER08, PER09, PER10 As Decimal

        Dim RetVal As Integer
        Dim AMNT01, AMNT02, AMNT03, AMNT04, AMNT05, AMNT06, AMNT07, AMNT08, AMNT09, AMNT10 As Decimal

        ' Defaults for tax slots with no grid row: id 0, operator "*", percentage 0 and amount 0,
        ' so the header update always writes all ten slots.
        TAXID01 = 0 : TAXID02 = 0 : TAXID03 = 0 : TAXID04 = 0 : TAXID05 = 0 : TAXID06 = 0 : TAXID07 = 0 : TAXID08 = 0 : TAXID09 = 0 : TAXID10 = 0
        OPER01 = "*" : OPER02 = "*" : OPER03 = "*" : OPER04 = "*" : OPER05 = "*" : OPER06 = "*" : OPER07 = "*" : OPER08 = "*" : OPER09 = "*" : OPER10 = "*"
        PER01 = 0 : PER02 = 0 : PER03 = 0 : PER04 = 0 : PER05 = 0 : PER06 = 0 : PER07 = 0 : PER08 = 0 : PER09 = 0 : PER10 = 0
        AMNT01 = 0 : AMNT02 = 0 : AMNT03 = 0 : AMNT04 = 0 : AMNT05 = 0 : AMNT06 = 0 : AMNT07 = 0 : AMNT08 = 0 : AMNT09 = 0 : AMNT10 = 0

        ' Grid row 0 fills slot 01, row 1 slot 02 and so on; rows past index 9 match no case and
        ' are not saved. With three tax rows, slots 01 to 03 get grid values and 04 to 10 keep the
        ' defaults.
        For ROWNO As Integer = 0 To dgvTaxSetting.RowCount - 1
            Select Case ROWNO
                Case 0
                    TAXID01 = dgvTaxSetting.Rows(ROWNO).Cells("TaxId").Value
                    OPER01 = dgvTaxSetting.Rows(ROWNO).Cells("Oper").Value
                    PER01 = dgvTaxSetting.Rows(ROWNO).Cells("Percentage").Value
                    AMNT01 = dgvTaxSetting.Rows(ROWNO).Cells("Amnt").Value
                Case 1
                    TAXID02 = dgvTaxSetting.Rows(ROWNO).Cells("TaxId").Value
                    OPER02 = dgvTaxSetting.Rows(ROWNO).Cells("Oper").Value
                    PER02 = dgvTaxSetting.Rows(ROWNO).Cells("Percentage").Value
                    AMNT02 = dgvTaxSetting.Rows(ROWNO).Cells("Amnt").Value
                Case 2
                    TAXID03 = dgvTaxSetting.Rows(ROWNO).Cells("TaxId").Value
                    OPER03 = dgvTaxSetting.Rows(ROWNO).Cells("Oper").Value
                    PER03 = dgvTaxSetting.Rows(ROWNO).Cells("Percentage").Value
                    AMNT03 = dgvTaxSetting.Rows(ROWNO).Cells("Amnt").Value
                Case 3
                    TAXID04 = dgvTaxSetting.Rows(ROWNO).Cells("TaxId").Value
                    OPER04 = dgvTaxSetting.Rows(ROWNO).Cells("Oper").Value
                    PER04 = dgvTaxSetting.Rows(ROWNO).Cells("Percentage").Value
                    AMNT04 = dgvTaxSetting.Rows(ROWNO).Cells("Amnt").Value
                Case 4
                    TAXID05 = dgvTaxSetting.Rows(ROWNO).Cells("TaxId").Value
                    OPER05 = dgvTaxSetting.Rows(ROWNO).Cells("Oper").Value
                    PER05 = dgvTaxSetting.Rows(ROWNO).Cells("Percentage").Value
                    AMNT05 = dgvTaxSetting.Rows(ROWNO).Cells("Amnt").Value
                Case 5
                    TAXID06 = dgvTaxSetting.Rows(ROWNO).Cells("TaxId").Value
                    OPER06 = dgvTaxSetting.Rows(ROWNO).Cells("Oper").Value
                    PER06 = dgvTaxSetting.Rows(ROWNO).Cells("Percentage").Value
                    AMNT06 = dgvTaxSetting.Rows(ROWNO).Cells("Amnt").Value
                Case 6
                    TAXID07 = dgvTaxSetting.Rows(ROWNO).Cells("TaxId").Value
                    OPER07 = dgvTaxSetting.Rows(ROWNO).Cells("Oper").Value
                    PER07 = dgvTaxSetting.Rows(ROWNO).Cells("Percentage").Value
                    AMNT07 = dgvTaxSetting.Rows(ROWNO).Cells("Amnt").Value
                Case 7
                    TAXID08 = dgvTaxSetting.Rows(ROWNO).Cells("TaxId").Value
                    OPER08 = dgvTaxSetting.Rows(ROWNO).Cells("Oper").Value
                    PER08 = dgvTaxSetting.Rows(ROWNO).Cells("Percentage").Value
                    AMNT08 = dgvTaxSetting.Rows(ROWNO).Cells("Amnt").Value
                Case 8
                    TAXID09 = dgvTaxSetting.Rows(ROWNO).Cells("TaxId").Value
                    OPER09 = dgvTaxSetting.Rows(ROWNO).Cells("Oper").Value
                    PER09 = dgvTaxSetting.Rows(ROWNO).Cells("Percentage").Value
                    AMNT09 = dgvTaxSetting.Rows(ROWNO).Cells("Amnt").Value
                Case 9
                    TAXID10 = dgvTaxSetting.Rows(ROWNO).Cells("TaxId").Value
                    OPER10 = dgvTaxSetting.Rows(ROWNO).Cells("Oper").Value
                    PER10 = dgvTaxSetting.Rows(ROWNO).Cells("Percentage").Value
                    AMNT10 = dgvTaxSetting.Rows(ROWNO).Cells("Amnt").Value
            End Select
        Next


        ' Opened only when closed, because Finally closes the connection after every save, so the
        ' next save must reopen it.
        If ConCommit.State = ConnectionState.Closed Then
            ConCommit.Open()
        End If
        ' The command is bound to this transaction before any statement runs; SqlClient rejects a
        ' command on a connection with a pending transaction unless its Transaction is set.
        Trans = ConCommit.BeginTransaction
        CmdCommit = ConCommit.CreateCommand
        CmdCommit.Transaction = Trans
        CmdCommit.Connection = ConCommit


        Try
            RetVal = 0
            ' UCase makes the check case-insensitive, so "new" and "New" also create a new entry;
            ' otherwise the EntNo the form already holds is updated in place.
            If UCase(txtId.Text) = "NEW" Then
                ' The number from Gen_Id keys every row written below, together with the Tag as
                ' EntType.
                EntNo = Gen_Id(Me.Tag, "TrnSalePurchase", "EntNo")
                ' Stub rows hold only the key. Header Sr=1 and ledger Sr=1 and Sr=2 must exist
                ' now, because the later steps only update rows that match these keys.
                CmdCommit.CommandText = " insert into TrnSalePurchase (EntType,EntNo,Sr) Values('" & Me.Tag & "'," & EntNo & ",1)"
                RetVal = CmdCommit.ExecuteNonQuery
                CmdCommit.CommandText = " insert into TrnLedger (EntType,EntNo,Sr) Values('" & Me.Tag & "'," & EntNo & ",1)"
                RetVal = CmdCommit.ExecuteNonQuery
                CmdCommit.CommandText = " insert into TrnLedger (EntType,EntNo,Sr) Values('" & Me.Tag & "'," & EntNo & ",2)"
                RetVal = CmdCommit.ExecuteNonQuery
            End If
            ' The same command object runs every statement, so parameters from an earlier
            ' statement are cleared before new ones are added.
            CmdCommit.Parameters.Clear()
            CmdCommit.Parameters.AddWithValue("@BillNo", txtBillNo.Text)
            CmdCommit.Parameters.AddWithValue("@ChallanNo", txtChallanNo.Text)
            CmdCommit.Parameters.AddWithValue("@Remarks", txtRemarks.Text)
            CmdCommit.Parameters.AddWithValue("@TotalQuantity", Dbl(txtQuantity.Text))
            CmdCommit.Parameters.AddWithValue("@TotalPieces", txtPieces.Text)
            CmdCommit.Parameters.AddWithValue("@Operator01", OPER01)
            CmdCommit.Parameters.AddWithValue("@Operator02", OPER02)
            CmdCommit.Parameters.AddWithValue("@Operator03", OPER03)
            CmdCommit.Parameters.AddWithValue("@Operator04", OPER04)
            CmdCommit.Parameters.AddWithValue("@Operator05", OPER05)
            CmdCommit.Parameters.AddWithValue("@Operator06", OPER06)
            CmdCommit.Parameters.AddWithValue("@Operator07", OPER07)
            CmdCommit.Parameters.AddWithValue("@Operator08", OPER08)
            CmdCommit.Parameters.AddWithValue("@Operator09", OPER09)
            CmdCommit.Parameters.AddWithValue("@Operator10", OPER10)
            ' Dates are written as yyyy/MM/dd literals and numbers through InvariantCulture, so a
            ' value such as 1234.5 is sent with a period even where the user's culture would write
            ' 1234,5 and split the SQL value list. RoundOff is NetTot minus the net textbox value,
            ' e.g. 1180.40 and 1180 give 0.40.
            CmdCommit.CommandText = _
                " Update TrnSalePurchase Set " & _
                " BillDate='" & Format(dtpBillDate.Value, "yyyy/MM/dd") & "'," & _
                " BillNo=@BillNo," & _
                " ChallanDate='" & Format(dtpChallanDate.Value, "yyyy/MM/dd") & "'," & _
                " ChallanNo=@ChallanNo," & _
                " BookId = " & BCOD & "," & _
                " PartyId = " & PCOD & "," & _
                " TotalQuantity= @TotalQuantity," & _
                " TotalPieces=@TotalPieces," & _
                " GrossAmount=" & Convert.ToString(Dbl(txtGross.Text), CultureInfo.InvariantCulture) & "," & _
                " TaxId01 =" & TAXID01 & "," & _
                " TaxId02 =" & TAXID02 & "," & _
                " TaxId03 =" & TAXID03 & "," & _
                " TaxId04 =" & TAXID04 & "," & _
                " TaxId05 =" & TAXID05 & "," & _
                " TaxId06 =" & TAXID06 & "," & _
                " TaxId07 =" & TAXID07 & "," & _
                " TaxId08 =" & TAXID08 & "," & _
                " TaxId09 =" & TAXID09 & "," & _
                " TaxId10 =" & TAXID10 & "," & _
                " Operator01 =@Operator01," & _
                " Operator02 =@Operator02," & _
                " Operator03 =@Operator03," & _
                " Operator04 =@Operator04," & _
                " Operator05 =@Operator05," & _
                " Operator06 =@Operator06," & _
                " Operator07 =@Operator07," & _
                " Operator08 =@Operator08," & _
                " Operator09 =@Operator09," & _
                " Operator10 =@Operator10," & _
                " Percentage01 =" & Convert.ToString(PER01, CultureInfo.InvariantCulture) & "," & _
                " Percentage02 =" & Convert.ToString(PER02, CultureInfo.InvariantCulture) & "," & _
                " Percentage03 =" & Convert.ToString(PER03, CultureInfo.InvariantCulture) & "," & _
                " Percentage04 =" & Convert.ToString(PER04, CultureInfo.InvariantCulture) & "," & _
                " Percentage05 =" & Convert.ToString(PER05, CultureInfo.InvariantCulture) & "," & _
                " Percentage06 =" & Convert.ToString(PER06, CultureInfo.InvariantCulture) & "," & _
                " Percentage07 =" & Convert.ToString(PER07, CultureInfo.InvariantCulture) & "," & _
                " Percentage08 =" & Convert.ToString(PER08, CultureInfo.InvariantCulture) & "," & _
                " Percentage09 =" & Convert.ToString(PER09, CultureInfo.InvariantCulture) & "," & _
                " Percentage10 =" & Convert.ToString(PER10, CultureInfo.InvariantCulture) & "," & _
                " Amount01= " & Convert.ToString(AMNT01, CultureInfo.InvariantCulture) & "," & _
                " Amount02= " & Convert.ToString(AMNT02, CultureInfo.InvariantCulture) & "," & _
                " Amount03= " & Convert.ToString(AMNT03, CultureInfo.InvariantCulture) & "," & _
                " Amount04= " & Convert.ToString(AMNT04, CultureInfo.InvariantCulture) & "," & _
                " Amount05= " & Convert.ToString(AMNT05, CultureInfo.InvariantCulture) & "," & _
                " Amount06= " & Convert.ToString(AMNT06, CultureInfo.InvariantCulture) & "," & _
                " Amount07= " & Convert.ToString(AMNT07, CultureInfo.InvariantCulture) & "," & _
                " Amount08= " & Convert.ToString(AMNT08, CultureInfo.InvariantCulture) & "," & _
                " Amount09= " & Convert.ToString(AMNT09, CultureInfo.InvariantCulture) & "," & _
                " Amount10= " & Convert.ToString(AMNT10, CultureInfo.InvariantCulture) & "," & _
                " RoundOff= " & Convert.ToString(NetTot - Dbl(txtNet.Text), CultureInfo.InvariantCulture) & "," & _
                " NetAmount= " & Convert.ToString(Dbl(txtNet.Text), CultureInfo.InvariantCulture) & "," & _
                " Remarks=@Remarks," & _
                " AcountEffect =" & IIf(True, 0, 1) & _
                " Where EntType = '" & Me.Tag & "' And EntNo=" & EntNo & " And Sr=1"
            RetVal = CmdCommit.ExecuteNonQuery

            CmdCommit.Parameters.Clear()
            ' Every item row of this entry is deleted and the current grid rows are inserted
            ' again, so a re-save replaces the item list instead of merging into it.
            CmdCommit.CommandText = "Delete From TrnSalePurchaseSub  Where EntType = '" & Me.Tag & "' And EntNo=" & EntNo
            RetVal = CmdCommit.ExecuteNonQuery

            Dim XRATEPER As String = ""
            For IROW As Integer = 0 To dgvItem.RowCount - 1
                ' Rows whose ItemId is empty or not above zero jump to label 1 on the Next line
                ' and are skipped.
                If Val(dgvItem.Rows(IROW).Cells("ItemId").Value) <= 0 Then GoTo 1
                ' RatePer is stored as a single letter: Q for Quantity, P for Pieces, N for None.
                Select Case dgvItem.Rows(IROW).Cells("RatePer").Value
                    Case "Quantity" : XRATEPER = "Q"
                    Case "Pieces" : XRATEPER = "P"
                    Case "None" : XRATEPER = "N"
                End Select



                ' The stock sign stored on each item row: "+" for PUR and INW, "-" for SAL, ISS,
                ' OUT and CON, and "*" for any other Tag.
                Dim XOPR As String = "*"
                Select Case Me.Tag
                    Case "PUR", "INW" : XOPR = "+"
                    Case "SAL", "ISS", "OUT", "CON" : XOPR = "-"
                End Select

                CmdCommit.Parameters.Clear()
                CmdCommit.Parameters.AddWithValue("@BillNo", txtBillNo.Text)
                CmdCommit.Parameters.AddWithValue("@ChallanNo", txtChallanNo.Text)
                CmdCommit.Parameters.AddWithValue("@ItemName", Convert.ToString(dgvItem.Rows(IROW).Cells("ItemName").Value))
                CmdCommit.Parameters.AddWithValue("@Unit", Convert.ToString(dgvItem.Rows(IROW).Cells("Unit").Value))
                CmdCommit.Parameters.AddWithValue("@ItemId", dgvItem.Rows(IROW).Cells("ItemId").Value)
                CmdCommit.Parameters.AddWithValue("@Pieces", dgvItem.Rows(IROW).Cells("Pieces").Value)
                CmdCommit.Parameters.AddWithValue("@Rate", Dbl(dgvItem.Rows(IROW).Cells("Rate").Value))
                ' Sr is the grid row index, not a running count, so skipped rows leave gaps; if
                ' rows 0 and 2 hold items and row 1 is blank, they are saved as Sr 0 and Sr 2.
                CmdCommit.CommandText = "insert into TrnSalePurchaseSub " & _
                                        "(EntType,EntNo,Sr,BillDate,BillNo,ChallanDate,ChallanNO,BookId,PartyId,Operator,ItemId,ItemDescription,Unit,Pieces,Quantity,Rate,RatePer,Amount) " & _
                                        "Values ('" & Me.Tag & "'," & EntNo & "," & IROW & "," & _
                                        "'" & Format(dtpBillDate.Value, "yyyy/MM/dd") & "',@BillNo," & _
                                        "'" & Format(dtpChallanDate.Value, "yyyy/MM/dd") & "',@ChallanNo," & _
                                         BCOD & "," & PCOD & "," & "'" & XOPR & "'," & _
                                         "@ItemId," & "@ItemName," & _
                                         "@Unit," & _
                                         "@Pieces," & _
                                         Convert.ToString(Dbl(dgvItem.Rows(IROW).Cells("Quantity").Value), CultureInfo.InvariantCulture) & "," & _
                                         "@Rate," & _
                                         "'" & XRATEPER & "'," & _
                                         Convert.ToString(Dbl(dgvItem.Rows(IROW).Cells("Amount").Value), CultureInfo.InvariantCulture) & ")"
                RetVal = CmdCommit.ExecuteNonQuery
1:          Next


            ' @BillNo is added once and serves both ledger updates, because the parameters are not
            ' cleared between them.
            CmdCommit.Parameters.Clear()
            CmdCommit.Parameters.AddWithValue("@BillNo", txtBillNo.Text)
            ' Ledger row Sr=1 puts the net amount on the debit side. For a sale of net 1180,
            ' DebitId is the party, CreditId the book and DebitAmount 1180.
            CmdCommit.CommandText = _
                  " Update TrnLedger Set " & _
                  " BillDate='" & Format(dtpBillDate.Value, "yyyy/MM/dd") & "'," & _
                  " BillNo=@BillNo," & _
                  " BookId = " & BCOD & "," & _
                  " DebitId = " & DCOD & "," & _
                  " CreditId = " & CCOD & "," & _
                  " DebitAmount = " & Convert.ToString(Dbl(txtNet.Text), CultureInfo.InvariantCulture) & "," & _
                  " CreditAmount = 0" & _
                  " Where EntType = '" & Me.Tag & "' And EntNo=" & EntNo & " And Sr=1"
            RetVal = CmdCommit.ExecuteNonQuery

            ' Ledger row Sr=2 mirrors Sr=1 with the two ids swapped and the same amount on the
            ' credit side. For the same sale, DebitId is the book, CreditId the party and
            ' CreditAmount 1180.
            CmdCommit.CommandText = _
                      " Update TrnLedger Set " & _
                      " BillDate='" & Format(dtpBillDate.Value, "yyyy/MM/dd") & "'," & _
                      " BillNo=@BillNo," & _
                      " BookId = " & BCOD & "," & _
                      " DebitId = " & CCOD & "," & _
                      " CreditId = " & DCOD & "," & _
                      " DebitAmount = 0," & _
                      " CreditAmount = " & Convert.ToString(Dbl(txtNet.Text), CultureInfo.InvariantCulture) & _
                      " Where EntType = '" & Me.Tag & "' And EntNo=" & EntNo & " And Sr=2"
            RetVal = CmdCommit.ExecuteNonQuery

            ' The commit runs only after every statement above has succeeded; the message and
            ' Clear follow, so the form is reset only after a committed save.
            Trans.Commit()
            MsgBox("Data Saved Sucessfully")
            Clear()
        Catch ex As Exception
            ' Attempt to roll back the transaction. 
            Try
                ' After a commit or rollback, SqlTransaction.Connection is Nothing, so an
                ' exception raised after Commit (for example in Clear) skips the rollback instead
                ' of failing on a finished transaction.
                If Trans.Connection IsNot Nothing Then
                    Trans.Rollback()
                End If
            Catch ex2 As Exception
                ' This catch block will handle any errors that may have occurred 
                ' on the server that would cause the rollback to fail, such as 
                ' a closed connection.
                MsgBox("An exception of type " & ex2.GetType.ToString() & " was encountered while attempting to roll back the transaction: " & ex2.Message)
            End Try
            MsgBox("Data Not Saved " & ex.Message)
        Finally
            ' Runs on success and on failure alike; the command, connection and transaction are
            ' released here, so each save creates a new command and transaction.
            CmdCommit.Dispose()
            ConCommit.Close()
            Trans.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' New discards whatever is on the form by calling the same Clear used after a successful save.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Clear()
    End Sub

    ''' <summary>
    ''' Pressing Enter (character 13) in Remarks moves focus to the Save button; it does not save.
    ''' </summary>
    Private Sub txtRemarks_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRemarks.KeyPress
        If e.KeyChar = ChrW(13) Then
            btnSave.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Places the search panel exactly over the main panel by copying its size and location, then
    ''' brings it to the front and shows it.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        pnlSearch.Size = pnlMain.Size
        pnlSearch.BringToFront()
        pnlSearch.Location = pnlMain.Location
        pnlSearch.Visible = True
    End Sub

End Class
