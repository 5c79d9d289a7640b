Partial Public Class frmProfileMaster
    Inherits System.Windows.Forms.Form

    Private WithEvents btnNew As System.Windows.Forms.Button
    Private WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents grpCost As System.Windows.Forms.GroupBox

    Dim ExistNote As String
    Dim Loading As Boolean

    Private Sub Fil_data(ByVal id As Integer)
        Dim ii As Integer
        Dim pk1 As Integer, pk2 As Integer, pk3 As Integer

        If Me.AccessibleDescription.Contains("V") = True Then

        Else
            MsgBox("Access Denied")
            Exit Sub

        End If
        Call clr()
        dr = ExecuteReader("select * from MstCatagory where Catagoryid=" & id.ToString)
        If dr.Read Then
            txtId.Text = dr("Catagoryid").ToString
            txtCatagoryName.Text = dr("CatagoryName").ToString
            txtPrintingName.Text = dr("PrintingName").ToString
            txtCost.Text = dr("Cost").ToString
            If IsNothing(txtCost.Text) OrElse txtCost.Text = "" Then
                txtCost.Text = "0"
            End If
            txtCost.Text = CDbl(txtCost.Text).ToString("N0", info)
            txtLabCharge.Text = dr("LabCharge").ToString
            If IsNothing(txtLabCharge.Text) OrElse txtLabCharge.Text = "" Then
                txtLabCharge.Text = "0"
            End If
            txtLabCharge.Text = CDbl(txtLabCharge.Text).ToString("N0", info)
            txtUrgentCharge.Text = dr("UrgentCharge").ToString
            If IsNothing(txtUrgentCharge.Text) OrElse txtUrgentCharge.Text = "" Then
                txtUrgentCharge.Text = "0"
            End If
            txtUrgentCharge.Text = CDbl(txtUrgentCharge.Text).ToString("N0", info)
            txtExpenses.Text = dr("Expenses").ToString
            If IsNothing(txtExpenses.Text) OrElse txtExpenses.Text = "" Then
                txtExpenses.Text = "0"
            End If
            txtExpenses.Text = CDbl(txtExpenses.Text).ToString("N0", info)
            txtCommission.Text = dr("Commission").ToString
            If IsNothing(txtCommission.Text) OrElse txtCommission.Text = "" Then
                txtCommission.Text = "0"
            End If
            txtCommission.Text = CDbl(txtCommission.Text).ToString("N0", info)
            txtDiscount.Text = dr("Discount").ToString
            If IsNothing(txtDiscount.Text) OrElse txtDiscount.Text = "" Then
                txtDiscount.Text = "0"
            End If
            txtDiscount.Text = CDbl(txtDiscount.Text).ToString("N0", info)
            CmbIsActive.Text = IIf(dr("IsActive"), "YES", "NO")
            If IsDBNull(dr("PrintTestHeading")) Then
                cmbPrintTestHeading.Text = "YES"
            Else
                cmbPrintTestHeading.Text = IIf(dr("PrintTestHeading"), "YES", "NO")
            End If
            rtbCatagoryNote.Rtf = dr("CatagoryNote").ToString.Replace("CHR(39)", "'").Replace("CHR(34)", """")
            chkNoPrintUnit.Checked = dr("NoPrintUnit")
            chkNoPrintNormalRange.Checked = dr("NoPrintNormalRange")
            chkBioChemistry.Checked = dr("BioChemistry")

            Loading = True
            If Val(dr("ProfileNoteId")) > 0 Then
                grdProfileNote.TextBox1.Text = ExecuteScalar("Select ProfileNoteName From MstProfileNote Where ProfileNoteId=" & dr("ProfileNoteId"))
            End If
            Loading = False

            lblmode.Text = "EDIT"
        End If
        dr.Close()
        dr = ExecuteReader("Select TestGroupId From MstCatagorySub Where CatagoryId=" & id.ToString & " Order By Sr ")
        pk2 = 0
        pk3 = 0
        Dim gid As String = ""
        Dim gname As String = ""
        While dr.Read
            pk1 = -1
            For ii = 0 To dgvTest.RowCount - 1
                If dgvTest.Item("TestGroupId", ii).Value = dr("TestGroupId").ToString Then
                    pk1 = ii
                    pk2 = dgvTest.Item("TestGroupId", ii).Value
                    pk3 = dgvTest.Item("Revision", ii).Value
                    gid = dgvTest.Item("TestGroupName", ii).Value
                    gname = dgvTest.Item("PrintingName", ii).Value
                    Exit For
                End If
            Next
            If pk1 >= 0 Then
                dgvTest.Rows.RemoveAt(pk1)
                dgvTest1.Rows.Add(pk2, pk3, gid, gname)
            End If
        End While
        dr.Close()
        If grdProfileNote.TextBox1.Text.Trim.Length > 0 Then
            rtbCatagoryNote.ReadOnly = True
            rtbCatagoryNote.BackColor = Color.LightGray
            lblNote.Visible = True
        Else
            rtbCatagoryNote.ReadOnly = False
            rtbCatagoryNote.BackColor = Color.White
            lblNote.Visible = False
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Call Me.Close()
    End Sub

    Private Sub lblmode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblmode.TextChanged
        If lblmode.Text = "INS" Then
            btnDelete.Enabled = False
            btnsave.Enabled = True
        ElseIf lblmode.Text = "EDIT" Then
            If Me.AccessibleDescription.Contains("E") = True Then
                btnsave.Enabled = True
            Else
                btnsave.Enabled = False
            End If
            If Me.AccessibleDescription.Contains("D") = True Then
                btnDelete.Enabled = True
            Else
                btnDelete.Enabled = False
            End If
        End If
    End Sub

    Private Sub txtCatagoryName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCatagoryName.KeyPress
        If e.KeyChar = Chr(13) Then
            If txtPrintingName.Text = "" Then
                txtPrintingName.Text = txtCatagoryName.Text
            End If
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub frmProfileMaster_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        findrecord("")

        If ChargeOn = "Test Profile" Then
            grpCost.Enabled = True
        Else
            grpCost.Enabled = False
        End If
        txtCatagoryName.Focus()
        If Me.AccessibleDescription.Contains("N") = True Then

        Else
            btnNew.Enabled = False
        End If
        Loading = False
    End Sub

    Private Sub txtCost_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCost.KeyPress
        If e.KeyChar = Chr(13) Then
            txtLabCharge.Focus()
        End If
    End Sub

    Private Sub txtLabCharge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLabCharge.KeyPress
        If e.KeyChar = Chr(13) Then
            txtUrgentCharge.Focus()
        End If
    End Sub

    Private Sub txtUrgentCharge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUrgentCharge.KeyPress
        If e.KeyChar = Chr(13) Then
            txtExpenses.Focus()
        End If
    End Sub

    Private Sub txtExpenses_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExpenses.KeyPress
        If e.KeyChar = Chr(13) Then
            txtDiscount.Focus()
        End If
    End Sub

    Private Sub txtDiscount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiscount.KeyPress
        If e.KeyChar = Chr(13) Then
            dgvTest.Focus()
        End If
    End Sub

    Private Sub txtCost_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCost.Validating
        If IsNothing(txtCost.Text) OrElse Not IsNumeric(txtCost.Text) Then
            txtCost.Text = "0"
        End If
        txtCost.Text = CDbl(txtCost.Text).ToString("N0", info)
    End Sub

    Private Sub txtLabCharge_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLabCharge.Validating
        If IsNothing(txtLabCharge.Text) OrElse Not IsNumeric(txtLabCharge.Text) Then
            txtLabCharge.Text = "0"
        End If
        txtLabCharge.Text = CDbl(txtLabCharge.Text).ToString("N0", info)
    End Sub

    Private Sub txtUrgentCharge_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUrgentCharge.Validating
        If IsNothing(txtUrgentCharge.Text) OrElse Not IsNumeric(txtUrgentCharge.Text) Then
            txtUrgentCharge.Text = "0"
        End If
        txtUrgentCharge.Text = CDbl(txtUrgentCharge.Text).ToString("N0", info)
    End Sub

    Private Sub txtExpenses_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtExpenses.Validating
        If IsNothing(txtExpenses.Text) OrElse Not IsNumeric(txtExpenses.Text) Then
            txtExpenses.Text = "0"
        End If
        txtExpenses.Text = CDbl(txtExpenses.Text).ToString("N0", info)
    End Sub

    Private Sub txtCommission_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCommission.Validating
        If IsNothing(txtCommission.Text) OrElse Not IsNumeric(txtCommission.Text) Then
            txtCommission.Text = "0"
        End If
        txtCommission.Text = CDbl(txtCommission.Text).ToString("N0", info)
    End Sub

    Private Sub txtDiscount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDiscount.Validating
        If IsNothing(txtDiscount.Text) OrElse Not IsNumeric(txtDiscount.Text) Then
            txtDiscount.Text = "0"
        End If
        txtDiscount.Text = CDbl(txtDiscount.Text).ToString("N0", info)
    End Sub

    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUp.Click
        If dgvTest1.CurrentCell IsNot Nothing Then
            If dgvTest1.CurrentCell.RowIndex = 0 Then
                Exit Sub
            Else
                MoveRow(-1)
            End If
        End If
    End Sub

    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDown.Click
        If dgvTest1.CurrentCell IsNot Nothing Then
            If dgvTest1.CurrentCell.RowIndex = dgvTest1.RowCount - 1 Then
                Exit Sub
            Else
                MoveRow(1)
            End If
        End If
    End Sub
    Private Sub dgvTest_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvTest.KeyDown
        If e.KeyCode = Keys.Enter Then
            AddInTest1()
        End If
        If e.KeyCode = Keys.Tab Then
            dgvTest1.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            dgvTest1.Focus()
        End If
    End Sub

    Private Sub dgvTest_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgvTest.MouseDoubleClick
        AddInTest1()
    End Sub
    Private Sub AddInTest1()
        If dgvTest.CurrentCell Is Nothing Then Exit Sub
        Dim rw As DataGridViewRow = dgvTest.Rows(dgvTest.CurrentCell.RowIndex)
        dgvTest1.Rows.Add(rw.Cells("TestGroupId").Value, rw.Cells("Revision").Value, rw.Cells("TestGroupName").Value, rw.Cells("PrintingName").Value)
        rw = Nothing
        dgvTest.Rows.Remove(dgvTest.CurrentRow)
    End Sub

    Private Sub dgvTest1_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvTest1.KeyDown
        If e.KeyCode = Keys.Enter Then
            AddInTest()
        End If
        If e.KeyCode = Keys.Add Then
            If dgvTest1.CurrentCell Is Nothing OrElse dgvTest1.CurrentCell.RowIndex = 0 Then
                Exit Sub
            Else
                MoveRow(-1)
            End If
        End If
        If e.KeyCode = Keys.Subtract Then
            If dgvTest1.CurrentCell Is Nothing OrElse dgvTest1.CurrentCell.RowIndex = dgvTest1.RowCount - 1 Then
                Exit Sub
            Else
                MoveRow(1)
            End If
        End If
        If e.KeyCode = Keys.Tab Then
            dgvTest.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            btnsave.Focus()
        End If
    End Sub

    Private Sub dgvTest1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgvTest1.MouseDoubleClick
        AddInTest()
    End Sub
    Private Sub AddInTest()
        If dgvTest1.CurrentCell Is Nothing Then Exit Sub
        Dim rw As DataGridViewRow = dgvTest1.Rows(dgvTest1.CurrentCell.RowIndex)
        dgvTest.Rows.Add(rw.Cells("TestGroupId").Value, rw.Cells("Revision").Value, rw.Cells("TestGroupName").Value, rw.Cells("PrintingName").Value)
        dgvTest.Sort(dgvTest.Columns("TestGroupName"), System.ComponentModel.ListSortDirection.Ascending)
        rw = Nothing
        dgvTest1.Rows.Remove(dgvTest1.CurrentRow)
    End Sub

    Private Sub MoveRow(ByVal i As Integer)
        Dim colIndex As Integer, rowIndex As Integer
        Try
            If dgvTest1.SelectedCells.Count > 0 Then
                rowIndex = dgvTest1.CurrentCell.RowIndex
                colIndex = dgvTest1.CurrentCell.ColumnIndex

                Dim SelectedRow As DataGridViewRow = dgvTest1.CurrentRow
                dgvTest1.Rows.Remove(SelectedRow)

                dgvTest1.Rows.Insert(rowIndex + i, SelectedRow)
                dgvTest1.CurrentCell = dgvTest1(colIndex, rowIndex + i)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtPrintingName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrintingName.KeyPress
        If e.KeyChar = Chr(13) Then
            If grpCost.Enabled = True Then
                txtCost.Focus()
            Else
                dgvTest.Focus()
            End If
        End If
    End Sub

    Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub dgv1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyUp
        If dgv1.RowCount < 1 Then
            Exit Sub
        End If
        rowid = dgv1.CurrentRow.Index
        entno = CInt(dgv1.Rows(rowid).Cells(0).Value.ToString)
        Call Fil_data(entno)
        If e.KeyCode = Keys.Enter Then
            txtCatagoryName.Focus()
        End If
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        rtbCatagoryNote.SelectionStart = 0
        rtbCatagoryNote.SelectionLength = 0
        rtbCatagoryNote.Modified = False
        Dim CatagoryNoteHtml As String = ""
        If rtbCatagoryNote.Text.Trim.Length > 0 Then
            ExistNote = "Y"
        Else
            ExistNote = "N"
        End If
        sql = "Update MstCatagory Set CatagoryNote = '" & rtbCatagoryNote.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)") & "',CatagoryNoteHtml='" & CatagoryNoteHtml & "',ExistNote='" & ExistNote & "' Where CatagoryId = " & Val(txtId.Text)
        CmdCommit.CommandText = sql
        CmdCommit.ExecuteNonQuery()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dim intResponse As Integer
        If rtbCatagoryNote.Modified Then
            intResponse = MessageBox.Show("The current document has not been saved, would you like to continue without saving?", "Unsaved Document", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If intResponse = vbNo Then
                Exit Sub
            Else
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        Try
            rtbCatagoryNote.SelectAll()

        Catch ex As Exception
            MessageBox.Show("Unable to select all document content.", "RTE - Select", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        Try
            rtbCatagoryNote.Copy()

        Catch ex As Exception
            MessageBox.Show("Unable to copy document content.", "RTE - Copy", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        Try
            rtbCatagoryNote.Cut()

        Catch ex As Exception
            MessageBox.Show("Unable to cut document content.", "RTE - Cut", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        Try
            rtbCatagoryNote.Paste()

        Catch ex As Exception
            MessageBox.Show("Unable to copy clipboard content to document.", "RTE - Paste", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub SelectFontToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectFontToolStripMenuItem.Click
        If rtbCatagoryNote.SelectionFont IsNot Nothing Then
            FontDialog1.Font = rtbCatagoryNote.SelectionFont

        Else
            FontDialog1.Font = Nothing

        End If
        FontDialog1.ShowApply = True

        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            rtbCatagoryNote.SelectionFont = FontDialog1.Font

        End If

    End Sub

    Private Sub FontColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ColorDialog1.Color = rtbCatagoryNote.ForeColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            rtbCatagoryNote.SelectionColor = ColorDialog1.Color
        End If

    End Sub

    Private Sub BoldToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objFont As Font, objFontStyle As FontStyle
        If rtbCatagoryNote.SelectionFont IsNot Nothing Then
            objFont = rtbCatagoryNote.SelectionFont()

            If rtbCatagoryNote.SelectionFont.Bold Then
                objFontStyle = FontStyle.Regular

            Else
                objFontStyle = FontStyle.Bold

            End If

            rtbCatagoryNote.SelectionFont = New Font(objFont.FontFamily, objFont.Size, objFontStyle)

        End If

    End Sub

    Private Sub ItalicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objFont As Font, objFontStyle As FontStyle
        If rtbCatagoryNote.SelectionFont IsNot Nothing Then
            objFont = rtbCatagoryNote.SelectionFont

            If rtbCatagoryNote.SelectionFont.Italic Then
                objFontStyle = FontStyle.Regular

            Else
                objFontStyle = FontStyle.Italic

            End If

            rtbCatagoryNote.SelectionFont = New Font(objFont.FontFamily, objFont.Size, objFontStyle)
        End If

    End Sub

    Private Sub UnderlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objFont As Font, objFontStyle As FontStyle
        If rtbCatagoryNote.SelectionFont IsNot Nothing Then
            objFont = rtbCatagoryNote.SelectionFont

            If rtbCatagoryNote.SelectionFont.Underline Then
                objFontStyle = FontStyle.Regular

            Else
                objFontStyle = FontStyle.Underline

            End If

            rtbCatagoryNote.SelectionFont = New Font(objFont.FontFamily, objFont.Size, objFontStyle)
        End If

    End Sub

    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objFont As Font, objFontStyle As FontStyle
        If rtbCatagoryNote.SelectionFont IsNot Nothing Then
            objFont = rtbCatagoryNote.SelectionFont
            objFontStyle = FontStyle.Regular

            rtbCatagoryNote.SelectionFont = New Font(objFont.FontFamily, objFont.Size, objFontStyle)
        End If

    End Sub

    Private Sub PageColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ColorDialog1.Color = rtbCatagoryNote.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            rtbCatagoryNote.BackColor = ColorDialog1.Color
        End If

    End Sub

    Private Sub mnuUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUndo.Click
        If rtbCatagoryNote.CanUndo Then
            rtbCatagoryNote.Undo()
        End If

    End Sub

    Private Sub mnuRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRedo.Click
        If rtbCatagoryNote.CanRedo Then
            rtbCatagoryNote.Redo()
        End If

    End Sub

    Private Sub LeftToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rtbCatagoryNote.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub CenterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rtbCatagoryNote.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    Private Sub RightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rtbCatagoryNote.SelectionAlignment = HorizontalAlignment.Right

    End Sub

    Private Sub AddBulletsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rtbCatagoryNote.BulletIndent = 10
        rtbCatagoryNote.SelectionBullet = True

    End Sub

    Private Sub RemoveBulletsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rtbCatagoryNote.SelectionBullet = False

    End Sub

    Private Sub mnuIndent0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rtbCatagoryNote.SelectionIndent = 0

    End Sub

    Private Sub mnuIndent5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rtbCatagoryNote.SelectionIndent = 5

    End Sub

    Private Sub mnuIndent10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rtbCatagoryNote.SelectionIndent = 10

    End Sub

    Private Sub mnuIndent15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rtbCatagoryNote.SelectionIndent = 15

    End Sub

    Private Sub mnuIndent20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rtbCatagoryNote.SelectionIndent = 20

    End Sub

End Class
