' Supports the profile form's rich-text note editor and its search boxes. Toolbar buttons forward
' to the matching menu handlers or set paragraph alignment on rtbCatagoryNote, and images go in by
' way of the clipboard as bitmaps. The profile search box filters the MstCatagory default view as
' the user types, and Enter with NONUSE or ALLUSE calls findrecord with a condition. Clicking a
' grid row loads that entry through Fil_data, and moving through the profile-note grid reads the
' stored RTF into the editor unless Loading is set.
Imports Microsoft.Reporting.Winforms
Imports System.Drawing.Printing
Imports System.Data.Odbc
Imports System.Management
Imports System.IO
Partial Public Class frmProfileMaster
    Inherits System.Windows.Forms.Form

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    Private Sub InsertImageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InsertImageToolStripMenuItem.Click
        OpenFileDialog1.Title = "RTE - Insert Image File"
        OpenFileDialog1.DefaultExt = "rtf"
        OpenFileDialog1.Filter = "Bitmap Files|*.bmp|JPEG Files|*.jpg|GIF Files|*.gif"
        OpenFileDialog1.FilterIndex = 1
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        ' An empty file name leaves the editor unchanged.
        If OpenFileDialog1.FileName = "" Then
        Else
            Try
                Dim f As DataFormats.Format
                Dim filepath As String = OpenFileDialog1.FileName
                Using img As Image = Image.FromFile(filepath)
                ' The image is placed on the clipboard and pasted as a bitmap. The Using block
                ' disposes the image after the paste.
                Clipboard.SetDataObject(img, True)
                f = DataFormats.GetFormat(DataFormats.Bitmap)
                ' If the box cannot accept the bitmap format, nothing is inserted and no message
                ' is shown.
                If rtbCatagoryNote.CanPaste(f) Then
                    rtbCatagoryNote.Paste(f)
                End If
                End Using
            Catch ex As Exception
                ' Any failure, such as an unreadable or non-image file, ends up here and leaves
                ' the note unchanged.
                MessageBox.Show("Unable to insert image format selected.", "RTE - Paste", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each toolbar handler passes Me as the sender rather than the button, and reuses the menu
    ''' handler's logic.
    ''' </summary>
    Private Sub tbrSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SaveToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub tbrBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BoldToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub tbrItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ItalicToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub tbrUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UnderlineToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub tbrFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SelectFontToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub tbrLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rtbCatagoryNote.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub tbrCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rtbCatagoryNote.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub tbrRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rtbCatagoryNote.SelectionAlignment = HorizontalAlignment.Right
    End Sub

    Private Sub txtRtf_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub dgv1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv1.MouseClick
        ' An empty grid would leave CurrentRow with nothing to read, so the click is ignored.
        If dgv1.RowCount < 1 Then Exit Sub
        rowid = dgv1.CurrentRow.Index
        ' The first cell holds the entry number that Fil_data loads.
        entno = dgv1.Rows(rowid).Cells(0).Value.ToString()
        Fil_data(entno)
    End Sub

    Private Sub txtSearchProfileName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchProfileName.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The keywords are matched exactly and are case-sensitive. NONUSE keeps only
            ' categories whose CatagoryID never appears in TrnTestSub, while ALLUSE passes an
            ' empty condition. Any other text does nothing on Enter apart from the focus move
            ' below.
            If txtSearchProfileName.Text = "NONUSE" Then
                findrecord("CatagoryID NOT IN  (Select  DISTINCT CatagoryID From TrnTestSub)")
            ElseIf txtSearchProfileName.Text = "ALLUSE" Then
                findrecord("")
            End If
        End If
        If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Enter Then
            dgv1.Focus()
        End If
    End Sub

    Private Sub txtSearchProfileName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchProfileName.TextChanged
        Try
            Dim DV As DataView = Catds.Tables("MstCatagory").DefaultView
            ' Doubling single quotes keeps the text a valid RowFilter string literal, so O'Neil
            ' becomes O''Neil. Any filter error is swallowed and the previous filter stays in
            ' place.
            Dim searchText As String = txtSearchProfileName.Text.Replace("'", "''")
            DV.RowFilter = "[CatagoryName] Like '%" + searchText + "%' Or [PrintingName] Like '%" + searchText + "%' "
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtSearchTestName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchTestName.KeyDown
        If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Enter Then
            dgvTest.Focus()
        End If
        ' After Enter has moved focus to the grid, non-blank text pulls focus back to the search
        ' box. Only blank text leaves the grid focused.
        If e.KeyCode = Keys.Enter Then
            If txtSearchTestName.Text.Trim.Length > 0 Then
                txtSearchTestName.Focus()
            End If
        End If
    End Sub

    Private Sub txtSearchTestName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchTestName.TextChanged
        Dim n As Integer
        Try
            If dgvTest.RowCount > 0 Then
                ' The loop selects and scrolls to the first row whose TestGroupName starts with
                ' the typed text, ignoring case. For example, "hae" matches "Haemogram". Blank
                ' text gives n = 0, so the first row always matches.
                For i As Integer = 0 To dgvTest.RowCount - 1 Step 1
                    n = txtSearchTestName.Text.Trim.Length
                    If Strings.Left(dgvTest.Rows(i).Cells("TestGroupName").Value, n).ToUpper = txtSearchTestName.Text.Trim.ToUpper Then
                        dgvTest.FirstDisplayedScrollingRowIndex = i
                        dgvTest.CurrentCell = dgvTest.Rows(i).Cells("TestGroupName")
                        dgvTest.CurrentCell.Selected = True
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing only hides the panel and keeps its contents.
        pnlBioChemistry.Visible = False
    End Sub

    Private Sub grdProfileNote_TKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub grdProfileNote_TGridCurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdProfileNote.TGridCurrentCellChanged
        ' This skips the database read while the grid is being filled.
        If Loading Then Exit Sub
        rtbCatagoryNote.Text = ""
        rd = ExecuteReader("Select ProfileNoteDesc From MstProfileNote Where ProfileNoteId=" & grdProfileNote.DataGridView1.CurrentRow.Cells(0).Value)

        If rd.Read Then
            ' The stored text uses the markers CHR(39) and CHR(34) for quotes. They are turned
            ' back into ' and " before the text is applied as RTF.
            rtbCatagoryNote.Rtf = rd("ProfileNoteDesc").ToString.Replace("CHR(39)", "'").Replace("CHR(34)", """")
        End If
        rd.Close()
    End Sub

End Class
