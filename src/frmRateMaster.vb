' Edits the charges of each profile in a grid, in one of two modes. In the default mode findrecord
' loads MstCatagory, and Save writes each shown row's charges, plus its "$" tick as IsActive, back
' with one UPDATE per row. When chkReferencewise is checked, findreference lists every profile,
' then lays the MstReferenceCommission rows of the chosen reference (DoctorId) over the grid and
' ticks them. Save then deletes all of that reference's rows and inserts one row for each ticked
' grid row. Both loaders rebuild the table "MstCatagory" in Catds, which the search box filters in
' memory, while the grid events toggle ticks, limit keystrokes and colour rows by their tick.
Imports System.Data.Common
Public Class frmRateMaster
    ''' <summary>
    ''' Holds the single table "MstCatagory" bound to dgv1; both loaders clear all its tables before
    ''' refilling, so a load always replaces the previous data and its row filter.
    ''' </summary>
    Dim Catds As New DataSet
    ''' <summary>
    ''' Receives the stored MstReferenceCommission rows in findreference, under the table name
    ''' "MstCatagory", apart from the grid's own data.
    ''' </summary>
    Dim ComDs As New DataSet
    Dim ReferenceCommission As Decimal

    ''' <summary>
    ''' Escape closes the form through the same path as the close button.
    ''' </summary>
    Private Sub frmRateMaster_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            btnClose_Click(Me, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub frmRateMaster_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The first load is unfiltered; Save stays enabled only when the form's AccessibleDescription
    ''' contains "E".
    ''' </summary>
    Private Sub frmRateMaster_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        findrecord("")
        txtSearchProfileName.Focus()
        If Me.AccessibleDescription.Contains("E") = True Then
        Else : btnSave.Enabled = False
        End If

    End Sub

    Private Sub txtSearchProfileName_GotFocus(sender As Object, e As EventArgs) Handles txtSearchProfileName.GotFocus
    End Sub

    ''' <summary>
    ''' Only the exact, case-sensitive texts "NONUSE" and "ALLUSE" trigger a reload on Enter; any
    ''' other text relies on the in-memory filter set by TextChanged.
    ''' </summary>
    Private Sub txtSearchProfileName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchProfileName.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtSearchProfileName.Text = "NONUSE" Then
                ' Loads only profiles whose CatagoryID never appears in TrnTestSub; the reload
                ' creates a new table, so the substring filter for "NONUSE" no longer hides those
                ' rows.
                findrecord("CatagoryID NOT IN  (Select  DISTINCT CatagoryID From TrnTestSub)")
            ElseIf txtSearchProfileName.Text = "ALLUSE" Then
                findrecord("")
            End If

        End If
        ' Down as well as Enter hands focus to the grid, so the keyboard can move straight from
        ' the search to the rows.
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
            dgv1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filters the loaded rows without a query; the typed text is passed through EscapeLike before
    ''' it is placed in the quotes. For example "lip" keeps rows whose either name contains "lip",
    ''' and an empty text ('%%') keeps every row. Any error, such as a missing table, is swallowed
    ''' and leaves the grid as it was.
    ''' </summary>
    Private Sub txtSearchProfileName_TextChanged(sender As Object, e As EventArgs) Handles txtSearchProfileName.TextChanged
        Try
            With Catds.Tables("MstCatagory").DefaultView
                ' The same text is matched as a substring of either name.
                .RowFilter = "[CatagoryName] Like '%" & EscapeLike(txtSearchProfileName.Text) & "%' Or [PrintingName] Like '%" & EscapeLike(txtSearchProfileName.Text) & "%' "
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Whr is a bare condition: empty loads every profile, otherwise "Where " is prefixed, so "X=1"
    ''' becomes "Where X=1". The grid is then rebound and its columns are laid out, with CatagoryId
    ''' and Commission hidden.
    ''' </summary>
    Private Sub findrecord(ByVal Whr As String)
        If Whr = "" Then
        Else : Whr = "Where " & Whr
        End If
        Catds.Tables.Clear()
        ' IsActive is aliased as "$", the tick column that every other handler reads and writes.
        adp = DataAdapter("select IsActive as [$], CatagoryId,CatagoryName,PrintingName,Cost,LabCharge,UrgentCharge,Expenses,Discount,Commission from MstCatagory " & Whr & " Order By CatagoryName")
        adp.Fill(Catds, "MstCatagory")
        dgv1.DataSource = Nothing
        dgv1.DataSource = Catds.Tables("MstCatagory")
        dgvControl(dgv1)
        dgv1.Columns("CatagoryId").Visible = False
        dgv1.Columns("$").Width = 25
        dgv1.Columns("CatagoryName").Width = 225
        dgv1.Columns("PrintingName").Width = 225
        dgv1.Columns("Discount").Width = 90
        dgv1.Columns("Commission").Width = 90
        dgv1.Columns("Commission").Visible = False

        dgv1.Columns("CatagoryName").HeaderText = "Profile Name"
        dgv1.Columns("Cost").HeaderText = "Patient Charge"
        dgv1.Columns("LabCharge").HeaderText = "Lab Charge"
        dgv1.Columns("UrgentCharge").HeaderText = "Urgent Charge"


        ' N0 shows money values without decimals; only the display is rounded, not the stored
        ' value.
        dgv1.Columns("Cost").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Cost").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("LabCharge").DefaultCellStyle.Format = "N0"
        dgv1.Columns("LabCharge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("UrgentCharge").DefaultCellStyle.Format = "N0"
        dgv1.Columns("UrgentCharge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Expenses").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Expenses").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Discount").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Discount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Commission").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Commission").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Sorting the bound grid sorts the underlying view by name, so the order holds while the
        ' search filter changes.
        dgv1.Sort(dgv1.Columns("CatagoryName"), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Lists every profile whatever Whr says, with zero placeholders for CommissionPercent and
    ''' CommissionAmount; Whr only limits the second query, which reads the stored commission rows.
    ''' For example " DoctorId= 7" becomes "Where  DoctorId= 7", and a stored row with CatagoryId 12
    ''' overwrites the values of grid row 12 and ticks it.
    ''' </summary>
    Private Sub findreference(ByVal Whr As String)
        If Whr = "" Then
        Else : Whr = "Where " & Whr
        End If
        Catds.Tables.Clear()
        Dim reference As Boolean = False

        ' No Where clause here, so untracked profiles also appear and can be ticked for the
        ' reference.
        sql = "select A.Temp as [$],A.CatagoryId,A.CatagoryName,A.PrintingName,0 As CommissionPercent,0 As CommissionAmount,A.Cost,A.LabCharge,A.UrgentCharge,A.Expenses,A.Discount,A.Commission" &
                        " from MstCatagory As A Order By A.CatagoryName"

        adp = DataAdapter(sql)
        adp.Fill(Catds, "MstCatagory")
        dgv1.DataSource = Nothing
        dgv1.DataSource = Catds.Tables("MstCatagory")
        dgvControl(dgv1)
        dgv1.Columns("CatagoryId").Visible = False
        dgv1.Columns("$").Width = 25
        dgv1.Columns("$").Visible = True
        dgv1.Columns("CatagoryName").Width = 225
        dgv1.Columns("PrintingName").Width = 225
        dgv1.Columns("CommissionPercent").Width = 85
        dgv1.Columns("CommissionAmount").Width = 85
        dgv1.Columns("Cost").Width = 65
        dgv1.Columns("LabCharge").Width = 65
        dgv1.Columns("UrgentCharge").Width = 65
        dgv1.Columns("Expenses").Width = 65
        dgv1.Columns("Discount").Width = 65
        dgv1.Columns("Commission").Visible = False

        dgv1.Columns("CatagoryName").HeaderText = "Profile Name"
        dgv1.Columns("Cost").HeaderText = "Patient Charge"
        dgv1.Columns("LabCharge").HeaderText = "Lab Charge"
        dgv1.Columns("UrgentCharge").HeaderText = "Urgent Charge"
        dgv1.Columns("CommissionPercent").HeaderText = "Commission Percent"
        dgv1.Columns("CommissionAmount").HeaderText = "Commission Amount"

        dgv1.Columns("CommissionPercent").DefaultCellStyle.Format = "N2"
        dgv1.Columns("CommissionPercent").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("CommissionAmount").DefaultCellStyle.Format = "N0"
        dgv1.Columns("CommissionAmount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Cost").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Cost").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("LabCharge").DefaultCellStyle.Format = "N0"
        dgv1.Columns("LabCharge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("UrgentCharge").DefaultCellStyle.Format = "N0"
        dgv1.Columns("UrgentCharge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Expenses").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Expenses").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Discount").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Discount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Commission").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Commission").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        dgv1.Sort(dgv1.Columns("CatagoryName"), System.ComponentModel.ListSortDirection.Ascending)
        ' With an empty condition no stored rows are laid over the grid, and every row keeps its
        ' Temp tick and zero commissions.
        If Whr <> "" Then
            ComDs.Tables.Clear()
            adp = DataAdapter("select * from MstReferenceCommission " & Whr)
            adp.Fill(ComDs, "MstCatagory")
            ' For each stored row the grid is scanned until the matching CatagoryId is found; Exit
            ' For ends only the inner scan, so the work grows with stored rows times grid rows.
            For i As Integer = 0 To ComDs.Tables("MstCatagory").Rows.Count - 1
                For j As Integer = 0 To dgv1.RowCount - 1
                    If dgv1.Rows(j).Cells("CatagoryId").Value = ComDs.Tables("MstCatagory").Rows(i)("CatagoryId") Then
                        ' Each cell written here raises dgv1_CellValueChanged, which runs its tick
                        ' and colour logic once for every write.
                        dgv1.Rows(j).Cells("$").Value = True
                        dgv1.Rows(j).Cells("CommissionPercent").Value = ComDs.Tables("MstCatagory").Rows(i)("CommissionPercent")
                        dgv1.Rows(j).Cells("CommissionAmount").Value = ComDs.Tables("MstCatagory").Rows(i)("CommissionAmount")
                        dgv1.Rows(j).Cells("Cost").Value = ComDs.Tables("MstCatagory").Rows(i)("Cost")
                        dgv1.Rows(j).Cells("LabCharge").Value = ComDs.Tables("MstCatagory").Rows(i)("LabCharge")
                        dgv1.Rows(j).Cells("UrgentCharge").Value = ComDs.Tables("MstCatagory").Rows(i)("UrgentCharge")
                        dgv1.Rows(j).Cells("Expenses").Value = ComDs.Tables("MstCatagory").Rows(i)("Expenses")
                        dgv1.Rows(j).Cells("Discount").Value = ComDs.Tables("MstCatagory").Rows(i)("Discount")
                        dgv1.Rows(j).Cells("Commission").Value = ComDs.Tables("MstCatagory").Rows(i)("Commission")
                        Exit For
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Does nothing while the search box has focus; otherwise it highlights the current row in red
    ''' bold at size 10, which CellLeave resets to black at size 8.
    ''' </summary>
    Private Sub dgv1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellEnter
        Dim Colnm As String
        If txtSearchProfileName.Focused = True Then Exit Sub
        dgv1.CurrentRow.DefaultCellStyle.ForeColor = Color.Red
        dgv1.CurrentRow.DefaultCellStyle.Font = New System.Drawing.Font(Me.Font.FontFamily, 10, FontStyle.Bold)
        Colnm = dgv1.Columns(dgv1.CurrentCell.ColumnIndex).Name
        Select Case Colnm
            ' The tick and the two name columns are not put into edit mode by this handler.
            Case "$", "CatagoryName", "PrintingName"
            Case Else
                If Colnm = "CommissionPercent" Then
                    dgv1.ReadOnly = False
                    dgv1.BeginEdit(True)
                    ' A null percent cell is given "0.00" and other null cells "0", so editing
                    ' starts from a number.
                    If IsDBNull(dgv1.CurrentCell.Value) = True Then dgv1.CurrentCell.Value = "0.00"
                Else
                    dgv1.ReadOnly = False
                    dgv1.BeginEdit(True)
                    If IsDBNull(dgv1.CurrentCell.Value) = True Then dgv1.CurrentCell.Value = "0"
                End If

        End Select


    End Sub

    Private Sub dgv1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgv1.CellFormatting

    End Sub
    Private Sub dgv1_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellLeave
        dgv1.CurrentRow.DefaultCellStyle.ForeColor = Color.Black
        dgv1.CurrentRow.DefaultCellStyle.Font = New System.Drawing.Font(Me.Font.FontFamily, 8, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' In reference mode a row is ticked when either commission is positive after CInt. For example
    ''' a percent of 2.5 gives 2 and ticks the row, but 0.4 rounds to 0 and does not count.
    ''' </summary>
    Private Sub dgv1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellValueChanged
        If e.RowIndex > -1 Then
            With dgv1.Rows(e.RowIndex)
                If chkReferencewise.Checked = True Then
                    If CInt(.Cells("CommissionPercent").Value) > 0 OrElse CInt(.Cells("CommissionAmount").Value) > 0 Then
                        .Cells("$").Value = True
                    ElseIf gridReference.TextBox1.Text <> "" Then
                        ' The query is limited to this CatagoryId. The row is ticked when its
                        ' profile in MstCatagory differs from this row in one of the six values.
                        ' Val turns an empty cell into 0.
                        sql = " Select CatagoryId From MstCatagory Where CatagoryId=" & .Cells("CatagoryId").Value & " And ( Cost<>" & Val(.Cells("Cost").Value) & _
                                " Or  LabCharge<>" & Val(.Cells("LabCharge").Value) & _
                                " Or  UrgentCharge<>" & Val(.Cells("UrgentCharge").Value) & _
                                " Or  Expenses<>" & Val(.Cells("Expenses").Value) & _
                                " Or  Commission<>" & Val(.Cells("Commission").Value) & _
                                " Or  Discount<>" & Val(.Cells("Discount").Value) & ")"


                        If ExecuteScalar(sql) IsNot Nothing Then
                            .Cells("$").Value = True
                        Else
                            .Cells("$").Value = False
                        End If

                    Else
                        ' With no reference chosen and no commission, the row is unticked.
                        .Cells("$").Value = False
                    End If

                End If
                ' CInt(True) is -1 in Visual Basic, so ticked rows turn white and unticked rows
                ' light blue.
                If CInt(.Cells("$").Value) = -1 Then
                    .DefaultCellStyle.BackColor = Color.White
                Else
                    .DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 255)
                End If

                ' This acts on the current cell, which need not be the cell that changed.
                If IsDBNull(dgv1.CurrentCell.Value) = True Then dgv1.CurrentCell.Value = "0"
            End With
        End If
    End Sub

    ''' <summary>
    ''' The editing control is reused between cells, so the handler is removed before it is added to
    ''' keep exactly one KeyPress handler attached.
    ''' </summary>
    Private Sub dgv1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgv1.EditingControlShowing
        RemoveHandler e.Control.KeyPress, AddressOf cell_KeyPress
        AddHandler e.Control.KeyPress, AddressOf cell_KeyPress
    End Sub

    ''' <summary>
    ''' Lets through only '.', backspace, space and digits in any edited cell; every other key is
    ''' marked handled and so discarded.
    ''' </summary>
    Private Sub cell_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = "." Then
            Exit Sub
        ElseIf e.KeyChar = ControlChars.Back Then
            Exit Sub
        ElseIf e.KeyChar = " " Then
            Exit Sub
        ElseIf IsNumeric(e.KeyChar) Then
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter flips the tick when the current cell is in "$", and in any column turns numeric text
    ''' into a Decimal; Escape moves focus to Save.
    ''' </summary>
    Private Sub dgv1_KeyDown(sender As Object, e As KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If dgv1.CurrentCell Is Nothing Then Exit Sub
            If dgv1.Columns(dgv1.CurrentCell.ColumnIndex).Name = "$" Then
                If dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = True Then
                    dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = False
                Else : dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = True
                End If
            End If

            ' This converts the typed value to Decimal when it is a number. Other values are
            ' left as they are.
            If IsNumeric(dgv1.CurrentCell.Value) Then dgv1.CurrentCell.Value = CDec(dgv1.CurrentCell.Value)


        End If
        If e.KeyCode = Keys.Escape Then btnSave.Focus()
    End Sub

    ''' <summary>
    ''' Toggles the tick of the current cell's row when its column is "$", so a click acts on the
    ''' current cell rather than on the point clicked.
    ''' </summary>
    Private Sub dgv1_MouseClick(sender As Object, e As MouseEventArgs) Handles dgv1.MouseClick
        Dim Colnm As String
        If dgv1.CurrentCell Is Nothing Then Exit Sub
        Colnm = dgv1.Columns(dgv1.CurrentCell.ColumnIndex).Name
        If Colnm = "$" Then
            If dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = True Then
                dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = False
            Else : dgv1.Rows(dgv1.CurrentRow.Index).Cells("$").Value = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Repaints the tick colour each time a row is drawn, so rows that were loaded but never edited
    ''' are also coloured by their tick.
    ''' </summary>
    Private Sub dgv1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgv1.RowPostPaint
        With dgv1.Rows(e.RowIndex)
            If CInt(.Cells("$").Value) = -1 Then
                .DefaultCellStyle.BackColor = Color.White
            Else
                .DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 255)
            End If
        End With

    End Sub
    ''' <summary>
    ''' Reference mode replaces all stored rows of the selected reference with the ticked rows; the
    ''' other mode updates each shown profile in MstCatagory.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If dgv1.RowCount > 0 Then
            If chkReferencewise.Checked = True Then
                ' Clearing the filter first puts every row back into the grid; otherwise rows
                ' hidden by the search would be skipped by the loop after the delete, and their
                ' stored values would be lost.
                Catds.Tables("MstCatagory").DefaultView.RowFilter = ""
                sql = "Delete From MstReferenceCommission Where DoctorId=" & gridReference.RetCode
                ExecuteNonQuery(sql)
                For i As Integer = 0 To dgv1.RowCount - 1

                    ' Unticked rows, and rows whose tick is not True, get no stored row.
                    If Not (dgv1.Rows(i).Cells("$").Value = True) Then Continue For
                    With dgv1
                        sql = "Insert Into MstReferenceCommission (DoctorId,CatagoryId,CommissionPercent,CommissionAmount,Cost,LabCharge,UrgentCharge,Expenses,Discount,Commission) Values (" & _
                                    gridReference.RetCode & "," & .Rows(i).Cells("CatagoryId").Value & _
                                    "," & Dbl(.Rows(i).Cells("CommissionPercent").Value) & _
                                    "," & Dbl(Val(dgv1.Rows(i).Cells("CommissionAmount").Value)) & _
                                    "," & Dbl(.Rows(i).Cells("Cost").Value) & _
                                    "," & Dbl(.Rows(i).Cells("LabCharge").Value) & _
                                    "," & Dbl(.Rows(i).Cells("UrgentCharge").Value) & _
                                    "," & Dbl(.Rows(i).Cells("Expenses").Value) & _
                                    "," & Dbl(.Rows(i).Cells("Discount").Value) & _
                                    "," & Dbl(.Rows(i).Cells("Commission").Value) & ")"


                        ExecuteNonQuery(sql)
                    End With

                Next
            Else
                ' No filter is cleared in this mode, so only the rows the search currently shows
                ' are updated.
                For i As Integer = 0 To dgv1.RowCount - 1


                    With dgv1
                        sql = "Update MstCatagory Set " & _
                                " Cost=" & Dbl(.Rows(i).Cells("Cost").Value) & "," & _
                                " LabCharge=" & Dbl(.Rows(i).Cells("LabCharge").Value) & "," & _
                                " UrgentCharge=" & Dbl(.Rows(i).Cells("UrgentCharge").Value) & "," & _
                                " Expenses=" & Dbl(.Rows(i).Cells("Expenses").Value) & "," & _
                                " Discount=" & Dbl(.Rows(i).Cells("Discount").Value) & "," & _
                                " Commission=" & Dbl(.Rows(i).Cells("Commission").Value) & "," & _
                                " IsActive='" & IIf(.Rows(i).Cells("$").Value = True, "1", "0") & "'" & _
                                " Where CatagoryId=" & .Rows(i).Cells("CatagoryId").Value

                        ExecuteNonQuery(sql)
                    End With

                Next
            End If

            MsgBox("Data Saved Successfully ")

        End If
        ' Clearing the search text raises TextChanged, which resets the filter to show every row
        ' before the first cell is selected.
        txtSearchProfileName.Focus()
        txtSearchProfileName.Text = ""
        If dgv1.RowCount > 0 And dgv1.Columns.Count > 0 Then
            dgv1.CurrentCell = dgv1.Rows(0).Cells(0)
        End If
    End Sub
    ''' <summary>
    ''' Checking the box loads the selected reference, or DoctorId 0 when the picker is empty;
    ''' unchecking it returns to the plain list and hides the picker and btnRemove.
    ''' </summary>
    Private Sub chkReferencewise_CheckedChanged(sender As Object, e As EventArgs) Handles chkReferencewise.CheckedChanged
        If chkReferencewise.Checked = True Then
            Dim referenceId As Integer = 0
            If gridReference.TextBox1.Text <> "" Then referenceId = gridReference.RetCode
            findreference(" DoctorId= " & referenceId)
            gridReference.Visible = True
        Else
            findrecord("")
            gridReference.Visible = False
            btnRemove.Visible = False
        End If
    End Sub
    Private Sub gridReference_TLostFocus(sender As Object, e As EventArgs) Handles gridReference.TLostFocus

    End Sub

    ''' <summary>
    ''' Every text change in the picker reloads the grid for the reference it now holds, discarding
    ''' any unsaved edits.
    ''' </summary>
    Private Sub gridReference_TTextChanged(sender As Object, e As EventArgs) Handles gridReference.TTextChanged
        Dim referenceId As Integer = 0
        If gridReference.TextBox1.Text <> "" Then referenceId = gridReference.RetCode
        findreference(" DoctorId= " & referenceId)
    End Sub
    Private Sub dgv1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellContentClick

    End Sub
End Class
