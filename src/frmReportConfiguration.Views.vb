' Keeps a grid of saved report layouts for the chosen report type and lets the user view or edit
' them. Picking a title row loads its page setup, field rows and group rows from three tables. The
' mode is kept as the text of lblmode ("EDIT" or "VIEW"). Changing that text rearranges the
' panels. In EDIT mode, moving onto a name or title cell places the txtTitle box over that cell
' for typing. Several handlers do nothing until FormLoaded is True, so filling the controls during
' setup does not trigger reloads or renumbering.
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Partial Public Class frmReportConfiguration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scans every title row before adding a new one. The first row with a blank name, or failing
    ''' that a blank title, stops the add and becomes the current cell. The box is placed over that
    ''' cell only in EDIT mode and only when the cell is in the name or title column. In VIEW mode
    ''' the message is shown and the handler exits.
    ''' </summary>
    Private Sub btnAddView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddView.Click
        Dim I, X, Y As Integer
        Dim Rec As Rectangle

        For I = 0 To dgvTitle.Rows.Count - 1
            If dgvTitle.Rows(I).Cells("ReportName").Value = "" Then
                MsgBox("Already Exist Blank Report Name ! ! ! ")

                dgvTitle.CurrentCell = dgvTitle.Rows(I).Cells("ReportName")
                If lblmode.Text = "EDIT" Then
                    If dgvTitle.CurrentCell IsNot Nothing AndAlso _
            (dgvTitle.CurrentCell.ColumnIndex = _
            dgvTitle.CurrentRow.Cells("ReportName").ColumnIndex _
             OrElse dgvTitle.CurrentCell.ColumnIndex = _
             dgvTitle.CurrentRow.Cells("ReportTitle").ColumnIndex) Then
                    Else : Exit Sub
                    End If
                Else : Exit Sub
                End If
                ' The cell rectangle is relative to the grid, so adding the grid's Left and Top
                ' lines the box up with the cell only if txtTitle sits in the same container as
                ' the grid. When the cell is scrolled out of view, the rectangle is empty and the
                ' box lands at the grid's top-left corner.
                Rec = dgvTitle.GetCellDisplayRectangle(dgvTitle.CurrentCell.ColumnIndex, dgvTitle.CurrentCell.RowIndex, False)
                X = Rec.Left + dgvTitle.Left
                Rec = dgvTitle.GetCellDisplayRectangle(dgvTitle.CurrentCell.ColumnIndex, dgvTitle.CurrentCell.RowIndex, False)
                Y = Rec.Top + dgvTitle.Top

                txtTitle.Size = dgvTitle.CurrentCell.Size
                txtTitle.Visible = True
                txtTitle.Text = dgvTitle.CurrentCell.Value
                txtTitle.Location = New Point(X, Y)
                txtTitle.Focus()


                Exit Sub

            ElseIf dgvTitle.Rows(I).Cells("ReportTitle").Value = "" Then
                ' Reached only when the name is filled in but the title is blank. The same overlay
                ' steps run on the ReportTitle cell.
                MsgBox("Enter Report Title ! ! ! ")
                dgvTitle.CurrentCell = dgvTitle.Rows(I).Cells("ReportTitle")
                If lblmode.Text = "EDIT" Then
                    If dgvTitle.CurrentCell IsNot Nothing AndAlso _
            (dgvTitle.CurrentCell.ColumnIndex = _
            dgvTitle.CurrentRow.Cells("ReportName").ColumnIndex _
             OrElse dgvTitle.CurrentCell.ColumnIndex = _
             dgvTitle.CurrentRow.Cells("ReportTitle").ColumnIndex) Then
                    Else : Exit Sub
                    End If
                Else : Exit Sub
                End If
                Rec = dgvTitle.GetCellDisplayRectangle(dgvTitle.CurrentCell.ColumnIndex, dgvTitle.CurrentCell.RowIndex, False)
                X = Rec.Left + dgvTitle.Left
                Rec = dgvTitle.GetCellDisplayRectangle(dgvTitle.CurrentCell.ColumnIndex, dgvTitle.CurrentCell.RowIndex, False)
                Y = Rec.Top + dgvTitle.Top

                txtTitle.Size = dgvTitle.CurrentCell.Size
                txtTitle.Visible = True
                txtTitle.Text = dgvTitle.CurrentCell.Value
                txtTitle.Location = New Point(X, Y)
                txtTitle.Focus()


                Exit Sub
            End If
        Next I

        ' Reached only when no row has a blank name or title, so at most one unfinished row exists
        ' at a time.
        If MsgBox("Are You Sure ! ! ! Want to Add New Report ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            ' The new row gets an id of 0 and an Sr of count+1. For example, with three rows it
            ' gets 4. dgvTitle_RowsAdded then renumbers every row anyway once FormLoaded is True.
            dgvTitle.Rows.Add(0, dgvTitle.Rows.Count + 1, "", "")


            ' Moving the current cell raises SelectionChanged, which reloads page setup and field
            ' grids for id 0. The defaults further down are set afterwards so that the reload
            ' cannot overwrite them.
            dgvTitle.CurrentCell = dgvTitle.Rows(dgvTitle.Rows.Count - 1).Cells("ReportName")
            dgvTitle.CurrentCell.Selected = True


            Rec = dgvTitle.GetCellDisplayRectangle(dgvTitle.CurrentCell.ColumnIndex, dgvTitle.CurrentCell.RowIndex, False)
            X = Rec.Left + dgvTitle.Left
            Rec = dgvTitle.GetCellDisplayRectangle(dgvTitle.CurrentCell.ColumnIndex, dgvTitle.CurrentCell.RowIndex, False)
            Y = Rec.Top + dgvTitle.Top


            txtTitle.Size = dgvTitle.CurrentCell.Size
            txtTitle.Visible = True
            txtTitle.Text = dgvTitle.CurrentCell.Value
            txtTitle.Location = New Point(X, Y)
            txtTitle.Focus()

            cmbPaperSize.SelectedItem = "Letter"
            cmbOrientation.SelectedItem = "Portrait"
            txtLeft.Text = "0.14"
            txtRight.Text = "0.14"
            txtTop.Text = "0.14"
            txtBottom.Text = "0.14"
            dgvReport.Rows.Clear()
            dgvGroup.Rows.Clear()
            dgvGroup.Visible = False

            ' Setting the label raises lblmode_TextChanged, which shows the field and button
            ' panels for editing.
            lblmode.Text = "EDIT"
        End If
    End Sub
    Private Sub cmbOption_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOption.SelectedValueChanged
        FillReport()
    End Sub
    ''' <summary>
    ''' Rebuilds the title grid for the selected report type and the DetailSummary value, ordered by
    ''' Sr. Single quotes are doubled so that both values stay inside their SQL literals.
    ''' </summary>
    Private Sub FillReport()
        If FormLoaded = False Then Exit Sub
        If dgvTitle.Rows.Count > 0 Then dgvTitle.Rows.Clear()
        If dgvReport.Rows.Count > 0 Then dgvReport.Rows.Clear()
        If dgvGroup.Rows.Count > 0 Then dgvGroup.Rows.Clear()
        sql = "Select * from MstReportConfiguration Where ReportType = '" & Convert.ToString(cmbOption.SelectedValue).Replace("'", "''") & "' " & _
            "And DetailSummary='" & Convert.ToString(DetailSummary).Replace("'", "''") & "' " & _
            "Order By Sr "
        dr = ExecuteReader(sql)
        Do While dr.Read = True
            ' Each Add raises RowsAdded, which rewrites Sr as 1..n in query order. For example,
            ' stored Sr values 5 and 10 show as 1 and 2.
            dgvTitle.Rows.Add(dr("CdReportConfiguration"), dr("Sr"), dr("ReportName"), dr("ReportTitle"))
            ' Cells 2 and 3 are the ReportName and ReportTitle positions given by the order of
            ' values passed to Rows.Add above.
            dgvTitle.Rows(dgvTitle.RowCount - 1).Cells(2).ToolTipText = "Enter Here Report Name" & vbCr & _
                "[Mouse Double Click On Edit Button Or Enter On Edit Button]" & vbCr & _
                "Then Mouse Click Report Name"
            dgvTitle.Rows(dgvTitle.RowCount - 1).Cells(3).ToolTipText = "Enter Here Report Title; It will be print in Report as Report Title" & vbCr & _
                "[Mouse Double Click On Edit Button Or Enter On Edit Button]" & vbCr & _
                "Then Mouse Click On Report Title"
        Loop
        dr.Close()
    End Sub
    ''' <summary>
    ''' Places the txtTitle box over the newly current cell, but only in EDIT mode and only for the
    ''' name or title column. AndAlso keeps CurrentRow from being read when no cell is current.
    ''' </summary>
    Private Sub dgvTitle_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTitle.CurrentCellChanged
        Dim X, Y As Integer
        If lblmode.Text = "EDIT" Then
            If dgvTitle.CurrentCell IsNot Nothing AndAlso _
        (dgvTitle.CurrentCell.ColumnIndex = _
        dgvTitle.CurrentRow.Cells("ReportName").ColumnIndex _
         OrElse dgvTitle.CurrentCell.ColumnIndex = _
         dgvTitle.CurrentRow.Cells("ReportTitle").ColumnIndex) Then
            Else : Exit Sub
            End If
        Else : Exit Sub
        End If

        X = dgvTitle.GetCellDisplayRectangle(dgvTitle.CurrentCell.ColumnIndex, dgvTitle.CurrentCell.RowIndex, False).Left + dgvTitle.Left
        Y = dgvTitle.GetCellDisplayRectangle(dgvTitle.CurrentCell.ColumnIndex, dgvTitle.CurrentCell.RowIndex, False).Top + dgvTitle.Top


        txtTitle.Size = dgvTitle.CurrentCell.Size
        txtTitle.Visible = True
        txtTitle.Text = dgvTitle.CurrentCell.Value
        txtTitle.Location = New Point(X, Y)
        txtTitle.Focus()
    End Sub
    ''' <summary>
    ''' Enter is marked handled so that the grid does not move down a row. On the EditReport column,
    ''' a confirmed prompt switches to EDIT and enables Save and Delete; declining leaves the mode
    ''' as it was. Enter on any other column switches to VIEW.
    ''' </summary>
    Private Sub dgvTitle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvTitle.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If dgvTitle.CurrentCell Is Nothing Then Exit Sub

            If dgvTitle.CurrentCell.ColumnIndex = dgvTitle.Columns("EditReport").Index Then
                If MsgBox("Are You Sure ! ! ! Want to Edit Report ! ! ! ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    lblmode.Text = "EDIT"
                    btnSave.Enabled = True
                    btnDelete.Enabled = True
                Else : Exit Sub
                End If

            Else
                lblmode.Text = "VIEW"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Setting Handled in KeyDown does not suppress KeyPress, so this also runs after every Enter
    ''' and moves focus to the From date.
    ''' </summary>
    Private Sub dgvTitle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvTitle.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            dtpFrom.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Behaves like Enter on the EditReport column, except that double-clicking any other column
    ''' leaves the mode unchanged.
    ''' </summary>
    Private Sub dgvTitle_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvTitle.MouseDoubleClick
        If dgvTitle.CurrentCell Is Nothing Then Exit Sub

        If dgvTitle.CurrentCell.ColumnIndex = dgvTitle.Columns("EditReport").Index Then
            If MsgBox("Are You Sure ! ! ! Want to Edit Report ! ! ! ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                lblmode.Text = "EDIT"
                btnSave.Enabled = True
                btnDelete.Enabled = True
            Else : Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Renumbers Sr as 1..n over the whole grid on every add, so the numbers always follow row
    ''' order.
    ''' </summary>
    Private Sub dgvTitle_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles _
        dgvTitle.RowsAdded
        If FormLoaded = True Then
            Dim I As Integer
            For I = 0 To dgvTitle.Rows.Count - 1
                dgvTitle.Rows(I).Cells("Sr").Value = I + 1
            Next I
        End If
    End Sub
    ''' <summary>
    ''' Closes gaps after a removal. For example, deleting row 2 of 4 leaves rows numbered 1, 2, 3.
    ''' </summary>
    Private Sub dgvTitle_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles _
        dgvTitle.RowsRemoved
        If FormLoaded = True Then
            Dim I As Integer
            For I = 0 To dgvTitle.Rows.Count - 1
                dgvTitle.Rows(I).Cells("Sr").Value = I + 1
            Next I

        End If
    End Sub
    ''' <summary>
    ''' Repaints every row whenever any row's state changes. Ids below 200000 get a light yellow
    ''' background and the rest white; an id of 150 turns yellow, 200000 stays white.
    ''' </summary>
    Private Sub dgvTitle_RowStateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowStateChangedEventArgs) Handles dgvTitle.RowStateChanged
        Dim I As Integer
        For I = 0 To dgvTitle.RowCount - 1
            If Val(dgvTitle.Rows(I).Cells("CdReportConfiguration").Value) < 200000 Then
                dgvTitle.Rows(I).DefaultCellStyle.BackColor = Color.LightYellow
            Else
                dgvTitle.Rows(I).DefaultCellStyle.BackColor = Color.White
            End If
        Next I

    End Sub
    ''' <summary>
    ''' Stores the current row's id in CdReportConfiguration, clears both field grids, hides the
    ''' group grid, then refills them from three tables keyed by that id.
    ''' </summary>
    Private Sub dgvTitle_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTitle.SelectionChanged
        ' Mono clears the selection while the closing form disposes its grids, and the field grids
        ' are gone by then.
        If FormLoaded = False OrElse Disposing Then Exit Sub
        If dgvTitle.CurrentCell Is Nothing OrElse _
            dgvTitle.CurrentRow.Index < 0 Then Exit Sub

        CdReportConfiguration = dgvTitle.CurrentRow.Cells("CdReportConfiguration").Value
        If dgvReport.Rows.Count > 0 Then dgvReport.Rows.Clear()
        If dgvGroup.Rows.Count > 0 Then dgvGroup.Rows.Clear()
        dgvGroup.Visible = False


        ' Val turns the id cell into a number for the SQL text. A new row's id of 0 matches no
        ' stored configuration, so the grids stay empty.
        sql = "Select * From MstReportConfiguration Where CdReportConfiguration = " & Val(dgvTitle.CurrentRow.Cells("CdReportConfiguration").Value)
        rd = ExecuteReader(sql)
        Do While rd.Read = True
            cmbPaperSize.SelectedItem = rd("PaperSize").ToString
            txtLeft.Text = rd("MLeft").ToString
            txtRight.Text = rd("MRight").ToString
            txtTop.Text = rd("MTop").ToString
            txtBottom.Text = rd("MBottom")
            ' NumericUpDown throws ArgumentOutOfRangeException if a stored width or height lies
            ' outside the control's Minimum and Maximum.
            nudWidth.Value = rd("Width")
            nudHeight.Value = rd("Height")
            ' Only "P" maps to Portrait; any other stored value shows as Landscape.
            If rd("Orientation") = "P" Then
                cmbOrientation.SelectedItem = "Portrait"
            Else : cmbOrientation.SelectedItem = "Landscape"
            End If
        Loop
        rd.Close()
        sql = "Select * From MstReportConfigurationSub Where CdReportConfiguration = " & Val(dgvTitle.CurrentRow.Cells("CdReportConfiguration").Value)
        rd = ExecuteReader(sql)

        ' The checkbox is cleared and disabled before reading. It is re-enabled only if a loaded
        ' field row has the name StaffExpenses.
        chkStaffExpenses.Checked = False
        chkStaffExpenses.Enabled = False
        Do While rd.Read = True
            ' Rows whose Temp is "Y" are skipped. IsDBNull is tested first because comparing
            ' DBNull with a string would throw.
            If Not IsDBNull(rd("Temp")) AndAlso rd("Temp") = "Y" Then
            Else
                dgvReport.Rows.Add(rd("CdReportConfiguration"), rd("Sr"), rd("TableName"), rd("TableShortName"), _
                                   rd("FieldName"), rd("Description"), rd("DataType"), rd("Length"), rd("Deci"), _
                                   rd("Format"), rd("Alignment"), rd("GroupOrder"), rd("GroupTotal"), _
                                   rd("LastTotal"), rd("Repeat"), rd("GroupBreak"), rd("Visible"))
                ' The tooltip on Sr shows the source column as Table.Field, taken from the cells
                ' just added.
                dgvReport.Rows(dgvReport.RowCount - 1).Cells("Sr").ToolTipText = _
                    dgvReport.Rows(dgvReport.RowCount - 1).Cells("RTableName").Value & "." & dgvReport.Rows(dgvReport.RowCount - 1).Cells("RFieldName").Value
                If rd("FieldName") = "StaffExpenses" Then
                    chkStaffExpenses.Checked = True
                    chkStaffExpenses.Enabled = True
                End If
            End If
        Loop
        rd.Close()

        sql = "Select * From MstReportConfigurationGroup Where CdReportConfiguration = " & Val(dgvTitle.CurrentRow.Cells("CdReportConfiguration").Value)
        rd = ExecuteReader(sql)
        Do While rd.Read = True
            If Not IsDBNull(rd("Temp")) AndAlso rd("Temp") = "Y" Then
            Else
                ' Group rows always get "0" for length and the literal "Format" in the column
                ' after Visible, followed by the stored font and header/footer text values.
                dgvGroup.Rows.Add(rd("CdReportConfiguration"), rd("Sr"), rd("TableName"), rd("TableShortName"), _
                                   rd("FieldName"), rd("Description"), rd("DataType"), "0", rd("Deci"), _
                                   rd("Format"), rd("Alignment"), rd("GroupOrder"), rd("GroupTotal"), _
                                   rd("LastTotal"), rd("Repeat"), rd("GroupBreak"), rd("Visible"), _
                                   "Format", rd("FName"), rd("FSize"), rd("FStyle"), rd("FUnderLine"), _
                                   rd("FItalic"), rd("FColor"), rd("P1HeaderDescription"), rd("P2HeaderDescription"), _
                                   rd("S1HeaderDescription"), rd("S2HeaderDescription"), rd("P1FooterDescription"), _
                                   rd("P2FooterDescription"), rd("S1FooterDescription"), rd("S2FooterDescription"))
                dgvGroup.Rows(dgvGroup.RowCount - 1).Cells("Sr").ToolTipText = _
                    dgvGroup.Rows(dgvGroup.RowCount - 1).Cells("GTableName").Value & "." & dgvGroup.Rows(dgvGroup.RowCount - 1).Cells("GFieldName").Value
            End If
        Loop
        rd.Close()
        ' Called once the page setup controls have been refilled from the first query.
        PageSize()
    End Sub
    ''' <summary>
    ''' Switches the layout between viewing and editing. Runs on every change of the mode label once
    ''' the form is loaded.
    ''' </summary>
    Private Sub lblmode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblmode.TextChanged
        If Not FormLoaded Then Exit Sub
        If lblmode.Text = "VIEW" Then
            dgvTitle.ReadOnly = True

            dgvReport.ReadOnly = True
            pnlFields.Visible = False
            pnlButton.Visible = False
            btnSaveNew.Visible = False
            pnlShow.Visible = True
            pnlPageSetup.Enabled = False
            pnlUpDown.Visible = False
            btnGroup.Visible = False
            dgvGroup.Visible = False


            ' With the field panel hidden, the collection panel is enlarged and moved into its
            ' place.
            pnlCollection.Size = New Size(715, 438)
            pnlCollection.Location = pnlFields.Location

            ' The form's Tag picks which filters appear. CLR adds the due-amount check, CMR adds
            ' the commission group, and PTR shows only the doctor filter. Any other Tag shows no
            ' extra filters.
            If Me.Tag = "CLR" Then
                ' The range is the whole previous month. DateSerial with day 0 gives the last day
                ' of the month before the one named. For example, any day in March gives February
                ' 1 through the last day of February.
                dtpFrom.Value = DateAdd(DateInterval.Month, -1, DateSerial(Year(Date.Today), Month(Date.Today), 1))
                dtpTo.Value = DateAdd(DateInterval.Month, 0, DateSerial(Year(Date.Today), Month(Date.Today), 0))
                chkDueAmount.Visible = True
                chkDueAmount.Location = New Point(136, 69)
                lblDoctorName.Visible = True
                comDoctorName.Visible = True
                grdDoctorName.Visible = True
                pnlCollection.Show()

            ElseIf Me.Tag = "CMR" Then
                dtpFrom.Value = DateAdd(DateInterval.Month, -1, DateSerial(Year(Date.Today), Month(Date.Today), 1))
                dtpTo.Value = DateAdd(DateInterval.Month, 0, DateSerial(Year(Date.Today), Month(Date.Today), 0))
                lblDoctorName.Visible = True
                comDoctorName.Visible = True
                grdDoctorName.Visible = True
                grpCommission.Visible = True
                grpCommission.Location = New Point(136, 69)
                pnlCollection.Show()
            ElseIf Me.Tag = "PTR" Then
                dtpFrom.Value = DateAdd(DateInterval.Month, -1, DateSerial(Year(Date.Today), Month(Date.Today), 1))
                dtpTo.Value = DateAdd(DateInterval.Month, 0, DateSerial(Year(Date.Today), Month(Date.Today), 0))
                lblDoctorName.Visible = True
                comDoctorName.Visible = True
                grdDoctorName.Visible = True
                pnlCollection.Show()

            End If
        Else

            ' The title grid stays read-only in EDIT mode as well. Names and titles are typed into
            ' the txtTitle box placed over the cell instead.
            dgvTitle.ReadOnly = True

            pnlFields.Visible = True
            pnlButton.Visible = True
            btnSaveNew.Visible = True
            pnlShow.Visible = False
            pnlPageSetup.Enabled = True
            pnlUpDown.Visible = True
            ' Hidden here so that the filter panel from VIEW mode does not cover the field editor.
            pnlCollection.Visible = False
            btnGroup.Visible = True
        End If

    End Sub
End Class
