''' <summary>
''' Implements a type-ahead lookup box: each change to the text box reruns the DbQuery SQL, filters
''' the result to rows whose second column starts with the typed text, and shows the matches in a
''' drop-down grid under the box. Column 0 of the chosen row is kept in RetValue and exposed as
''' RetCode. If nothing matches, a one-row "New" grid appears instead; Enter, a click or F3 there
''' opens the master form named by HelpFrm, provided the user's rights string allows it. When
''' CheckValue is set, leaving the control runs CheckQuery and rejects text that returns no rows.
''' Most text box and grid events are re-raised so the host form can react.
''' </summary>
Public Class gridtxt1
    ''' <summary>
    ''' Holds one query result at a time; it is cleared before each fill and its tables are removed
    ''' afterward, so Tables(0) is always the latest result.
    ''' </summary>
    Dim Gds As New DataSet
    Dim Gda As Common.DbDataAdapter
    Dim grp, tsql, dbnm As String        'Utility Veriable
    Dim hgt, wth As Integer              'Utility Veriable
    Dim con As String                    'Utility Veriable
    Dim sqlquery, query, query1 As String 'Utility Veriable
    Dim tablename As String              'Utility Veriable
    ''' <summary>
    ''' The form whose Name SetForm matches against its list of master forms; only the name is read,
    ''' and a new instance is created each time.
    ''' </summary>
    Dim HelpForm As Form
    ''' <summary>
    ''' Colours for the text box: txtbkco1 when it is idle, txtsebkco1 while it has focus. txtbkco1
    ''' also resets a column's colour when PageUp moves on to the next column.
    ''' </summary>
    Dim txtbkco1, txtsebkco1 As Color
    ''' <summary>
    ''' When True, the Leave handler checks non-empty text against CheckQuery.
    ''' </summary>
    Dim CheckText As Boolean = False
    ''' <summary>
    ''' Index of the grid column that PageUp moves through, wrapping back to 0 after the last
    ''' column.
    ''' </summary>
    Dim FCont As Integer
    Dim a1 As Byte
    Dim CheckQuery, ORDQRY As String
    Dim query001 As String
    ''' <summary>
    ''' Code of the chosen row, read from column 0 of the grid. RetCode returns it converted to
    ''' Integer, and it is reset to 0 when validation fails.
    ''' </summary>
    Dim RetValue As String
    ''' <summary>
    ''' Name of the column used for filtering, sorting, display and Enter-completion; TextChanged
    ''' sets it to the name of result column 1.
    ''' </summary>
    Public fieldnm As String
    Dim arr() As String
    Public Event TGotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event TLostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event DGVKeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Public Event TKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event TKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Public Event TKeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Public Event TTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event TGridCurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' On focus, the list collapses to the height of the text box and the focus colour is applied;
    ''' emptying Gds here means no earlier result outlives the focus change.
    ''' </summary>
    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        Me.TextBox1.BackColor = txtsebkco1
        Me.BackColor = Module1.bkgcolor
        Gds.Clear()
        Me.Height = TextBox1.Height
        RaiseEvent TGotFocus(sender, e)
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' With 3 columns and FCont = 2, fieldnm takes column 2's name and that column gets its
        ' idle colour back; FCont then becomes 3, wraps to 0, and column 0 turns white.
        If e.KeyCode = Keys.PageUp Then
            fieldnm = DataGridView1.Columns(FCont).Name
            DataGridView1.Columns(FCont).DefaultCellStyle.BackColor = txtbkco1
            FCont = FCont + 1
            If FCont = DataGridView1.ColumnCount Then
                FCont = 0
            End If
            DataGridView1.Columns(FCont).DefaultCellStyle.BackColor = Color.White
        End If

        ' Tab is sent only while one of the grids is showing, so focus moves into the list instead
        ' of leaving the control; TextChanged never shows both grids at once.
        If e.KeyCode = Keys.Down Then
            RaiseEvent TKeyDown(sender, e)
            If DataGridView1.Visible = True Then
                SendKeys.Send("{tab}")
            End If
            If dgvNew.Visible = True Then
                SendKeys.Send("{tab}")
            End If

        End If
        If e.KeyCode = Keys.Up Then
            RaiseEvent TKeyUp(sender, e)
        End If

    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter with text present and the list open completes the box to the first matching row.
        ' Setting Text runs TextChanged again, which refilters and updates RetValue before
        ' TKeyPress is raised.
        If Asc(e.KeyChar) = 13 Then
            If DataGridView1.Rows.Count > 0 Then
                If Me.TextBox1.Text <> "" AndAlso DataGridView1.Visible = True Then
                    TextBox1.Text = DataGridView1.Rows(0).Cells(fieldnm).Value
                End If
            End If
            RaiseEvent TKeyPress(sender, e)
        End If
        ' Only Enter and Space are passed on to the host as TKeyPress.
        If Asc(e.KeyChar) = 32 Then
            RaiseEvent TKeyPress(sender, e)
        End If

    End Sub
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyCode = Keys.F3 Then
            SetForm()
        End If
    End Sub
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        TextBox1.BackColor = txtbkco1
        RaiseEvent TLostFocus(sender, e)
    End Sub
    ''' <summary>
    ''' Builds the list for the current text: fill, filter by prefix, size the grid or show "New",
    ''' then look up the code of an exact match. On Error Resume Next means a failing step, such as
    ''' an empty result or no exact match, is skipped and the rest still runs.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Scroll bars stay off while the grid is rebound and resized and are turned back on at the
        ' end.
        dgvNew.ScrollBars = ScrollBars.None
        DataGridView1.ScrollBars = ScrollBars.None
        dgvNew.Visible = False
        On Error Resume Next
        Gds.Clear()
        ' When the doctor list is not in alphabetical mode, the query is replaced with one that
        ' ranks active doctors by patient count, highest first. The stored query is overwritten
        ' and still contains "DoctorName", so this branch runs again on every later change.
        If sqlquery.Contains("DoctorName") AndAlso DoctorSortOrder <> "Alphabatic" Then
            sqlquery = "Select A.DoctorId,A.DoctorName From MstDoctor A " + _
                      "Left Outer Join (Select DoctorId,Count(DoctorId) As DId " + _
                      "From MstPatient Group By DoctorId) B " + _
                      "On A.DoctorId=B.Doctorid Where A.IsActive=True Order By DId Desc "
        End If
        Gda = Module1.DataAdapter(sqlquery)
        Gda.Fill(Gds)
        Dim Gdv As New DataView
        Gdv.Table = Gds.Tables(0)
        fieldnm = Gds.Tables(0).Columns(1).ToString()
        ' A prefix match on the display column; typing "AB" keeps rows whose value starts with AB.
        Gdv.RowFilter = fieldnm & " Like '" & EscapeLike(Me.TextBox1.Text) & "%' "
        ' The ranked doctor query is left unsorted so its patient-count order is kept; every other
        ' list is sorted on the display column.
        If sqlquery.Contains("DoctorName") AndAlso DoctorSortOrder <> "Alphabatic" Then
        Else
            Gdv.Sort = fieldnm
        End If
        ' Drops the previous binding before the new view is bound.
        DataGridView1.DataSource = ""
        DataGridView1.DataSource = Gdv
        DataGridView1.Columns(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 9.25, FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, System.Byte))
        ' Only the display column stays visible; column 0 carries the code and is read but never
        ' shown.
        For i As Integer = 0 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(i).Visible = False
        Next
        DataGridView1.Columns(fieldnm).Visible = True
        DataGridView1.Columns(0).Visible = False
        If DataGridView1.Rows.Count > 0 Then
            ' Height is 20 pixels per row plus two rows of margin. For 3 rows, hgt = 100, giving a
            ' grid of 63 and a control of 87. From 7 rows (hgt = 180) the sizes are capped at 165
            ' and 140, and the grid scrolls.
            hgt = Convert.ToInt32(DataGridView1.Rows.Count + 2) * 20
            If hgt > 165 Then
                Me.Height = 165
                DataGridView1.Height = 140

            Else
                DataGridView1.Height = hgt - 37
                Me.Height = hgt - 13
            End If

            DataGridView1.Visible = True
            DataGridView1.ColumnHeadersVisible = False
            DataGridView1.Columns(fieldnm).Width = Me.TextBox1.Width - 3
        Else
            ' With no matches and non-empty text, the "New" grid takes the list's place, one
            ' text-box height below the box. With empty text the control stays collapsed.
            If Me.TextBox1.Text.Length <> 0 Then
                dgvNew.Visible = True
                DataGridView1.Visible = False
                Me.Height = TextBox1.Height
                DataGridView1.Height = TextBox1.Height
                dgvNew.Height = TextBox1.Height
                Me.Height = Me.Height + TextBox1.Height + 8
                dgvNew.Left = DataGridView1.Left
                dgvNew.Top = DataGridView1.Top
            End If
        End If
        ' The view keeps its own reference to the table, so removing the table from Gds does not
        ' empty the grid.
        Gds.Tables.Clear()
        ' If the text changed while focus was outside the text box and both grids, for example
        ' when the host set Text, the list is collapsed rather than left open.
        If Me.ActiveControl Is Nothing Then
            gridvis()
        Else
            If Me.ActiveControl.Name = TextBox1.Name Then

            ElseIf Me.ActiveControl.Name = DataGridView1.Name Then

            ElseIf Me.ActiveControl.Name = dgvNew.Name Then

            Else
                gridvis()
            End If
        End If
        ' Grid rows are bound to Gdv, so the index Find returns on the sort column is also the
        ' grid row index. Column 0 of that row supplies the code. The ranked doctor list has no
        ' sort, so there the code stays the one picked from the list.
        If Gdv.Sort <> "" Then RetValue = 0
        RetValue = DataGridView1.Rows(Gdv.Find(Me.TextBox1.Text)).Cells(0).Value
        ' Raised after RetValue is updated, so host handlers can read RetCode for the new text.
        RaiseEvent TTextChanged(sender, e)
        dgvNew.ScrollBars = ScrollBars.Both
        DataGridView1.ScrollBars = ScrollBars.Both
    End Sub
    Private Sub gridtxt1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' Focus given to the control itself is passed on to the text box.
        TextBox1.Focus()
    End Sub
    Private Sub gridtxt1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        ' On leaving, the list is collapsed first, then the optional check runs. Rejected text is
        ' cleared, which refilters the list through TextChanged, and focus is sent back to the
        ' box.
        gridvis()
        If CheckText = True AndAlso Me.TextBox1.Text <> "" Then
            Gds.Tables.Clear()
            Gda = Module1.DataAdapter(CheckQuery)
            ' Filled under tablename so the row count below is read from that named table.
            Gda.Fill(Gds, tablename)
            If Gds.Tables(tablename).Rows.Count > 0 Then
            Else
                MsgBox("Invalid Selection :- " + Me.TextBox1.Text, MsgBoxStyle.OkOnly, MsgTitle)
                Me.TextBox1.Text = ""
                RetValue = 0
                Me.TextBox1.Focus()
            End If
            Gds.Tables.Clear()
        End If
    End Sub
    Private Sub gridtxt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets up the "New" grid as a single read-only cell the width of the text box; any earlier
        ' row is cleared first, so it holds exactly one row.
        dgvNew.ScrollBars = ScrollBars.None
        DataGridView1.ScrollBars = ScrollBars.None
        If dgvNew.Rows.Count > 0 Then
            dgvNew.Rows.Clear()

        End If
        dgvNew.ColumnCount = 1
        Dim str(0) As String
        str(0) = "New"
        dgvNew.Rows.Add(str)
        dgvNew.ColumnHeadersVisible = False
        dgvNew.RowHeadersVisible = False
        dgvNew.AllowUserToAddRows = False
        DataGridView1.AllowUserToAddRows = False
        dgvNew.ReadOnly = True
        DataGridView1.ReadOnly = True
        dgvNew.Columns(0).Width = TextBox1.Width
        DataGridView1.RowHeadersVisible = False
    End Sub
    Private Sub DataGridView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.GotFocus
        ' Selects the current cell when the grid gains focus, undoing the deselection done when it
        ' became visible.
        If DataGridView1.CurrentCell Is Nothing Then
            Exit Sub
        End If
        If DataGridView1.RowCount > 0 Then
            DataGridView1.CurrentCell.Selected = True
        End If
    End Sub
    Private Sub DataGridView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        ' Double-clicking picks the row: its code goes into RetValue and the text of column 1 goes
        ' into the box.
        DataGridView1.Visible = False
        RetValue = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value
        Me.TextBox1.Text = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value
    End Sub
    Private Sub DataGridView1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellChanged
        RaiseEvent TGridCurrentCellChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Leaving the grid hides it and shrinks the control back to the text box.
    ''' </summary>
    Private Sub DataGridView1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.LostFocus
        DataGridView1.Visible = False
        Me.Height = TextBox1.Height
    End Sub
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        RaiseEvent DGVKeyUp(sender, e)
        ' F3 in the list opens the help form, just as it does in the text box.
        If e.KeyCode = Keys.F3 Then
            SetForm()
        End If
    End Sub
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter copies the current row's code and the current cell's text into the control, using
        ' "" for database nulls, then hides the list.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If DataGridView1.RowCount > 0 Then
                RetValue = IIf(IsDBNull(DataGridView1.CurrentRow.Cells(0).Value) = True, "", DataGridView1.CurrentRow.Cells(0).Value)
            End If
            If DataGridView1.RowCount > 0 Then
                Me.TextBox1.Text = IIf(IsDBNull(DataGridView1.CurrentCell.Value) = True, "", DataGridView1.CurrentCell.Value)
            End If
            DataGridView1.Visible = False
            e.Handled = False
        End If
        ' Any key other than Up or Down returns focus to the text box and selects its whole text
        ' (End, then Shift+Home), so typing continues there and replaces the text.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
        Else
            TextBox1.Focus()
            System.Windows.Forms.SendKeys.Send("{End}+{Home}")
        End If

        ' Up on the first row leaves the list and returns to the box.
        If e.KeyCode = Keys.Up Then
            If DataGridView1.CurrentCell.RowIndex = 0 Then
                TextBox1.Focus()
            End If
        End If
    End Sub
    Private Sub gridtxt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        DataGridView1.Visible = False
    End Sub
    Private Sub gridtxt_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The text box follows the control's width; the list is kept 20 pixels wider.
        TextBox1.Width = Me.Size.Width
        DataGridView1.Width = Me.Size.Width + 20
    End Sub
    ''' <summary>
    ''' Collapses the control to just the text box, hiding both drop-down grids.
    ''' </summary>
    Sub gridvis()
        DataGridView1.Visible = False
        dgvNew.Visible = False
        Me.Height = Me.TextBox1.Height
    End Sub
    ''' <summary>
    ''' Converts the stored code to Integer on each read.
    ''' </summary>
    Public ReadOnly Property RetCode() As Integer
        Get
            Return RetValue
        End Get
    End Property
    Public Property DbQuery() As String
        Get
            Return sqlquery
        End Get
        Set(ByVal value As String)
            sqlquery = value
            If sqlquery Is Nothing Then

            ElseIf sqlquery.Contains("DoctorName") Then

                TextBox1.CharacterCasing = CharacterCasing.Upper
            End If

        End Set
    End Property
    Public Property TabNm() As String
        Get
            Return tablename
        End Get
        Set(ByVal value As String)
            tablename = value
        End Set
    End Property
    Public Property HelpFrm() As Form
        Get
            Return HelpForm
        End Get
        Set(ByVal value As Form)
            HelpForm = value
        End Set
    End Property
    Public Property TxtBkCo() As Color
        Get
            Return txtbkco1
        End Get
        Set(ByVal Value As Color)
            ' Applied to the box at once; TxtSeBkCo only takes effect the next time the box gains
            ' focus.
            txtbkco1 = Value
            TextBox1.BackColor = txtbkco1
        End Set
    End Property
    Public Property TxtSeBkCo() As Color
        Get
            Return txtsebkco1
        End Get
        Set(ByVal Value As Color)
            txtsebkco1 = Value

        End Set
    End Property
    Public Property CheckValue() As Boolean
        Get
            Return CheckText
        End Get
        Set(ByVal Value As Boolean)
            CheckText = Value
        End Set
    End Property
    Private Sub dgvNew_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvNew.GotFocus
        If dgvNew.RowCount > 0 Then
            dgvNew.CurrentCell.Selected = True
        End If

    End Sub
    Private Sub dgvNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvNew.KeyDown
        ' Up returns to the text box from here only while the match grid has rows; dgvNew_KeyUp
        ' handles Up without that condition.
        If DataGridView1.Rows.Count > 0 Then
        Else
            Exit Sub
        End If
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
    End Sub
    Private Sub dgvNew_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvNew.KeyPress
        If e.KeyChar = Chr(13) Then
            SetForm()
        End If
    End Sub
    ''' <summary>
    ''' Opens the master form for HelpForm.Name, compared case-insensitively. Each case creates a
    ''' new MDI child of mdiParent1, centres it, tags it "Help" and stores Get_Right(UserCode, n) in
    ''' AccessibleDescription. The form is shown only when that string contains "F"; otherwise Deny
    ''' is called. Any exception, including HelpForm being Nothing, ends in the "Error in Loading
    ''' Form" message, and focus always returns to the text box.
    ''' </summary>
    Private Sub SetForm()
        Try
            If IsNothing(HelpForm.Name) = True OrElse HelpForm.Name = "" Then
                MsgBox("Help Form Not Available", MsgBoxStyle.OkOnly, Nothing)
                TextBox1.Focus()
                Exit Sub
            Else
                Select Case HelpForm.Name.ToUpper
                    Case "FRMDOCTORMASTER"
                        Dim DocFrm As New frmDoctorMaster
                        DocFrm.MdiParent = My.Forms.mdiParent1
                        DocFrm.StartPosition = FormStartPosition.CenterScreen
                        DocFrm.Tag = "Help"
                        DocFrm.AccessibleDescription = Get_Right(UserCode, 1107)
                        If DocFrm.AccessibleDescription.Contains("F") = True Then
                            DocFrm.Show()
                        Else
                            Deny()
                        End If
                    Case "FRMCATAGORYMASTER"
                        Dim FSeries As New frmProfileMaster
                        FSeries.MdiParent = My.Forms.mdiParent1
                        FSeries.StartPosition = FormStartPosition.CenterScreen
                        FSeries.Tag = "Help"
                        FSeries.AccessibleDescription = Get_Right(UserCode, 1104)
                        If FSeries.AccessibleDescription.Contains("F") = True Then
                            FSeries.Show()
                        Else
                            Deny()
                        End If
                    Case "FRMLABMASTER"
                        Dim FCatagory As New FrmLabMaster
                        FCatagory.MdiParent = My.Forms.mdiParent1
                        FCatagory.StartPosition = FormStartPosition.CenterScreen
                        FCatagory.Tag = "Help"
                        FCatagory.AccessibleDescription = Get_Right(UserCode, 1108)
                        If FCatagory.AccessibleDescription.Contains("F") = True Then
                            FCatagory.Show()
                        Else
                            Deny()
                        End If
                    Case "FRMSUBGROUPMASTER"
                        Dim FSubGrp As New FrmSubGroupMaster
                        FSubGrp.MdiParent = My.Forms.mdiParent1
                        FSubGrp.StartPosition = FormStartPosition.CenterScreen
                        FSubGrp.Tag = "Help"
                        FSubGrp.AccessibleDescription = Get_Right(UserCode, 1102)
                        If FSubGrp.AccessibleDescription.Contains("F") = True Then
                            FSubGrp.Show()
                        Else
                            Deny()
                        End If
                    Case "FRMTESTGROUPMASTER"
                        Dim FTestGrp As New FrmTestGroupMaster
                        FTestGrp.MdiParent = My.Forms.mdiParent1
                        FTestGrp.StartPosition = FormStartPosition.CenterScreen
                        FTestGrp.Tag = "Help"
                        FTestGrp.AccessibleDescription = Get_Right(UserCode, 1103)
                        If FTestGrp.AccessibleDescription.Contains("F") = True Then
                            FTestGrp.Show()
                        Else
                            Deny()
                        End If
                    Case "FRMTESTMASTER"
                        Dim ftest As New FrmTestMaster
                        ftest.MdiParent = My.Forms.mdiParent1
                        ftest.StartPosition = FormStartPosition.CenterScreen
                        ftest.Tag = "Help"
                        ftest.AccessibleDescription = Get_Right(UserCode, 1101)
                        If ftest.AccessibleDescription.Contains("F") = True Then
                            ftest.Show()
                        Else
                            Deny()
                        End If
                    ' Unlike the other cases, this one reads the rights string before setting the
                    ' MDI parent; the outcome is the same.
                    Case "FRMUNITMASTER"
                        Dim frmiun As New frmUnitMaster
                        frmiun.AccessibleDescription = Get_Right(UserCode, 1106)
                        frmiun.MdiParent = My.Forms.mdiParent1
                        frmiun.StartPosition = FormStartPosition.CenterScreen
                        frmiun.Tag = "Help"
                        If frmiun.AccessibleDescription.Contains("F") = True Then
                            frmiun.Show()
                        Else
                            Deny()
                        End If
                    Case "FRMPROFILENOTEMASTER"
                        Dim FNote As New frmProfileNoteMaster
                        FNote.MdiParent = My.Forms.mdiParent1
                        FNote.StartPosition = FormStartPosition.CenterScreen
                        FNote.Tag = "Help"
                        FNote.AccessibleDescription = Get_Right(UserCode, 1104)
                        If FNote.AccessibleDescription.Contains("F") = True Then
                            FNote.Show()
                        Else
                            Deny()
                        End If
                    Case "FRMITEMMASTER"
                        Dim frmitemm As New frmItemMaster
                        frmitemm.MdiParent = My.Forms.mdiParent1
                        frmitemm.StartPosition = FormStartPosition.CenterScreen
                        frmitemm.Tag = "Help"
                        frmitemm.AccessibleDescription = Get_Right(UserCode, 1113)
                        If frmitemm.AccessibleDescription.Contains("F") = True Then
                            frmitemm.Show()
                        Else
                            Deny()
                        End If
                    Case "FRMACCOUNTMASTER"
                        Dim frmaccountm As New frmAccountMaster
                        frmaccountm.MdiParent = My.Forms.mdiParent1
                        frmaccountm.StartPosition = FormStartPosition.CenterScreen
                        frmaccountm.Tag = "Help"
                        frmaccountm.AccessibleDescription = Get_Right(UserCode, 1112)
                        If frmaccountm.AccessibleDescription.Contains("F") = True Then
                            frmaccountm.Show()
                        Else
                            Deny()
                        End If
                    ' A name not in this list gets the same message as a missing name.
                    Case Else
                        MsgBox("Help Form Not Available", MsgBoxStyle.OkOnly, Nothing)
                End Select
            End If
        Catch ex As Exception
            MsgBox("Error in Loading Form", MsgBoxStyle.OkOnly, Nothing)
        End Try
        TextBox1.Focus()
    End Sub

    Private Sub dgvNew_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvNew.MouseClick
        SetForm()
    End Sub

    Private Sub dgvNew_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvNew.LostFocus
        dgvNew.Visible = False
        Me.Height = TextBox1.Height
    End Sub
    ''' <summary>
    ''' When a grid becomes visible its current cell is deselected, so no row looks chosen until the
    ''' grid gains focus.
    ''' </summary>
    Private Sub dgvNew_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvNew.VisibleChanged
        If dgvNew.Visible = True Then
            If dgvNew.RowCount > 0 Then
                dgvNew.CurrentCell.Selected = False
            End If
        End If
    End Sub
    Private Sub DataGridView1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.VisibleChanged
        If DataGridView1.Visible = True Then
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.CurrentCell.Selected = False
            End If
        End If
    End Sub
    Private Sub dgvNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvNew.KeyUp
        If e.KeyCode = Keys.F3 Then
            SetForm()
        End If
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
    End Sub
    Private Sub DataGridView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView1.KeyPress
        ' Key presses in the list reach the host through the same TKeyPress event as those in the
        ' text box.
        RaiseEvent TKeyPress(sender, e)
    End Sub
End Class
