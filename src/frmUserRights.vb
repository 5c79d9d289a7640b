''' <summary>
''' Windows form that lets an operator pick a user and edit that user's per-menu permission flags in
''' a grid, then writes them back to MstUserRights. Load fills the user and company combos; the grid
''' is filled by MainData once the form is shown and again whenever the user selection changes, with
''' FormLoaded holding back earlier calls. Rights change three ways: clicking or pressing Enter on a
''' grid cell (CheckChange), the All column that mirrors the seven permission columns, and the
''' chkRights list that applies one permission, or all-on or all-off, to every row (CheckSelected).
''' Both helpers assume the seven permission columns sit immediately after All in column order.
''' Saving deletes the user's existing rights rows and inserts one row per grid line.
''' </summary>
Public Class frmUserRights
    Dim YearId As Long
    Dim dsUser As New DataSet
    ''' <summary>
    ''' Refers to the same table bound to cmbusername, so the combo's SelectedIndex is used directly
    ''' as a row index here to read CdUser and UserTy.
    ''' </summary>
    Dim dtUrights As New DataTable
    ''' <summary>
    ''' Stays False until Shown, so SelectedIndexChanged events raised while the combo is being
    ''' bound during Load do not run MainData.
    ''' </summary>
    Dim FormLoaded As Boolean = False
    ''' <summary>
    ''' A form-level KeyDown only sees keys typed into child controls when KeyPreview is enabled;
    ''' Escape closes the form through the exit button's handler.
    ''' </summary>
    Private Sub frmUserRights_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Call btnexit1_Click(Me, System.EventArgs.Empty)
        Else
        End If
    End Sub
    Private Sub Frm_UserRights_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ServerDate()
        Call FillUserName()
        Call FillCompanyName()
        ' Setting SelectedIndex to 0 on an empty combo would throw, hence the count check.
        If cmbcmpname.Items.Count > 0 Then
            cmbcmpname.SelectedIndex = 0
        End If
        YearId = 1
    End Sub
    Sub FillUserName()
        Sql = "Select CdUser,Rtrim(NmUser) As NmUser,UserTy from MstUser"
        Adp = DataAdapter(Sql)
        Adp.Fill(dsUser)
        dtUrights = dsUser.Tables(0)
        ' Assigning DataSource can raise SelectedIndexChanged before the form is shown; FormLoaded
        ' keeps MainData from running at that point.
        cmbusername.DataSource = dsUser.Tables(0)
        cmbusername.DisplayMember = "NmUser"
        cmbusername.ValueMember = "CdUser"
    End Sub

    Sub FillCompanyName()
        Sql = "SELECT CmpNmE, CdCmp FROM MstCmp"
        Dr = ExecuteReader(Sql)
        While Dr.Read
            ' Each item is the name cut to 80 characters, "- ", then the code padded to three
            ' digits and cut to three, e.g. name "Alpha", code 7 gives "Alpha- 007"; a code of
            ' 1234 formats to "1234" and is cut to "123".
            cmbcmpname.Items.Add(Microsoft.VisualBasic.Left(Dr("CmpNmE"), 80) & "- " & Microsoft.VisualBasic.Left(Format(Dr("CdCmp"), "000"), 3))
        End While
        Dr.Close()
    End Sub

   
    ''' <summary>
    ''' The list opens when the combo gains focus and closes on LostFocus, so keyboard users see the
    ''' choices at once.
    ''' </summary>
    Private Sub cmbusername_GotFocus(sender As Object, e As EventArgs) Handles cmbusername.GotFocus
        cmbusername.DroppedDown = True
    End Sub
    Private Sub cmbcmpname_Click(sender As Object, e As EventArgs) Handles cmbcmpname.Click
        cmbcmpname.DroppedDown = True
    End Sub
    Private Sub cmbcmpname_GotFocus(sender As Object, e As EventArgs) Handles cmbcmpname.GotFocus
        cmbcmpname.DroppedDown = True
    End Sub
    ''' <summary>
    ''' Enter walks the fields in order: user combo, company combo, then the rights list.
    ''' </summary>
    Private Sub cmbcmpname_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbcmpname.KeyPress
        If e.KeyChar = Chr(13) Then
            chkRights.Focus()
        End If
    End Sub
    Private Sub cmbcmpname_LostFocus(sender As Object, e As EventArgs) Handles cmbcmpname.LostFocus
        cmbcmpname.DroppedDown = False
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the user selected in cmbusername: one row per MstMenu entry in Sr1,
    ''' Sr2 order, with that user's stored flags and a derived All value.
    ''' </summary>
    Private Sub MainData()
        Dim ItemCount As Integer
        Dim Ok As Boolean

        ' AccessibleDescription carries permission letters for this form: "V" is needed to view it
        ' at all, "E" enables saving.
        If Me.AccessibleDescription.Contains("V") Then
        Else
            MsgBox("Access Denied")
            Exit Sub
        End If
        If Me.AccessibleDescription.Contains("E") Then
            btnsave1.Enabled = True
        Else
            btnsave1.Enabled = False
        End If
        ' Relies on the combo and dtUrights sharing row order, which holds because the combo is
        ' bound to that table.
        lblType.Text = dtUrights.Rows(cmbusername.SelectedIndex).Item("UserTy").ToString
        ' The grid is unbound, so old rows must be removed before rows are added with Rows.Add.
        If dgvUrights.Rows.Count > 0 Then
            dgvUrights.Rows.Clear()
        End If
        ItemCount = 0
        ' The left join keeps every menu row; when the user has no stored record for a menu, all
        ' of B's flag columns come back as DBNull.
        Sql = " Select 0 as Sr,A.MenuId,A.Sr1,A.Sr2,A.MainMenu,A.SubMenu,B.UFormShow,B.UAddNew ,B.UEdit,B.UView,B.UDelete,B.UShowReport,B.UPrintReport from MstMenu A " & _
              " Left Outer Join (Select * From MstUserRights Where UserId = " & dtUrights.Rows(cmbusername.SelectedIndex).Item("CdUser").ToString & ") B On A.MenuId=B.MenuId Order By A.Sr1,A.Sr2  "
        Dr = ExecuteReader(Sql)
        If Dr.HasRows Then
            While Dr.Read
                Ok = True
                dgvUrights.Rows.Add()
                ' Sr shows a 1-based running number; ItemCount is also the index of the row just
                ' added.
                dgvUrights.Rows(ItemCount).Cells("Sr").Value = ItemCount + 1
                dgvUrights.Rows(ItemCount).Cells("MenuId").Value = Dr("MenuId")
                dgvUrights.Rows(ItemCount).Cells("Sr1").Value = Dr("Sr1")
                dgvUrights.Rows(ItemCount).Cells("Sr2").Value = Dr("Sr2")
                dgvUrights.Rows(ItemCount).Cells("MainMenu").Value = Dr("MainMenu")
                dgvUrights.Rows(ItemCount).Cells("SubMenu").Value = Dr("SubMenu")
                ' A menu with no stored rights keeps empty permission and All cells; ItemCount is
                ' still advanced so the next Rows.Add lands at the matching index.
                If IsDBNull(Dr("UFormShow")) Then
                    ItemCount = ItemCount + 1
                    Continue While
                End If
                dgvUrights.Rows(ItemCount).Cells("UFormShow").Value = Dr("UFormShow")
                dgvUrights.Rows(ItemCount).Cells("UAddNew").Value = Dr("UAddNew")
                dgvUrights.Rows(ItemCount).Cells("UEdit").Value = Dr("UEdit")
                dgvUrights.Rows(ItemCount).Cells("UView").Value = Dr("UView")
                dgvUrights.Rows(ItemCount).Cells("UDelete").Value = Dr("UDelete")
                dgvUrights.Rows(ItemCount).Cells("UShowReport").Value = Dr("UShowReport")
                dgvUrights.Rows(ItemCount).Cells("UPrintReport").Value = Dr("UPrintReport")
                ' The chain stops at the first False flag, so Ok stays True only when all seven
                ' flags are True.
                If Dr("UFormShow") = False Then
                    Ok = False
                ElseIf Dr("UAddNew") = False Then
                    Ok = False
                ElseIf Dr("UEdit") = False Then
                    Ok = False
                ElseIf Dr("UView") = False Then
                    Ok = False
                ElseIf Dr("UDelete") = False Then
                    Ok = False
                ElseIf Dr("UShowReport") = False Then
                    Ok = False
                ElseIf Dr("UPrintReport") = False Then
                    Ok = False
                End If
                ' E.g. flags True,True,True,True,False,True,True set All to False; all seven True
                ' sets it to True.
                dgvUrights.Rows(ItemCount).Cells("All").Value = Ok
                ItemCount = ItemCount + 1
            End While
        Else
            ' Falls back to a plain menu listing with every permission cell left empty.
            Dr.Close()
            Dr = (ExecuteReader("Select MenuId,Sr1,Sr2,MainMenu,SubMenu From MstMenu Order By Sr1,Sr2"))
            While Dr.Read
                dgvUrights.Rows.Add()
                dgvUrights.Rows(ItemCount).Cells("Sr").Value = ItemCount + 1
                dgvUrights.Rows(ItemCount).Cells("MenuId").Value = Dr("MenuId")
                dgvUrights.Rows(ItemCount).Cells("Sr1").Value = (Dr("Sr1"))
                dgvUrights.Rows(ItemCount).Cells("Sr2").Value = (Dr("Sr2"))
                dgvUrights.Rows(ItemCount).Cells("MainMenu").Value = Dr("MainMenu")
                dgvUrights.Rows(ItemCount).Cells("SubMenu").Value = Dr("SubMenu")
                ItemCount = ItemCount + 1
            End While
        End If
        Dr.Close()
        ' Sr is right-aligned and the seven flag columns centred; the All column keeps its own
        ' style.
        dgvUrights.Columns("Sr").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvUrights.Columns("UFormShow").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvUrights.Columns("UAddNew").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvUrights.Columns("UEdit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvUrights.Columns("UView").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvUrights.Columns("UDelete").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvUrights.Columns("UShowReport").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvUrights.Columns("UPrintReport").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Sql = " Select 0 as Sr,A.MenuId,A.Sr1,A.Sr2,A.MainMenu,A.SubMenu,B.UFormShow,B.UAddNew ,B.UEdit,B.UView,B.UDelete,B.UShowReport,B.UPrintReport from MstMenu A Left Outer Join MstUserRights B On A.MenuId=B.MenuId Where B.UserId = " & dtUrights.Rows(cmbusername.SelectedIndex).Item("CdUser").ToString & " Order By A.Sr1,A.Sr2  "
        Adp = DataAdapter(Sql)
        ds = New DataSet
        ds.Clear()
        Adp.Fill(ds)
        If ds.Tables(0).Rows.Count > 0 Then
            Dim i As Integer
            For i = 0 To ds.Tables(0).Rows.Count - 1
            Next
        End If
    End Sub
    ''' <summary>
    ''' Replaces every stored rights row of the selected user with the current grid contents.
    ''' </summary>
    Private Sub btnsave1_Click(sender As Object, e As EventArgs) Handles btnsave1.Click
        Dim Rw, Menu, UserId As Integer
        Dim StrUserName As String
        Dim UFormShow, UAddNew, UEdit, UView, UDelete, UShowReport, UPrintReport As Boolean
        Dim Ok As Boolean

        ' Admin users are never written; the grid shows them as fully granted through
        ' CellFormatting.
        If UCase(lblType.Text) = "ADMIN" Then
            MsgBox("Admin Have All Rights !....")
            Exit Sub
        End If
        ' CdUser is read as a string and implicitly converted to Integer for UserId.
        UserId = dtUrights.Rows(cmbusername.SelectedIndex).Item("CdUser").ToString
        If cmbusername.Text = "" Or UserId = 0 Then
            StrUserName = ""
        ElseIf UserId <> 0 Then
        End If
        ' Stops before any delete if no user is chosen or the code is 0.
        If cmbusername.Text = "" Or UserId = 0 Then
            MsgBox(" Please Select User Name !.....", vbInformation, MsgTitle)
            cmbusername.Focus()
            Exit Sub
        End If

        If MsgBox("Want to Save DATA !....", MsgBoxStyle.YesNo) = vbYes Then
            ' Existing rows for the user are deleted first, then one row per grid line is
            ' inserted; answering No leaves the table untouched.
            Call ExecuteNonQuery("Delete From MstUserRights Where UserId = " & UserId)
            For Rw = 0 To dgvUrights.Rows.Count - 1
                Menu = (dgvUrights("MenuId", Rw).Value)
                ' Cells MainData left empty hold Nothing, which Visual Basic converts to False, so
                ' such menus are saved with no rights.
                UFormShow = dgvUrights("UFormShow", Rw).Value
                UAddNew = dgvUrights("UAddNew", Rw).Value
                UEdit = dgvUrights("UEdit", Rw).Value
                UView = dgvUrights("UView", Rw).Value
                UDelete = dgvUrights("UDelete", Rw).Value
                UShowReport = dgvUrights("UShowReport", Rw).Value
                UPrintReport = dgvUrights("UPrintReport", Rw).Value

                ' Boolean values concatenated into the statement are rendered as the text True or
                ' False.
                Call ExecuteNonQuery("Insert Into MstUserRights (MenuId,UserId,UFormShow,UAddNew,UEdit,UView,UDelete,UShowReport,UPrintReport) Values (" _
                & Menu & "," & UserId & "," & UFormShow & "," & UAddNew & "," & UEdit & "," & UView & "," & UDelete & "," & UShowReport & "," & UPrintReport & ")")
            Next
            MsgBox("Data Saved Sucessfully !!", vbInformation, MsgTitle)
            cmbusername.Focus()
            ' Returns focus to the user combo and sends Home to it.
            SendKeys.Send("{HOME}")
        End If
    End Sub
    Private Sub btnexit1_Click(sender As Object, e As EventArgs) Handles btnexit1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' For each of the nine list items that is selected, flips its check mark and applies it to
    ''' every grid row through CheckSelected; the list must hold at least nine items or GetSelected
    ''' throws.
    ''' </summary>
    Private Sub CheckedListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRights.Click
        If (chkRights.GetSelected(0)) = True Then
            If (chkRights.GetItemChecked(0)) = False Then
                chkRights.SetItemChecked(0, True)
            Else
                chkRights.SetItemChecked(0, False)
            End If
            CheckSelected(0, chkRights.GetItemChecked(0))
        End If
        If (chkRights.GetSelected(1)) = True Then
            If (chkRights.GetItemChecked(1)) = False Then
                chkRights.SetItemChecked(1, True)
            Else
                chkRights.SetItemChecked(1, False)
            End If
            CheckSelected(1, chkRights.GetItemChecked(1))
        End If
        If (chkRights.GetSelected(2)) = True Then
            If (chkRights.GetItemChecked(2)) = False Then
                chkRights.SetItemChecked(2, True)
            Else
                chkRights.SetItemChecked(2, False)
            End If
            CheckSelected(2, chkRights.GetItemChecked(2))
        End If
        If (chkRights.GetSelected(3)) = True Then
            If (chkRights.GetItemChecked(3)) = False Then
                chkRights.SetItemChecked(3, True)
            Else
                chkRights.SetItemChecked(3, False)
            End If
            CheckSelected(3, chkRights.GetItemChecked(3))
        End If
        If (chkRights.GetSelected(4)) = True Then
            If (chkRights.GetItemChecked(4)) = False Then
                chkRights.SetItemChecked(4, True)
            Else
                chkRights.SetItemChecked(4, False)
            End If
            CheckSelected(4, chkRights.GetItemChecked(4))
        End If

        If (chkRights.GetSelected(5)) = True Then
            If (chkRights.GetItemChecked(5)) = False Then
                chkRights.SetItemChecked(5, True)
            Else
                chkRights.SetItemChecked(5, False)
            End If
            CheckSelected(5, chkRights.GetItemChecked(5))
        End If

        If (chkRights.GetSelected(6)) = True Then
            If (chkRights.GetItemChecked(6)) = False Then
                chkRights.SetItemChecked(6, True)
            Else
                chkRights.SetItemChecked(6, False)
            End If
            CheckSelected(6, chkRights.GetItemChecked(6))
        End If
        If (chkRights.GetSelected(7)) = True Then
            If (chkRights.GetItemChecked(7)) = False Then
                chkRights.SetItemChecked(7, True)
            Else
                chkRights.SetItemChecked(7, False)
            End If
            CheckSelected(7, chkRights.GetItemChecked(7))
        End If
        If (chkRights.GetSelected(8)) = True Then
            If (chkRights.GetItemChecked(8)) = False Then
                chkRights.SetItemChecked(8, True)
            Else
                chkRights.SetItemChecked(8, False)
            End If
            CheckSelected(8, chkRights.GetItemChecked(8))
        End If
        ' Item 7 acts as "clear all": when it is checked, every other item is unchecked.
        If (chkRights.GetSelected(7)) = True Then
            If (chkRights.GetItemChecked(7)) = True Then
                chkRights.SetItemChecked(0, False)
                chkRights.SetItemChecked(1, False)
                chkRights.SetItemChecked(2, False)
                chkRights.SetItemChecked(3, False)
                chkRights.SetItemChecked(4, False)
                chkRights.SetItemChecked(5, False)
                chkRights.SetItemChecked(6, False)
                chkRights.SetItemChecked(8, False)
            End If
        End If
        ' Item 8 acts as "select all": it checks items 0 to 6 and unchecks item 7.
        If (chkRights.GetSelected(8)) = True Then
            If (chkRights.GetItemChecked(8)) = True Then
                chkRights.SetItemChecked(0, True)
                chkRights.SetItemChecked(1, True)
                chkRights.SetItemChecked(2, True)
                chkRights.SetItemChecked(3, True)
                chkRights.SetItemChecked(4, True)
                chkRights.SetItemChecked(5, True)
                chkRights.SetItemChecked(6, True)
                chkRights.SetItemChecked(7, False)
            End If
        End If
    End Sub
    Private Sub cmbusername_LostFocus(sender As Object, e As EventArgs) Handles cmbusername.LostFocus
        cmbusername.DroppedDown = False
    End Sub
    Private Sub cmbusername_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbusername.KeyPress
        If e.KeyChar = Chr(13) Then
            cmbcmpname.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the grid for the newly picked user, but only after Shown has set FormLoaded.
    ''' </summary>
    Private Sub cmbusername_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbusername.SelectedIndexChanged
        If FormLoaded = True Then
            Call MainData()
        End If
    End Sub

    ''' <summary>
    ''' Colours the All and seven permission cells by value; every other column returns at once.
    ''' </summary>
    Private Sub dgvUrights_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvUrights.CellFormatting
        Dim ColumnName As String
        ColumnName = dgvUrights.Columns(e.ColumnIndex).Name
        If ColumnName = "All" Or ColumnName = "UFormShow" Then
        ElseIf ColumnName = "UAddNew" Then
        ElseIf ColumnName = "UEdit" Then
        ElseIf ColumnName = "UView" Then
        ElseIf ColumnName = "UDelete" Then
        ElseIf ColumnName = "UShowReport" Then
        ElseIf ColumnName = "UPrintReport" Then
        Else
            Exit Sub
        End If

        ' For Admin users every flag cell is displayed as True; only the formatted value changes,
        ' not the stored cell value.
        If UCase(lblType.Text) = "ADMIN" Then
            e.Value = True
        End If
        ' Empty or False cells get a light blue-violet background, True cells a light pink one.
        If e.Value Is Nothing OrElse e.Value = False Then
            e.CellStyle.BackColor = Color.FromArgb(192, 192, 255)
        Else
            e.CellStyle.BackColor = Color.FromArgb(255, 192, 255)
        End If
    End Sub

    ''' <summary>
    ''' Enter and a mouse click on a cell both route to CheckChange, which toggles the current cell.
    ''' </summary>
    Private Sub dgvUrights_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvUrights.KeyDown
        If e.KeyCode = Keys.Enter Then
            CheckChange()
        End If
    End Sub
    Private Sub dgvUrights_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvUrights.MouseClick
        If dgvUrights.HitTest(e.X, e.Y).Type = DataGridViewHitTestType.Cell Then
            CheckChange()
        End If
    End Sub
    ''' <summary>
    ''' Toggles the current cell if it is All or a permission column, then keeps All and the seven
    ''' flags of that row consistent.
    ''' </summary>
    Private Sub CheckChange()
        Dim ColumnName As String
        Dim LoopValue As Integer
        Dim ColIndex, EndValue As Integer
        Dim ChangedValu As String
        Dim CurColIndex, CurCol As Integer
        Dim Alltrue, Chk As Boolean

        ColumnName = dgvUrights.Columns(dgvUrights.CurrentCell.ColumnIndex).Name

        If ColumnName = "All" Then
            If dgvUrights.CurrentCell.Value = False Then
                dgvUrights.CurrentCell.Value = True
            Else
                dgvUrights.CurrentCell.Value = False
            End If
            CurColIndex = dgvUrights.CurrentCell.ColumnIndex
            Chk = CBool(dgvUrights.CurrentCell.Value)
            ' If All is column k, columns k+1 to k+7 are the seven permission columns and all
            ' receive All's new value.
            For LoopValue = (CurColIndex + 1) To (CurColIndex + 7)
                dgvUrights.Item(LoopValue, dgvUrights.CurrentRow.Index).Value = Chk
            Next
            Exit Sub
        End If
        If ColumnName = "UFormShow" Or ColumnName = "UAddNew" Then
        ElseIf ColumnName = "UEdit" Then
        ElseIf ColumnName = "UView" Then
        ElseIf ColumnName = "UDelete" Then
        ElseIf ColumnName = "UShowReport" Then
        ElseIf ColumnName = "UPrintReport" Then
        Else
            Exit Sub
        End If
        ' A Nothing value compares equal to False here, so an empty cell becomes True on first
        ' toggle.
        If dgvUrights.CurrentCell.Value = False Then
            dgvUrights.CurrentCell.Value = True
        Else
            dgvUrights.CurrentCell.Value = False
        End If
        CurCol = dgvUrights.Columns("All").Index
        ChangedValu = "C"
        Chk = True
        Select Case dgvUrights.CurrentCell.Value
            Case Is = True
                ChangedValu = "C"
                Chk = True
            Case Is = False
                ChangedValu = "U"
                Chk = False
        End Select
        ' Compares the seven flags with the value just set; any mismatch marks the row as mixed
        ' ("B").
        For LoopValue = (CurCol + 1) To (CurCol + 7)
            If dgvUrights.Item(LoopValue, dgvUrights.CurrentRow.Index).Value = Chk Then
            Else
                ChangedValu = "B"
                Exit For
            End If
        Next
        ' All ends up checked only when every flag is True ("C"); all-False ("U") and mixed ("B")
        ' both leave it unchecked.
        Select Case ChangedValu
            Case Is = "C"
                dgvUrights.Item("All", dgvUrights.CurrentRow.Index).Value = CheckState.Checked
            Case Is = "U"
                dgvUrights.Item("All", dgvUrights.CurrentRow.Index).Value = CheckState.Unchecked
            Case Is = "B"
                dgvUrights.Item("All", dgvUrights.CurrentRow.Index).Value = CheckState.Unchecked
        End Select
    End Sub
    ''' <summary>
    ''' Applies a chkRights item to every grid row: Pos 0 to 6 sets the matching permission column,
    ''' Pos 7 and 8 set All and copy it to all seven flags.
    ''' </summary>
    Private Sub CheckSelected(ByVal Pos As Integer, ByVal Chk As Boolean)
        Dim ColloopValue, CLoopValue, CLoopValue1 As Integer
        Dim ReMainValue As Boolean
        ColloopValue = dgvUrights.Columns("All").Index
        For CLoopValue = 0 To dgvUrights.Rows.Count - 1
            If Pos = 7 Or Pos = 8 Then
                ' Pos 7 checked or Pos 8 unchecked clears All; Pos 8 checked or Pos 7 unchecked
                ' sets it; e.g. Pos 7 with Chk True leaves every row with All and seven flags
                ' False.
                ReMainValue = (Pos = 7 And Chk = True) Or (Pos = 8 And Chk = False)
                If ReMainValue = True Then
                    dgvUrights.Item(ColloopValue, CLoopValue).Value = False
                Else
                    ReMainValue = (Pos = 8 And Chk = True) Or (Pos = 7 And Chk = False)
                    If ReMainValue = True Then
                        dgvUrights.Item(ColloopValue, CLoopValue).Value = True
                    End If
                End If
                For CLoopValue1 = ColloopValue + 1 To ColloopValue + 7
                    dgvUrights.Item(CLoopValue1, CLoopValue).Value = dgvUrights.Item(ColloopValue, CLoopValue).Value
                Next
            Else
                ' Pos maps to the column Pos+1 after All, e.g. Pos 2 targets the third permission
                ' column, UEdit.
                dgvUrights.Item((ColloopValue + Pos + 1), CLoopValue).Value = Chk
            End If
        Next
    End Sub
   
    ''' <summary>
    ''' Grid filling is deferred until the form is visible; FormLoaded is set first so later user
    ''' changes also reload the grid.
    ''' </summary>
    Private Sub frmUserRights_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        FormLoaded = True
        Call MainData()
    End Sub
End Class
