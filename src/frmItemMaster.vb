''' <summary>
''' The Item Master: the stock items that purchase, inward, outward and consumption entries pick
''' (MstItem). The entry's item lookups open it with Tag "Help" to add a missing item.
''' </summary>
Public Class frmItemMaster
    Dim entno As Integer

    Private Sub frmItemMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then btnExit_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub frmItemMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim t As New DataTable
        DataAdapter("Select ItemGroupId,ItemGroupName From MstItemGroup Order By ItemGroupName").Fill(t)
        cmbItemGroup.DataSource = t
        cmbItemGroup.DisplayMember = "ItemGroupName"
        cmbItemGroup.ValueMember = "ItemGroupId"
        ' The units the entries offer; a unit not in the list may still be typed.
        dr = ExecuteReader("Select UnitName From MstItemUnit Order By UnitName")
        While dr.Read
            cmbUnit.Items.Add(dr("UnitName").ToString)
        End While
        dr.Close()
        clr()
        Call dgvControl(dgv1)
    End Sub

    Private Sub clr()
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Then c.Text = ""
        Next
        txtId.Text = "New"
        If cmbItemGroup.Items.Count > 0 Then cmbItemGroup.SelectedIndex = 0
        cmbUnit.Text = ""
        cmbRatePer.SelectedItem = "Quantity"
        chkLowerLimit.Checked = False
        chkUpperLimit.Checked = False
        cmbIsActive.SelectedItem = "YES"
        lblmode.Text = "INS"
        btnDelete.Enabled = False
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        clr()
        txtItemCode.Focus()
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        If lblmode.Text = "INS" AndAlso Not Me.AccessibleDescription.Contains("N") Then MsgBox("Access Denied") : Exit Sub
        If lblmode.Text = "INS" Then txtId.Text = 0
        If txtItemName.Text.Trim = "" Then
            MsgBox("Please Enter Item Name")
            txtItemName.Focus()
            Exit Sub
        End If
        ' The entries find an item by its name or by its code, so each may stand only once.
        If cn.State = ConnectionState.Closed Then cn.Open()
        CmdCommit = cn.CreateCommand()
        CmdCommit.CommandText = "Select ItemName From MstItem Where ItemName=@Name And ItemId<>@Id"
        CmdCommit.Parameters.AddWithValue("@Name", txtItemName.Text.Trim)
        CmdCommit.Parameters.AddWithValue("@Id", Val(txtId.Text))
        If CmdCommit.ExecuteScalar() IsNot Nothing Then
            MsgBox("Duplicate Item Name Found")
            txtItemName.Focus()
            Exit Sub
        End If
        If txtItemCode.Text.Trim <> "" Then
            CmdCommit.Parameters.Clear()
            CmdCommit.CommandText = "Select ItemCode From MstItem Where ItemCode=@Code And ItemId<>@Id"
            CmdCommit.Parameters.AddWithValue("@Code", txtItemCode.Text.Trim)
            CmdCommit.Parameters.AddWithValue("@Id", Val(txtId.Text))
            If CmdCommit.ExecuteScalar() IsNot Nothing Then
                MsgBox("Duplicate Item Code Found")
                txtItemCode.Focus()
                Exit Sub
            End If
        End If
        ProcessData()
        ' Opened for help from a lookup, the form closes after one successful save.
        If Me.Tag = "Help" AndAlso txtId.Text = "New" Then Me.Tag = "" : Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        lblmode.Text = "DEL"
        ' An item on any entry line or in a test's item setting stays.
        If cn.State = ConnectionState.Closed Then cn.Open()
        CmdCommit = cn.CreateCommand()
        CmdCommit.CommandText = "Select Top 1 ItemId From TrnSalePurchaseSub Where ItemId=@Id"
        CmdCommit.Parameters.AddWithValue("@Id", Val(txtId.Text))
        Dim Used As Boolean = CmdCommit.ExecuteScalar() IsNot Nothing
        CmdCommit.CommandText = "Select Top 1 ItemId From MstItemSetting Where ItemId=@Id"
        If Used OrElse CmdCommit.ExecuteScalar() IsNot Nothing Then
            MsgBox("Can't Delete, Exist in Entry ! ! ! ")
            lblmode.Text = "EDIT"
            Exit Sub
        End If
        If MsgBox("Are you Sure !, Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then ProcessData() Else lblmode.Text = "EDIT"
    End Sub

    Private Sub ProcessData()
        ConCommit.Close()
        ConCommit.Open()
        Trans = ConCommit.BeginTransaction
        CmdCommit = ConCommit.CreateCommand
        CmdCommit.Transaction = Trans
        CmdCommit.Connection = ConCommit
        Try
            If lblmode.Text = "DEL" Then
                CmdCommit.CommandText = "Delete From MstItem Where ItemId=@Id"
                CmdCommit.Parameters.AddWithValue("@Id", CInt(txtId.Text))
                CmdCommit.ExecuteNonQuery()
            Else
                If lblmode.Text = "INS" Then
                    txtId.Text = Get_Id("MstItem", "ItemId")
                    CmdCommit.CommandText = "Insert Into MstItem (ItemId) Values (@Id)"
                    CmdCommit.Parameters.AddWithValue("@Id", CInt(txtId.Text))
                    CmdCommit.ExecuteNonQuery()
                    CmdCommit.Parameters.Clear()
                End If
                ' Rate per is kept as its first letter: Q quantity, P pieces, N none, as the entries read it.
                CmdCommit.CommandText = "Update MstItem Set ItemGroupId=@ItemGroupId,ItemCode=@ItemCode,ItemName=@ItemName,Alias=@Alias,Unit=@Unit,Rate=@Rate,RatePer=@RatePer," & _
                    "CalculativeUnit=@CalculativeUnit,CheckLowerLimit=@CheckLowerLimit,LowerLimit=@LowerLimit,CheckUpperLimit=@CheckUpperLimit,UpperLimit=@UpperLimit," & _
                    "IsActive=@IsActive,HSNCode=@HSNCode,GST=@GST Where ItemId=@Id"
                With CmdCommit.Parameters
                    .AddWithValue("@ItemGroupId", Val(cmbItemGroup.SelectedValue & ""))
                    .AddWithValue("@ItemCode", txtItemCode.Text.Trim)
                    .AddWithValue("@ItemName", txtItemName.Text.Trim)
                    .AddWithValue("@Alias", IIf(txtAlias.Text = "", txtItemName.Text.Trim, txtAlias.Text))
                    .AddWithValue("@Unit", cmbUnit.Text)
                    .AddWithValue("@Rate", Dbl(txtRate.Text))
                    .AddWithValue("@RatePer", Strings.Left(cmbRatePer.Text, 1))
                    .AddWithValue("@CalculativeUnit", txtCalculativeUnit.Text)
                    .AddWithValue("@CheckLowerLimit", chkLowerLimit.Checked)
                    .AddWithValue("@LowerLimit", Dbl(txtLowerLimit.Text))
                    .AddWithValue("@CheckUpperLimit", chkUpperLimit.Checked)
                    .AddWithValue("@UpperLimit", Dbl(txtUpperLimit.Text))
                    .AddWithValue("@IsActive", cmbIsActive.Text = "YES")
                    .AddWithValue("@HSNCode", txtHSNCode.Text)
                    .AddWithValue("@GST", Dbl(txtGST.Text))
                    .AddWithValue("@Id", CInt(txtId.Text))
                End With
                CmdCommit.ExecuteNonQuery()
            End If
            Trans.Commit()
            If lblmode.Text = "INS" Then
                MsgBox("Data Inserted Successfully")
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Updated Successfully")
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Deleted Successfully")
            End If
            clr()
            findrecord()
            txtItemCode.Focus()
        Catch ex As Exception
            Try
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
        dgv1.Focus()
    End Sub

    Private Sub findrecord()
        ' A table of its own, so that the search lists of other open forms are left alone.
        Dim t As New DataTable
        DataAdapter("Select ItemId,ItemCode,ItemName,Unit,Rate From MstItem Order By ItemName").Fill(t)
        dgv1.DataSource = t
        Call dgvControl(dgv1)
        ' ItemId stays first and hidden; the row handlers read it as Cells(0).
        dgv1.Columns("ItemId").Visible = False
        dgv1.Columns("ItemCode").HeaderText = "Item Code"
        dgv1.Columns("ItemName").HeaderText = "Item Name"
        dgv1.Columns("ItemName").Width = 250
    End Sub

    Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick
        If dgv1.Rows.Count < 1 OrElse dgv1.CurrentRow Is Nothing Then Exit Sub
        entno = dgv1.CurrentRow.Cells(0).Value
        Fil_data(entno)
        txtItemCode.Focus()
    End Sub

    Private Function Bit(ByVal v As Object) As Boolean
        Return Not IsDBNull(v) AndAlso CBool(v)
    End Function

    Private Sub Fil_data(ByVal id As Integer)
        If Not Me.AccessibleDescription.Contains("V") Then
            MsgBox("Access Denied")
            Exit Sub
        End If
        dr = ExecuteReader("Select * From MstItem Where ItemId=" & id)
        If dr.Read Then
            txtId.Text = dr("ItemId").ToString
            cmbItemGroup.SelectedValue = dr("ItemGroupId")
            txtItemCode.Text = dr("ItemCode").ToString
            txtItemName.Text = dr("ItemName").ToString
            txtAlias.Text = dr("Alias").ToString
            cmbUnit.Text = dr("Unit").ToString
            txtRate.Text = dr("Rate").ToString
            Select Case dr("RatePer").ToString
                Case "P" : cmbRatePer.SelectedItem = "Pieces"
                Case "N" : cmbRatePer.SelectedItem = "None"
                Case Else : cmbRatePer.SelectedItem = "Quantity"
            End Select
            txtCalculativeUnit.Text = dr("CalculativeUnit").ToString
            chkLowerLimit.Checked = Bit(dr("CheckLowerLimit"))
            txtLowerLimit.Text = dr("LowerLimit").ToString
            chkUpperLimit.Checked = Bit(dr("CheckUpperLimit"))
            txtUpperLimit.Text = dr("UpperLimit").ToString
            txtHSNCode.Text = dr("HSNCode").ToString
            txtGST.Text = dr("GST").ToString
            cmbIsActive.SelectedItem = IIf(Bit(dr("IsActive")), "YES", "NO")
            lblmode.Text = "EDIT"
        End If
        dr.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub lblmode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblmode.TextChanged
        If lblmode.Text = "INS" Then
            btnDelete.Enabled = False : btnsave.Enabled = True
        ElseIf lblmode.Text = "EDIT" Then
            btnsave.Enabled = Me.AccessibleDescription.Contains("E")
            btnDelete.Enabled = Me.AccessibleDescription.Contains("D")
        End If
    End Sub

    Private Sub Fields_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbItemGroup.KeyPress, txtItemCode.KeyPress, txtItemName.KeyPress, txtAlias.KeyPress, cmbUnit.KeyPress, txtRate.KeyPress, cmbRatePer.KeyPress, txtCalculativeUnit.KeyPress, txtHSNCode.KeyPress, txtGST.KeyPress, chkLowerLimit.KeyPress, txtLowerLimit.KeyPress, chkUpperLimit.KeyPress, txtUpperLimit.KeyPress, cmbIsActive.KeyPress
        ' Enter moves to the next field; rate, GST and the limits take numbers only.
        If sender Is txtRate OrElse sender Is txtGST OrElse sender Is txtLowerLimit OrElse sender Is txtUpperLimit Then e.KeyChar = Chr(onlynumber(Asc(e.KeyChar), sender))
        If e.KeyChar = Chr(13) Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub frmItemMaster_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        findrecord()
        txtItemCode.Focus()
        If Not Me.AccessibleDescription.Contains("N") Then btnNew.Enabled = False
    End Sub

    Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            dgv1_DoubleClick(dgv1, EventArgs.Empty)
        End If
    End Sub
End Class
