' Event handlers behind a report-layout configuration form. Several handlers edit grid rows
' through overlay editors that write back to the grid's current cell when they lose focus, while
' paper-size and margin changes re-run the width check in PageSize. The Enter key moves focus
' along a fixed chain of input controls. Exporting turns the selected report's rows from three
' configuration tables into VB-style script text in an .acs file, and the import panel collects a
' numeric range for ImportReport. The shared DetailSummary flag ("DTL" or "SMR") is set by the
' detail radio button and read later by the import.
Imports System.IO
Partial Public Class frmReportConfiguration
    Inherits System.Windows.Forms.Form

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' CheckedChanged fires both when rdbDetail is checked and when picking the other radio button
    ''' unchecks it, so DetailSummary always follows the radio state. FillReport runs after the flag
    ''' is updated, so it sees the new value.
    ''' </summary>
    Private Sub rdbDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbDetail.CheckedChanged
        If rdbDetail.Checked = True Then
            DetailSummary = "DTL"
        Else
            DetailSummary = "SMR"
        End If
        FillReport()
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' RemoveReport runs only on Yes, but the mode label returns to VIEW whatever the answer.
        ' The prompt joins Sr and ReportName from the current row, e.g. "3.Sales".
        If MsgBox("Are You Sure ! ! ! Want to Delete Report ? " & vbCr & dgvTitle.CurrentRow.Cells("Sr").Value & "." & dgvTitle.CurrentRow.Cells("ReportName").Value, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then RemoveReport()
        lblmode.Text = "VIEW"
    End Sub
    Private Sub txtTitle_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTitle.KeyPress
        ' Enter commits the text to the current title cell. From column 2 it moves to column 3 of
        ' the same row; from any other column it hands focus to dgvPatient.
        If e.KeyChar = Chr(13) Then
            dgvTitle.CurrentCell.Value = txtTitle.Text
            If dgvTitle.CurrentCell.ColumnIndex = 2 Then
                dgvTitle.CurrentCell = dgvTitle(dgvTitle.CurrentCell.ColumnIndex + 1, dgvTitle.CurrentRow.Index)
            Else
                dgvPatient.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each Leave handler below copies its editor's text into its grid's current cell and then
    ''' hides the editor. The current cell must still be the one being edited when focus leaves, or
    ''' the value lands elsewhere.
    ''' </summary>
    Private Sub txtTitle_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.Leave
        dgvTitle.CurrentCell.Value = txtTitle.Text
        txtTitle.Visible = False
    End Sub
    Private Sub txtReport_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReport.Leave
        dgvReport.CurrentCell.Value = txtReport.Text
        txtReport.Visible = False
    End Sub
    Private Sub cmbReport_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbReport.Leave
        dgvReport.CurrentCell.Value = cmbReport.Text
        cmbReport.Visible = False
    End Sub
    Private Sub txtGroup_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGroup.Leave
        dgvGroup.CurrentCell.Value = txtGroup.Text
        txtGroup.Visible = False
    End Sub
    Private Sub cmbGroup_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroup.Leave
        dgvGroup.CurrentCell.Value = cmbGroup.Text
        cmbGroup.Visible = False
    End Sub
    ''' <summary>
    ''' Named sizes are fixed inch values with both spinners locked, and Custom unlocks them
    ''' starting at 8.5 x 11. An item matching no case leaves both spinners disabled with their old
    ''' values. Setting Value raises ValueChanged, which re-runs PageSize.
    ''' </summary>
    Private Sub cmbPaperSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaperSize.SelectedIndexChanged
        nudWidth.Enabled = False
        nudHeight.Enabled = False
        Select Case cmbPaperSize.SelectedItem
            Case "Letter"
                nudWidth.Value = 8.5
                nudHeight.Value = 11
            Case "Legal"
                nudWidth.Value = 8.5
                nudHeight.Value = 14
            Case "A4"
                nudWidth.Value = 8.27
                nudHeight.Value = 11.69
            Case "A5"
                nudWidth.Value = 5.83
                nudHeight.Value = 8.27
            Case "A6"
                nudWidth.Value = 4.13
                nudHeight.Value = 5.83
            Case "Custom"
                nudWidth.Enabled = True
                nudHeight.Enabled = True
                nudWidth.Value = 8.5
                nudHeight.Value = 11
        End Select
    End Sub
    Private Sub btnPageSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Adds the left and right margins to every row's RLength and shows the total in txtSize. The
    ''' total is checked against the width in Portrait and against the height in any other
    ''' orientation. Example: margins 0.5 + 0.5 with rows 2 and 3 give 6, which exceeds A5 portrait
    ''' width 5.83, so nudWidth turns red. Top and bottom margins trigger the check but are not
    ''' summed.
    ''' </summary>
    Private Sub PageSize()
        Dim mSize As String = ""
        Dim TSize As Decimal = 0
        TSize = Dbl(txtLeft.Text) + Dbl(txtRight.Text)
        For i As Integer = 0 To dgvReport.RowCount - 1
            TSize = TSize + Dbl(dgvReport.Rows(i).Cells("RLength").Value.ToString.Trim)
        Next
        txtSize.Text = TSize
        ' Both colours are reset first so a red mark clears once the layout fits again.
        nudWidth.BackColor = Color.White
        nudHeight.BackColor = Color.White
        If cmbOrientation.SelectedItem = "Portrait" Then
            If nudWidth.Value < TSize Then nudWidth.BackColor = Color.Red
        Else
            If nudHeight.Value < TSize Then nudHeight.BackColor = Color.Red
        End If
    End Sub
    Private Sub txtLeft_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLeft.TextChanged, txtTop.TextChanged, txtBottom.TextChanged, txtRight.TextChanged, nudWidth.ValueChanged, nudHeight.ValueChanged
        Call PageSize()
    End Sub
    Private Sub cmbOrientation_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrientation.SelectedIndexChanged
        Call PageSize()
    End Sub
    ''' <summary>
    ''' The group grid is placed exactly over the report grid, taking its size and position.
    ''' </summary>
    Private Sub btnGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGroup.Click
        dgvGroup.Visible = True
        dgvGroup.Size = dgvReport.Size
        dgvGroup.Location = dgvReport.Location
    End Sub
    ''' <summary>
    ''' Clicking the GFormat1 column opens the font dialog preset from the row's font cells and
    ''' writes the choice back on OK.
    ''' </summary>
    Private Sub dgvGroup_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvGroup.MouseClick
        Dim mFont As Decimal
        If dgvGroup.CurrentCell Is Nothing Then Exit Sub
        If dgvGroup.CurrentCell.ColumnIndex = dgvGroup.Columns("GFormat1").Index Then
            ' From here any failing statement is skipped and the next one runs, so a bad font
            ' name, size or colour does not stop the dialog.
            On Error Resume Next
            With dgvGroup.CurrentRow
                ' An empty colour cell falls back to black.
                If .Cells("GFColor").Value = "" Then
                    txtColor.BackColor = System.Drawing.ColorTranslator.FromHtml("#000000")
                Else
                    txtColor.BackColor = ColorTranslator.FromHtml(.Cells("GFColor").Value)
                End If

                dlgFont.ShowColor = True
                dlgFont.Font = New Font(.Cells("GFName").Value.ToString, 8.75F)
                mFont = Dbl(dgvGroup.CurrentRow.Cells("GFSize").Value.ToString)
                dlgFont.Font = New Font(dlgFont.Font.Name, Dbl(.Cells("GFSize").Value.ToString))
                ' The base font is regular, so each Xor adds the style whose cell holds "Y".
                If .Cells("GFStyle").Value.ToString = "Y" Then dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Bold)
                If .Cells("GFUnderLine").Value.ToString = "Y" Then dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Underline)
                If .Cells("GFItalic").Value.ToString = "Y" Then dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Italic)
                dlgFont.Color = txtColor.BackColor
                If dlgFont.ShowDialog = Windows.Forms.DialogResult.OK Then
                    .Cells("GFName").Value = dlgFont.Font.Name
                    .Cells("GFSize").Value = dlgFont.Font.Size
                    If dlgFont.Font.Bold = True Then .Cells("GFStyle").Value = "Y" Else .Cells("GFStyle").Value = "N"
                    If dlgFont.Font.Underline = True Then .Cells("GFUnderLine").Value = "Y" Else .Cells("GFUnderLine").Value = "N"
                    If dlgFont.Font.Italic = True Then .Cells("GFItalic").Value = "Y" Else .Cells("GFItalic").Value = "N"
                    Me.txtColor.BackColor = dlgFont.Color
                    ' ToArgb formatted as eight hex digits gives AARRGGBB, and Substring(2, 6)
                    ' drops the alpha pair. Opaque red FFFF0000 is stored as "#FF0000".
                    .Cells("GFColor").Value = "#" + (txtColor.BackColor.ToArgb().ToString("X8").Substring(2, 6))
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Owner-draws the tooltip as two vertical gradients meeting near the middle, then centres the
    ''' text on them. Integer variables take the rounded result of "/" division.
    ''' </summary>
    Private Sub ToolTip1_Draw(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ToolTipDranonor.Draw
        Label1.Text = "Drawing"
        Dim YWid As Integer = e.Bounds.Width
        Dim YHi As Integer = e.Bounds.Height
        Dim YWid2 As Integer = e.Bounds.Width / 2
        Dim YHi2 As Integer = e.Bounds.Height / 2
        Dim rect As Rectangle = New Rectangle(0, 0, YWid, YHi2)
        Dim upperBrush As System.Drawing.Drawing2D.LinearGradientBrush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, Color.LightCyan, Color.LightBlue, Drawing2D.LinearGradientMode.Vertical)
        ' The lower rectangle starts 2 pixels above the midpoint so the halves overlap. The upper
        ' brush is painted last, so it wins in the overlap.
        rect = New Rectangle(0, YHi2 - 2, YWid, YHi - 2)
        Dim lowerBrush As System.Drawing.Drawing2D.LinearGradientBrush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, Color.LightBlue, Color.LightCyan, Drawing2D.LinearGradientMode.Vertical)
        e.Graphics.FillRectangle(lowerBrush, lowerBrush.Rectangle)
        e.Graphics.FillRectangle(upperBrush, upperBrush.Rectangle)
        lowerBrush.Dispose()
        upperBrush.Dispose()
        Dim s As String = e.ToolTipText
        ' An empty tip gets only the background.
        If s.Length > 0 Then
            Dim tipFont As Font = New Font("Dranonor", 9.0F, _
            FontStyle.Italic)
            Dim strFmt As StringFormat = New StringFormat()
            ' A single character range spanning the whole string gives one region, whose bounds
            ' are the measured text size.
            strFmt.SetMeasurableCharacterRanges( _
            New CharacterRange() _
            {New CharacterRange(0, s.Length)})
            Dim regions() As Region = _
            e.Graphics.MeasureCharacterRanges(
            s, tipFont, e.Bounds, strFmt)
            Dim rectF As RectangleF = _
            regions(0).GetBounds(e.Graphics)
            Dim XWid As Integer = e.Bounds.Width
            Dim YHt As Integer = e.Bounds.Height
            ' The text is centred by subtracting half the measured size from the centre, nudged 3
            ' px left and 1 px up. Bounds of 100x20 with text measuring 60x14 give XPos 50-3-30 =
            ' 17 and YPos 10-1-7 = 2.
            Dim XPos As Integer = CInt(XWid / 2) - 3
            XPos -= CInt(rectF.Width / 2)
            Dim YPos As Integer = CInt(YHt / 2) - 1
            YPos -= CInt(rectF.Height / 2)
            e.Graphics.DrawString(s, tipFont, System.Drawing.Brushes.Black, XPos, YPos, strFmt)
            strFmt.Dispose()
            tipFont.Dispose()
        End If
    End Sub

    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTipDranonor.Popup
    End Sub

    Private Sub dtpFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpFrom.KeyPress
        If e.KeyChar = Chr(13) Then dtpTo.Focus()
    End Sub

    Private Sub dtpTo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpTo.KeyPress
        If e.KeyChar = Chr(13) Then grdDoctorName.TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' The next stop depends on the form's Tag: CLR goes to chkDueAmount, CMR to rdbTotalCharge and
    ''' PTR to btnShow, and any other Tag leaves focus where it is. No key test is made here.
    ''' </summary>
    Private Sub grdDoctorName_TKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdDoctorName.TKeyPress
        If Me.Tag = "CLR" Then
            chkDueAmount.Focus()
        ElseIf Me.Tag = "CMR" Then
            rdbTotalCharge.Focus()
        ElseIf Me.Tag = "PTR" Then
            btnShow.Focus()
        End If
    End Sub

    Private Sub chkDueAmount_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkDueAmount.KeyPress
        If e.KeyChar = Chr(13) Then btnShow.Focus()
    End Sub

    Private Sub rdbTotalCharge_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rdbTotalCharge.KeyPress, rdbTotalProfit.KeyPress
        If e.KeyChar = Chr(13) Then txtPercentage.Focus()
    End Sub

    Private Sub chkDoctorCharge_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkDoctorCharge.KeyPress
        If e.KeyChar = Chr(13) Then btnShow.Focus()
    End Sub

    Private Sub txtPercentage_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPercentage.KeyPress
        If e.KeyChar = Chr(13) Then chkDoctorCharge.Focus()
    End Sub

    Private Sub rdbDetail_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rdbDetail.KeyPress, rdbSummary.KeyPress
        If e.KeyChar = Chr(13) Then dgvTitle.Focus()
    End Sub
    ''' <summary>
    ''' Writes the CreateQry result for MstRegistry into Reports\Export\MstRegistry.sql under the
    ''' startup folder. The folder is created only when missing, and an existing file is
    ''' overwritten.
    ''' </summary>
    Private Sub ExpQry()
        Dim fs As StreamWriter
        Dim FilePath As String = Application.StartupPath & "\Reports\Export"
        Dim FileName As String = "MstRegistry.sql"
        If Directory.Exists(FilePath) Then
        Else
            Directory.CreateDirectory(FilePath)
        End If
        Dim FName As String = FilePath & "\" & FileName
        fs = New StreamWriter(FName)
        fs.WriteLine(CreateQry("Select * From MstRegistry"))
        fs.Close()
        MsgBox("Report Exported Successfully")
    End Sub
    ''' <summary>
    ''' Builds a script that bumps a CdReportConfiguration counter, adds a description comment and
    ''' inserts this report's rows from three tables only when the new ID is unused. It then appends
    ''' RFormat to the comma list in Imp.
    ''' </summary>
    Private Sub ExportReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportReport.Click


        Dim ReportDescription As String = ""
        ReportDescription = "'Report Description : - " & cmbOption.Text
        ' The file name and every ExportQry call read the current title row, so nothing happens
        ' without one.
        If dgvTitle.CurrentCell Is Nothing Then Exit Sub
        Dim DtSummary As String = "SMR"
        If rdbDetail.Checked = True Then
            DtSummary = "DTL"
            ReportDescription = ReportDescription & " - Detail "
        Else
            DtSummary = "SMR"
            ReportDescription = ReportDescription & " - Summary "
        End If
        ReportDescription = ReportDescription & " ( " & cmbOption.SelectedValue & " ) - ( " & DtSummary & " )"
        Dim str As String = "CdReportConfiguration = CdReportConfiguration + 1"
        str = str + vbCrLf + ReportDescription
        str = str + vbCrLf + "If  RFormat =   Then"
        str = str + vbCrLf + "sql = ""Select Top 1 CdReportConfiguration From MstReportConfiguration Where CdReportConfiguration = "" & CdReportConfiguration "
        str = str + vbCrLf + "If IsDBNull(ExecuteScalar(sql)) OrElse ExecuteScalar(sql) Is Nothing OrElse ExecuteScalar(sql)=0 Then"
        str = str + vbCrLf + ExportQry("MstReportConfiguration")

        str = str + vbCrLf + ExportQry("MstReportConfigurationSub")
        str = str + vbCrLf + ExportQry("MstReportConfigurationGroup")
        str = str + vbCrLf + "If Imp = """" Then"
        str = str + vbCrLf & "Imp = RFormat.ToString"
        str = str + vbCrLf + "Else"
        str = str + vbCrLf & "Imp = Imp & "","" & RFormat.ToString"
        str = str + vbCrLf + "End If"
        str = str + vbCrLf + "End If"
        str = str + vbCrLf + "End If"
        Dim FilePath As String = Application.StartupPath & "\Reports\Export"
        ' The name is the option value, then DTL or SMR, then the report ID. For example, value 5,
        ' DTL and ID 12 give "5DTL12.acs".
        Dim FileName As String = cmbOption.SelectedValue & DtSummary.Trim & dgvTitle.CurrentRow.Cells("CdReportConfiguration").Value & ".acs"
        If Directory.Exists(FilePath) Then
        Else
            Directory.CreateDirectory(FilePath)
        End If
        Dim FName As String = FilePath & "\" & FileName
        Dim fs As StreamWriter = New StreamWriter(FName)
        fs.WriteLine(str)
        fs.Close()
        MsgBox("Report Exported Successfully")

    End Sub
    ''' <summary>
    ''' Loads this report's rows from TblName and returns one Insert string plus an ExecuteNonQuery
    ''' line per row. It overwrites the shared sql and adp fields. With zero rows the array is empty
    ''' and an empty string is returned.
    ''' </summary>
    Private Function ExportQry(ByVal TblName As String) As String
        sql = "Select * from " & TblName & " Where CdReportConfiguration=" & dgvTitle.CurrentRow.Cells("CdReportConfiguration").Value
        adp = DataAdapter(sql)
        Dim DS As DataSet
        DS = New DataSet("dsExport")
        DS.Clear()
        adp.Fill(DS, "dtExport")
        Dim SField As String = ""
        Dim SData As String = ""
        Dim SFields As String = ""
        ' Holds one value list per row, built column by column in the same order as SFields.
        Dim ASFields(DS.Tables("dtExport").Rows.Count - 1) As String
        Dim Datatype As String
        For i As Integer = 0 To DS.Tables("dtExport").Columns.Count - 1
            SField = DS.Tables("dtExport").Columns(i).ColumnName
            Datatype = DS.Tables("dtExport").Columns(i).DataType.Name
            ' AutoNo is left out of both the column list and the values.
            If SField = "AutoNo" Then Continue For
            If SFields = "" Then SFields = SField Else SFields &= "," & SField
            For j As Integer = 0 To DS.Tables("dtExport").Rows.Count - 1
                SData = DS.Tables("dtExport").Rows(j).Item(SField).ToString
                ' Double quotes are doubled because each value ends up inside a quoted string in
                ' the generated script.
                SData = SData.Replace("""", """""")
                ' This closes the script's string literal and splices in its CdReportConfiguration
                ' variable, so imported rows take the newly assigned ID instead of the exported
                ' one.
                If SField = "CdReportConfiguration" Then SData = """ & CdReportConfiguration & """
                Select Case Datatype
                    ' Numeric columns go in unquoted, with empty values becoming NULL. All other
                    ' columns are single-quoted with any ' doubled, so 5 and ab'c become
                    ' "5,'ab''c'".
                    Case "Byte", "Decimal", "Double", "Int16", "Int32", "Int64", "Single"
                        If SData = "" Then SData = "NULL"
                        If ASFields(j) = "" Then ASFields(j) = SData Else ASFields(j) &= "," & SData
                    Case Else
                        If ASFields(j) = "" Then ASFields(j) = "'" & SData.Replace("'", "''") & "'" Else ASFields(j) &= ",'" & SData.Replace("'", "''") & "'"
                End Select
            Next
        Next
        ExportQry = ""
        Dim ExportQry1 As String = ""
        For i As Integer = 0 To ASFields.Length - 1
            ExportQry1 = "Sql=""Insert Into " & TblName & " (" & SFields & ") Values(" & ASFields(i) & ")"""
            If ExportQry = "" Then
                ExportQry = ExportQry1
                ExportQry = ExportQry & vbCrLf & "ExecuteNonQuery(sql)"
            Else
                ExportQry = ExportQry & vbCrLf & ExportQry1
                ExportQry = ExportQry & vbCrLf & "ExecuteNonQuery(sql)"
            End If
        Next
    End Function
    Private Sub ImportReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportReportToolStripMenuItem.Click
        ' Opens the import panel with a caption built from the option and the detail/summary
        ' choice, and a range defaulting to 1 to 1.
        lblFormatFrom.Text = " Import " + cmbOption.Text.ToString.Trim
        If rdbDetail.Checked Then
            lblFormatFrom.Text = lblFormatFrom.Text + " Detail From :- "
        Else
            lblFormatFrom.Text = lblFormatFrom.Text + " Summary From :- "
        End If

        txtFrom.Text = "1"
        txtTo.Text = "1"
        pnlImport.Visible = True
        txtFrom.Focus()
    End Sub
    Private Sub txtTo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTo.KeyPress
        ' The typed key is replaced by the character code onlynumber returns for it.
        e.KeyChar = Chr(onlynumber(Asc(e.KeyChar), sender))
        If e.KeyChar = Chr(13) Then btnOk.Focus()
    End Sub
    Private Sub txtTo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTo.Validating
        If CInt(Val(txtTo.Text)) < CInt(Val(txtFrom.Text)) Then MsgBox("Check Range") : txtTo.Focus() : Exit Sub
    End Sub

    Private Sub txtFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFrom.KeyPress
        e.KeyChar = Chr(onlynumber(Asc(e.KeyChar), sender))
        If e.KeyChar = Chr(13) Then
            ' On Enter, a To value below From is raised to match it, so From 5 and To 3 become 5
            ' to 5.
            If CInt(Val(txtTo.Text)) < CInt(Val(txtFrom.Text)) Then txtTo.Text = txtFrom.Text
            txtTo.Focus()
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        pnlImport.Visible = False
        ' Passes the selected option value, the DetailSummary flag kept by
        ' rdbDetail_CheckedChanged, and the range as Val results.
        ImportReport(cmbOption.SelectedValue, DetailSummary, Val(txtFrom.Text), Val(txtTo.Text))
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        pnlImport.Visible = False
    End Sub

    Private Sub grdDoctorName_TTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDoctorName.TTextChanged
        ' On every change to the doctor name, the doctor's Commission is looked up and shown in
        ' txtPercentage. The percentage is left unchanged when the query returns Nothing.
        sql = "Select Top 1 Commission From MstDoctor Where DoctorName='" & grdDoctorName.TextBox1.Text.Replace("'", "''") & "'"
        Dim ComPer As Object = ExecuteScalar(sql)
        If ComPer IsNot Nothing Then txtPercentage.Text = ExecuteScalar(sql)
    End Sub
End Class
