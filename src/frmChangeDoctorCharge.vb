''' <summary>
''' Lists the patients of one active doctor within a date range, lets each row's doctor charge be
''' edited in a text box laid over the grid, and writes every listed charge back. ShowData fills the
''' shared DataSet ds and binds its "Doctor" table to dgv1. EnterResult places txtCharges over the
''' current Doctor Charges cell and records its row in dgvRow. Pressing Enter in txtCharges copies
''' the text back into that bound cell. btnSave then walks every row of the same table and issues
''' one update per patient, so ShowData must have run first.
''' </summary>
Public Class frmChangeDoctorCharge
  Dim Total As Double
  ''' <summary>
  ''' Row captured when the text box opens, so Enter writes back to the row being edited even if the
  ''' grid's current row has since changed.
  ''' </summary>
  Dim dgvRow As Integer
  Dim LoadingData As Boolean = True
  Private Sub frmChangeDoctorCharge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            btnClose_Click(Me, System.EventArgs.Empty)
        Else

        End If
  End Sub
  Private Sub frmChangeDoctorCharge_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    LoadingData = True
    grdDoctorName.DbQuery = "Select DoctorId,DoctorName From MstDoctor Where IsActive=True"
  End Sub
  Private Sub frmChangeDoctorCharge_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    grdDoctorName.TextBox1.Focus()
    ' The first query runs here rather than in Load, after the doctor lookup query is set and the
    ' date range defaults are in place.
    dtpFrom.Value = AccFrom
    dtpTo.Value = AccTo
    LoadingData = False
    ShowData()
  End Sub
  Private Sub ShowData()
    sql = "Select A.PatientId,A.EntDate,A.CaseNo,SWITCH(A.PatientType='O','OPD',A.PatientType='I','IPD') As PatientType,A.PatientName,A.PayableAmount As [Charges],A.DoctorCharge As [Doctor Charges] From MstPatient A " & _
          " Where A.DoctorId=" & grdDoctorName.RetCode & "  And A.EntDate >=#" & Format(dtpFrom.Value, "yyyy/MM/dd") & "# AND A.ENTDATE<=#" & Format(dtpTo.Value, "yyyy/MM/dd") & "# " & _
          " Order By A.EntDate,A.CaseNo"
    adp = DataAdapter(sql)
    ' A new DataSet on each show means btnSave sees only the latest result.
    ds = New DataSet
    adp.Fill(ds, "Doctor")
    dgv1.DataSource = ds.Tables(0)
    dgvControl(dgv1)
    dgv1.Columns("PatientId").Visible = False
    dgv1.Columns("EntDate").HeaderText = "Date"
    If MultiLab Then
      dgv1.Columns("CaseNo").HeaderText = "Case No."
    Else
      dgv1.Columns("CaseNo").HeaderText = "Lab No."
    End If
    dgv1.Columns("PatientType").HeaderText = "Patient Type"
    dgv1.Columns("PatientName").HeaderText = "Patient Name"
    dgv1.Columns("EntDate").Width = 65
    dgv1.Columns("CaseNo").Width = 65
    dgv1.Columns("PatientType").Width = 50
    dgv1.Columns("PatientName").Width = 250
    dgv1.Columns("Charges").Width = 70
    dgv1.Columns("Doctor Charges").Width = 70
    dgv1.Columns("Charges").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    dgv1.Columns("Doctor Charges").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    If LabType.ToUpper = "LAB" Then dgv1.Columns("PatientType").Visible = False
    dgv1.Focus()
  End Sub
  Private Sub dtpFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpFrom.KeyPress
    ' Enter steps focus from the doctor picker to From, To, then Show.
    If e.KeyChar = vbCr Then dtpTo.Focus()
  End Sub

  Private Sub dtpTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpTo.KeyPress
    If e.KeyChar = vbCr Then btnShow.Focus()
  End Sub

  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub

  Private Sub grdDoctorName_TKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdDoctorName.TKeyPress
    If e.KeyChar = vbCr Then dtpFrom.Focus()
  End Sub

  Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
    Call ShowData()
  End Sub
#Region "Select Confirm"
  Private Sub dgv1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.GotFocus

  End Sub

  Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
    If e.KeyCode = Keys.Escape Then
      btnShow.Focus()
    ElseIf e.KeyCode = Keys.Enter Then
      ' Marking the key handled stops the grid from moving to the next row before the text box
      ' opens.
      e.Handled = True
      EnterResult()
    End If
  End Sub

  Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick
    EnterResult()
  End Sub
  Private Sub EnterResult()
    If dgv1.RowCount > 0 Then
    Else
      Exit Sub
    End If
    ' Mono finds grid columns by exact name, so the name is spelt as the query's alias.
    If dgv1.CurrentCell.ColumnIndex = dgv1.Columns("Doctor Charges").Index Then
    Else
      Exit Sub
    End If
    If dgv1.CurrentCell Is Nothing Then dgv1.CurrentCell = dgv1.Rows(0).Cells("Doctor Charges")

    Dim x, y As Integer
    dgvRow = dgv1.CurrentRow.Index
    txtCharges.Visible = True
    txtCharges.Size = dgv1.CurrentCell.Size
    ' The cell rectangle is relative to the grid, so the grid's own offset is added. For example,
    ' a cell at 300,44 in a grid placed at 12,60 puts the text box at 312,104.
    x = dgv1.GetCellDisplayRectangle(dgv1.CurrentCell.ColumnIndex, dgv1.CurrentCell.RowIndex, False).Left + dgv1.Left
    y = dgv1.GetCellDisplayRectangle(dgv1.CurrentCell.ColumnIndex, dgv1.CurrentCell.RowIndex, False).Top + dgv1.Top
    txtCharges.Location = New Point(x, y)
    ' A DBNull charge shows as an empty box instead of an error.
    txtCharges.Text = IIf(IsDBNull(dgv1.CurrentCell.Value), "", dgv1.CurrentCell.Value)
    txtCharges.Focus()

  End Sub
  Private Sub txtCharges_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCharges.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' The text lands in the bound cell, and so in the "Doctor" table row that btnSave reads.
      dgv1.Item("Doctor Charges", dgvRow).Value = txtCharges.Text
      txtCharges.Visible = False
      ' On the last row focus returns to Show. Otherwise the simulated Down key moves to the next
      ' row, so Enter can edit it in turn.
      If dgv1.CurrentRow.Index = dgv1.RowCount - 1 Then
        btnShow.Focus()
      Else
        dgv1.Focus()
        SendKeys.Send("{Down}")
      End If
    End If
  End Sub


#End Region

  Private Sub dgv1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgv1.Scroll
    If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then
      ' Keeps dgv2 scrolled level with dgv1 horizontally.
      dgv2.HorizontalScrollingOffset = e.NewValue
    End If
  End Sub

  Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
    If ds.Tables("Doctor").Rows.Count > 0 Then
      For i1 As Integer = 0 To ds.Tables("Doctor").Rows.Count - 1
        ' Dbl converts the cell text. Every listed row is written, whether or not its charge was
        ' edited.
        sql = "Update MstPatient Set DoctorCharge = " & Dbl(ds.Tables("Doctor").Rows(i1).Item("Doctor Charges").ToString) & " Where PatientId=" & ds.Tables("Doctor").Rows(i1).Item("PatientId")
        ExecuteNonQuery(sql)
      Next
      MsgBox("Data Change Successfully ! ! !")
    Else
      MsgBox("Data Not Found ! ! !")
    End If
  End Sub

  Private Sub dgv1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv1.MouseClick
    ' A single click also opens the editor, but only on the Doctor Charges column.
    EnterResult()
  End Sub
End Class
