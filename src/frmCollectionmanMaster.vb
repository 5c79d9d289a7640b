''' <summary>
''' The Collectionman Master (MstCollectionman), whose names the patient and OPD entries offer, and,
''' with MasterTable "MstTax", the Tax Master: the taxes (MstTax, with a category) and the tax lines
''' each book applies (MstTaxSetting), which the purchase, inward, outward and consumption entries
''' load and work out in their order.
''' </summary>
Public Class frmCollectionmanMaster
    ''' <summary>
    ''' Id of the row last picked in dgv1; dgv1_DoubleClick reads it from the hidden id cell and
    ''' passes it to Fil_data.
    ''' </summary>
    Dim entno As Integer
    ''' <summary>
    ''' Index of the current dgv1 row, used to find the id cell of that same row.
    ''' </summary>
    Dim rowid As String
    ''' <summary>
    ''' Filled by findrecord on each search; its first table is the data source of dgv1.
    ''' </summary>
    Dim Lstds As DataSet
    ''' <summary>
    ''' Set by the caller before the form loads: "MstTax" switches the form to the Tax Master, and
    ''' any other value is worked as a table with Id, Name and Remarks fields named after it.
    ''' </summary>
    Friend MasterTable As String = "MstCollectionman"
    ''' <summary>The table's fields begin with it: CollectionmanId, CollectionmanName or TaxId, TaxName.</summary>
    Dim Fld As String

    ''' <summary>
    ''' Escape closes the form through the same handler as the Exit button.
    ''' </summary>
    Private Sub frmCollectionmanMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then btnExit_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub frmCollectionmanMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mid from the fourth character drops the first three letters, so "MstCollectionman" gives
        ' "Collectionman" and "MstTax" gives "Tax".
        Fld = Mid(MasterTable, 4)
        ' Only the tax mode shows the category box and the tax-line group and loads their lists;
        ' in the other mode they keep their designer state.
        If MasterTable = "MstTax" Then
            Me.Text = "Tax Master"
            lblCatagory.Visible = True : txtCatagory.Visible = True
            grpTaxSetting.Visible = True
            ' Widened for the tax lines, as far to each side.
            Dim w As Integer = Me.Width
            ' Example: if the new width is 300 pixels more than w, Left moves back by 150, so the
            ' form keeps its centre.
            Me.ClientSize = New Size(grpTaxSetting.Right + 5, Me.ClientSize.Height)
            Me.Left -= (Me.Width - w) \ 2
            ' The books of the entries that apply tax lines.
            Dim t As New DataTable
            ' Only accounts whose AcType is one of the five listed codes are offered as books.
            DataAdapter("Select AccountId,AccountName From MstAccount Where AcType In ('PUR','INW','OUT','CON','SAL') Order By AccountName").Fill(t)
            cmbBook.DisplayMember = "AccountName"
            cmbBook.ValueMember = "AccountId"
            ' The display and value members are set before the data source, so the binding uses
            ' them from the start; cmbBook_SelectedIndexChanged then shows the lines of whichever
            ' book is selected.
            cmbBook.DataSource = t
            ' Defaults for a new tax line: add the percentage, worked on the gross amount.
            cmbOperator.SelectedItem = "+"
            txtFormula.Text = "[GAMT]"
            Call dgvControl(dgvTaxSetting)
        End If
        lblId.Text = Fld & " Id"
        lblName.Text = Fld & " Name"
        lbltitle.Text = Me.Text
        ' clr sets lblmode to "INS", and lblmode_TextChanged then enables Save.
        clr()
        Call dgvControl(dgv1)
    End Sub

    ''' <summary>
    ''' Resets the form for a new record. Setting lblmode drives the button rights through
    ''' lblmode_TextChanged. The category box is cleared in both modes, even where it is hidden.
    ''' </summary>
    Private Sub clr()
        txtId.Text = "New"
        txtName.Text = ""
        txtRemarks.Text = ""
        txtCatagory.Text = ""
        lblmode.Text = "INS"
        btnDelete.Enabled = False
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        clr()
        txtName.Focus()
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        ' AccessibleDescription holds the letters the code checks: N to add, E to save an edit, D
        ' to delete and V to view. An edit is stopped earlier, because lblmode_TextChanged
        ' disables Save without E.
        If lblmode.Text = "INS" AndAlso Not Me.AccessibleDescription.Contains("N") Then MsgBox("Access Denied") : Exit Sub
        If txtName.Text.Trim = "" Then
            MsgBox("Please Enter " & Fld & " Name")
            txtName.Focus()
            Exit Sub
        End If
        ' The id 0 makes the duplicate check compare against every row. Example: "RAM" saved with
        ' id 5 blocks a new "RAM" because 5<>0, while editing row 5 itself excludes its own row.
        If lblmode.Text = "INS" Then txtId.Text = 0
        If Qry("Select " & Fld & "Name From " & MasterTable & " Where " & Fld & "Name=@Name And " & Fld & "Id<>@Id", txtName.Text.Trim, Val(txtId.Text)).ExecuteScalar() IsNot Nothing Then
            MsgBox("Duplicate " & Fld & " Name Found")
            txtName.Focus()
            Exit Sub
        End If
        ProcessData()
    End Sub

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        lblmode.Text = "DEL"
        ' lblmode must read "DEL" before ProcessData, which branches on it. On No it returns to
        ' "EDIT", which reapplies the E and D rights.
        If MsgBox("Are you Sure !, Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then ProcessData() Else lblmode.Text = "EDIT"
    End Sub

    ''' <summary>
    ''' Runs the insert, update or delete named by lblmode in one transaction on ConCommit. On
    ''' success it reports, clears the form and reloads the list. On any error it rolls back and
    ''' reports; a failed insert or edit keeps the typed values on screen.
    ''' </summary>
    Private Sub ProcessData()
        ' Closing first means the transaction always starts on a freshly opened connection,
        ' whatever state it was left in.
        ConCommit.Close()
        ConCommit.Open()
        Trans = ConCommit.BeginTransaction
        CmdCommit = ConCommit.CreateCommand
        CmdCommit.Transaction = Trans
        CmdCommit.Connection = ConCommit
        Try
            If lblmode.Text = "DEL" Then
                ' A master still used elsewhere is kept. The transaction that was just begun is
                ' rolled back, and the Finally block still disposes the objects after Exit Sub.
                If DoesRecordExist(MasterTable, txtId.Text) Then
                    lblmode.Text = "EDIT" : Trans.Rollback()
                    MsgBox("Can't Delete, Exist in " & IIf(MasterTable = "MstTax", "Tax Lines", "Patient Entry") & " ! ! ! ")
                    Exit Sub
                End If
                CmdCommit.CommandText = "Delete From " & MasterTable & " Where " & Fld & "Id=@Id"
                AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
                CmdCommit.ExecuteNonQuery()
            Else
                If lblmode.Text = "INS" Then
                    ' The new id is written to txtId, so the Update below and the form both use
                    ' it.
                    txtId.Text = Get_Id(MasterTable, Fld & "Id")
                    CmdCommit.CommandText = "Insert Into " & MasterTable & " (" & Fld & "Id) Values (@Id)"
                    AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
                    CmdCommit.ExecuteNonQuery()
                    ' The parameters are cleared so the Update can add its own @Id without a
                    ' second one.
                    CmdCommit.Parameters.Clear()
                End If
                ' Only the tax table's Catagory column is written, and only in tax mode; Fil_data
                ' reads it under the same condition.
                CmdCommit.CommandText = "Update " & MasterTable & " Set " & Fld & "Name=@Name, Remarks=@Remarks" & IIf(MasterTable = "MstTax", ", Catagory=@Catagory", "") & " Where " & Fld & "Id=@Id"
                AddParameter(CmdCommit, "@Name", txtName.Text.Trim)
                AddParameter(CmdCommit, "@Remarks", txtRemarks.Text)
                If MasterTable = "MstTax" Then AddParameter(CmdCommit, "@Catagory", txtCatagory.Text)
                AddParameter(CmdCommit, "@Id", CInt(txtId.Text))
                CmdCommit.ExecuteNonQuery()
            End If
            Trans.Commit()
            ' lblmode still holds the mode here, because clr runs only after the message.
            If lblmode.Text = "INS" Then
                MsgBox("Data Inserted Successfully")
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Updated Successfully")
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Deleted Successfully")
            End If
            clr()
            findrecord()
            txtName.Focus()
        Catch ex As Exception
            Try
                ' After a commit or rollback the transaction's Connection is Nothing, so this
                ' rolls back only a transaction that is still open.
                If Not Trans.Connection Is Nothing Then Trans.Rollback()
            Catch ex2 As Exception
                If Not Trans.Connection Is Nothing Then MsgBox("An exception of type " & ex2.GetType().ToString() & " was encountered while attempting to roll back the transaction.")
            End Try
            If lblmode.Text = "INS" Then
                MsgBox("Data Not Inserted " & vbCr & ex.ToString)
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Not Updated " & vbCr & ex.ToString)
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Not Deleted " & vbCr & ex.ToString)
                ' A failed delete returns to "EDIT", so the record stays loaded and editable.
                lblmode.Text = "EDIT"
            End If
        Finally
            CmdCommit.Dispose()
            ConCommit.Close()
            Trans.Dispose()
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        findrecord()
    End Sub

    Private Sub findrecord()
        ' The Id column is selected first so that it becomes Cells(0) in the grid.
        adp = DataAdapter("Select " & Fld & "Id," & Fld & "Name,Remarks From " & MasterTable & " Order By " & Fld & "Name")
        Lstds = New DataSet
        adp.Fill(Lstds, MasterTable)
        dgv1.DataSource = Lstds.Tables(0)
        Call dgvControl(dgv1)
        ' The id stays first and hidden; the row handlers read it as Cells(0).
        dgv1.Columns(Fld & "Id").Visible = False
        dgv1.Columns(Fld & "Name").HeaderText = Fld & " Name"
        dgv1.Columns(Fld & "Name").Width = 200
        dgv1.Columns("Remarks").Width = 180
    End Sub

    ''' <summary>
    ''' Single mouse clicks are handled as well, so one click on a row already loads it into the
    ''' fields.
    ''' </summary>
    Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick, dgv1.MouseClick
        If dgv1.Rows.Count < 1 OrElse dgv1.CurrentRow Is Nothing Then Exit Sub
        rowid = dgv1.CurrentRow.Index
        entno = dgv1.Rows(rowid).Cells(0).Value.ToString
        Fil_data(entno)
    End Sub

    ''' <summary>
    ''' Needs the V right. It loads the row with this id into the fields and switches to "EDIT". If
    ''' no row is found, the fields and the mode are left as they were.
    ''' </summary>
    Private Sub Fil_data(ByVal id As Integer)
        If Not Me.AccessibleDescription.Contains("V") Then
            MsgBox("Access Denied")
            Exit Sub
        End If
        dr = Qry("Select * From " & MasterTable & " Where " & Fld & "Id=@Id", id).ExecuteReader()
        If dr.Read Then
            txtId.Text = dr.Item(Fld & "Id").ToString
            txtName.Text = dr.Item(Fld & "Name").ToString
            txtRemarks.Text = dr.Item("Remarks").ToString
            If MasterTable = "MstTax" Then txtCatagory.Text = dr.Item("Catagory").ToString
            lblmode.Text = "EDIT"
        End If
        ' The reader is closed whether or not a row was read.
        dr.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The mode label drives the buttons. "DEL" changes nothing here, because a delete ends by
    ''' setting another mode.
    ''' </summary>
    Private Sub lblmode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblmode.TextChanged
        If lblmode.Text = "INS" Then
            btnDelete.Enabled = False : btnsave.Enabled = True
        ElseIf lblmode.Text = "EDIT" Then
            btnsave.Enabled = Me.AccessibleDescription.Contains("E")
            btnDelete.Enabled = Me.AccessibleDescription.Contains("D")
        End If
    End Sub

    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress, txtRemarks.KeyPress, txtCatagory.KeyPress, txtTaxCode.KeyPress, txtPercentage.KeyPress, txtFormula.KeyPress
        ' Only the percentage box is filtered through onlynumber. Enter in any listed box moves to
        ' the next control.
        If sender Is txtPercentage Then e.KeyChar = Chr(onlynumber(Asc(e.KeyChar), sender))
        If e.KeyChar = Chr(13) Then SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' The list is loaded once the form is on screen. Without the N right, New stays disabled for
    ''' the whole session.
    ''' </summary>
    Private Sub frmCollectionmanMaster_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        findrecord()
        txtName.Focus()
        If Not Me.AccessibleDescription.Contains("N") Then btnNew.Enabled = False
    End Sub

    ''' <summary>
    ''' Enter loads the current row instead of moving down a row, then puts focus on the name.
    ''' </summary>
    Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            dgv1_DoubleClick(dgv1, EventArgs.Empty)
            txtName.Focus()
        End If
    End Sub

#Region "Tax lines"
    ''' <summary>The chosen book's tax lines in the order the entry works them out.</summary>
    Private Sub cmbBook_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBook.SelectedIndexChanged
        ' Val of the value joined with "" gives 0 when no book is selected. The left join keeps a
        ' line whose tax row is missing and shows its TaxName blank.
        dgvTaxSetting.DataSource = Tbl("Select A.Sr,A.TaxCode,B.TaxName,A.Operator,A.Percentage,A.Formula,A.RoundOff From MstTaxSetting A Left Outer Join MstTax B On A.TaxId=B.TaxId Where A.BookId=@Book Order By A.Sr", Val(cmbBook.SelectedValue & ""))
    End Sub

    ''' <summary>
    ''' Adds the tax shown above as the book's next line. Its formula may use [GAMT] (gross), [TQTY],
    ''' [TPCS] and the codes of the lines above it; the percentage of the formula's amount is added
    ''' (+) or taken off (-).
    ''' </summary>
    Private Sub btnAddLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLine.Click
        ' Lines attach to the tax that is loaded in the form. "EDIT" ensures txtId holds a saved
        ' id, which becomes the line's TaxId.
        If lblmode.Text <> "EDIT" Then
            MsgBox("Please Select Tax From The List")
            Exit Sub
        End If
        If cmbBook.SelectedIndex < 0 Then
            MsgBox("Please Select Book")
            cmbBook.Focus()
            Exit Sub
        End If
        If txtTaxCode.Text.Trim = "" Then
            MsgBox("Please Enter Tax Code")
            txtTaxCode.Focus()
            Exit Sub
        End If
        Dim Sr As Integer = Val(Qry("Select Max(Sr) From MstTaxSetting Where BookId=@Book", CInt(cmbBook.SelectedValue)).ExecuteScalar() & "") + 1
        Qry("Insert Into MstTaxSetting (BookId,Sr,TaxCode,TaxId,Operator,Percentage,Formula,RoundOff,DisplayOrder) Values (@Book,@Sr,@TaxCode,@TaxId,@Operator,@Percentage,@Formula,@RoundOff,@DisplayOrder)",
            CInt(cmbBook.SelectedValue), Sr, txtTaxCode.Text.Trim, CInt(txtId.Text), cmbOperator.Text, Dbl(txtPercentage.Text), txtFormula.Text.Trim, chkRoundOff.Checked, Sr).ExecuteNonQuery()
        ' Operator, formula and round-off are kept, so several similar lines can be added in a
        ' row.
        txtTaxCode.Text = "" : txtPercentage.Text = ""
        ' The grid is reloaded so it shows the new line in its Sr place.
        cmbBook_SelectedIndexChanged(cmbBook, EventArgs.Empty)
    End Sub

    Private Sub btnRemoveLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveLine.Click
        If dgvTaxSetting.CurrentRow Is Nothing Then Exit Sub
        ' Counts sale/purchase entries of this book whose ten tax slots hold this line's TaxId.
        ' The match is by tax, not by Sr, so any entry of the book using that tax blocks the
        ' removal.
        If Qry("Select Count(*) From TrnSalePurchase A, MstTaxSetting B Where B.BookId=@Book And B.Sr=@Sr And A.BookId=B.BookId And B.TaxId In (A.TaxId01,A.TaxId02,A.TaxId03,A.TaxId04,A.TaxId05,A.TaxId06,A.TaxId07,A.TaxId08,A.TaxId09,A.TaxId10)",
               CInt(cmbBook.SelectedValue), CInt(dgvTaxSetting.CurrentRow.Cells("Sr").Value)).ExecuteScalar() > 0 Then
            MsgBox("Can't Delete, Exist in Entry ! ! ! ")
            Exit Sub
        End If
        If MsgBox("Are you Sure !, Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Removing a line leaves a gap in Sr that Add does not fill. Example: with 1, 2 and 3,
        ' removing 2 still gives 4 next, while removing 3 gives 3 again.
        Qry("Delete From MstTaxSetting Where BookId=@Book And Sr=@Sr", CInt(cmbBook.SelectedValue), CInt(dgvTaxSetting.CurrentRow.Cells("Sr").Value)).ExecuteNonQuery()
        cmbBook_SelectedIndexChanged(cmbBook, EventArgs.Empty)
    End Sub
#End Region
End Class
