Partial Public Class frmReportConfiguration
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles both save buttons. It checks every title row, then rewrites the selected report's
    ''' header, field rows and group rows under one key, writes back the order of all title rows,
    ''' and finally deletes the report's .rdlc file. A button whose Tag is SAVENEW always saves
    ''' under a fresh key.
    ''' </summary>
    Private Sub btnsave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click, btnSaveNew.Click

        Dim InGridNes, I, T1X, T1Y, T2X, T2Y As Integer
        Dim LogoDirectory, DestinationFile As String
        Dim GrpBres As String
        Dim GrpBreak As String
        Dim GFColor As String
        Dim GrpBreakFee As Boolean


        ' Rows are checked in grid order and the first gap stops the save. Within a row the name
        ' is checked before the title, so a row missing both reports the name first.
        For InGridNes = 0 To dgvTitle.Rows.Count - 1
            If dgvTitle.Rows(InGridNes).Cells("ReportName").Value = "" Then
                MsgBox("Enter Report Name ! ! ! ")
                dgvTitle.CurrentCell = dgvTitle.Rows(InGridNes).Cells("ReportName")
                ' The text box is placed over the offending cell. The cell rectangle is offset by
                ' the grid's own position, the same way CellEditor places its editors, so the user
                ' can type the missing value straight away.
                T1X = dgvTitle.GetCellDisplayRectangle(dgvTitle.CurrentCell.ColumnIndex, dgvTitle.CurrentCell.RowIndex, False).Left + dgvTitle.Left
                T1Y = dgvTitle.GetCellDisplayRectangle(dgvTitle.CurrentCell.ColumnIndex, dgvTitle.CurrentCell.RowIndex, False).Top + dgvTitle.Top
                txtTitle.Size = dgvTitle.CurrentCell.Size
                txtTitle.Visible = True
                txtTitle.Text = dgvTitle.CurrentCell.Value
                txtTitle.Location = New System.Drawing.Point(T1X, T1Y)
                txtTitle.Focus()
                Exit Sub
            End If
            ' Same handling as for the name, but for the title column. The text box is moved onto
            ' that cell instead.
            If dgvTitle.Rows(InGridNes).Cells("ReportTitle").Value = "" Then
                MsgBox("Enter Report Title ! ! ! ")
                dgvTitle.CurrentCell = dgvTitle.Rows(InGridNes).Cells("ReportTitle")
                T2X = dgvTitle.GetCellDisplayRectangle(dgvTitle.CurrentCell.ColumnIndex, dgvTitle.CurrentCell.RowIndex, False).Left + dgvTitle.Left
                T2Y = dgvTitle.GetCellDisplayRectangle(dgvTitle.CurrentCell.ColumnIndex, dgvTitle.CurrentCell.RowIndex, False).Top + dgvTitle.Top
                txtTitle.Size = dgvTitle.CurrentCell.Size
                txtTitle.Visible = True
                txtTitle.Text = dgvTitle.CurrentCell.Value
                txtTitle.Location = New System.Drawing.Point(T2X, T2Y)
                txtTitle.Focus()
                Exit Sub
            End If
        Next

        ' A report needs at least one field. Focus goes to the patient field list so one can be
        ' picked from there.
        If dgvReport.Rows.Count <= 0 Then
            MsgBox("Report Field Not Found ! ! ! ")
            dgvPatient.Focus()
            Exit Sub
        End If

        ' With no selected title row nothing is written, and the message in the Else branch is
        ' shown instead.
        If dgvTitle.CurrentCell IsNot Nothing Then
            ' The shared CdReportConfiguration is overwritten with the selected row's key.
            ' RemoveReport later deletes by this same shared value, so it follows whichever report
            ' was saved last.
            CdReportConfiguration = dgvTitle.CurrentRow.Cells("CdReportConfiguration").Value

            ' A key below 10 in the row, or the Save New button, makes a new key come from Get_Id.
            ' If Get_Id returns 57, the check below lifts it to 100057. A result of 200000 or more
            ' is kept as it is.
            If Val(CdReportConfiguration) < 10 OrElse sender.TAG = "SAVENEW" Then
                CdReportConfiguration = Get_Id("MstReportConfiguration", "CdReportConfiguration")
                If Val(CdReportConfiguration) < 200000 Then CdReportConfiguration = CdReportConfiguration + 100000
            End If

            ' The old rows go and the new ones come in one transaction, so a failed insert leaves
            ' the report as it was saved before.
            If cn.State = ConnectionState.Closed Then cn.Open()
            Trans = cn.BeginTransaction()
            Try
            ' The delete runs even for a new key. For an existing key it clears the saved header,
            ' field and group rows, so the inserts below replace them rather than adding to them.
            sql = "Delete From MstReportConfiguration Where CdReportConfiguration = " & CdReportConfiguration
            ExecuteNonQuery(sql)
            sql = "Delete From MstReportConfigurationSub Where CdReportConfiguration = " & CdReportConfiguration
            ExecuteNonQuery(sql)


            sql = "Delete From MstReportConfigurationGroup Where CdReportConfiguration = " & CdReportConfiguration
            ExecuteNonQuery(sql)


            With dgvTitle.CurrentRow
                ' Enable is always written as Y. Orientation keeps only the first letter of the
                ' selected item, so Landscape gives L. Margins go through Val, so 12.5 stays 12.5
                ' and a non-numeric entry becomes 0.
                sql = "Insert Into MstReportConfiguration " & _
                      "(CdReportConfiguration,ReportType,DetailSummary,Sr,ReportName,ReportTitle,Enable,PaperSize,MLeft," & _
                      "MRight,MTop,MBottom,Width,Height,Orientation) " & _
                      " Values(" & CdReportConfiguration & ",'" & SqlText(cmbOption.SelectedValue) & _
                      "','" & DetailSummary & "'," & .Cells("Sr").Value & ",'" & .Cells("ReportName").Value.ToString().Replace("'", "''") & _
                      "','" & .Cells("ReportTitle").Value.ToString().Replace("'", "''") & _
                      "','" & "Y" & "','" & SqlText(cmbPaperSize.SelectedItem) & "'," & Val(txtLeft.Text.Trim()) & _
                      "," & Val(txtRight.Text.Trim()) & "," & Val(txtTop.Text.Trim()) & "," & Val(txtBottom.Text.Trim()) & _
                      "," & nudWidth.Value & "," & nudHeight.Value & ",'" & cmbOrientation.SelectedItem.ToString().Substring(0, 1) & "')"
                ExecuteNonQuery(sql)
                ' Only a row whose key was below 10 gets the new key written back. A row already
                ' holding a real key keeps it even after Save New, so the grid still shows the old
                ' key.
                If dgvTitle.CurrentRow.Cells("CdReportConfiguration").Value < 10 Then dgvTitle.CurrentRow.Cells("CdReportConfiguration").Value = CdReportConfiguration
            End With
            ' Starts True for each field row. It turns False when an extra Temp row was written
            ' for that row, which forces the main row's GroupBreak to N.
            Dim GrpBreakFlag As Boolean
            Dim TempField As String

            TempField = ""
            Dim PatientFld As String
            PatientFld = ""
            ' The check box is reset before the loop. It ends up checked and enabled only if some
            ' field row is StaffExpenses while the form Tag is CMR.
            chkStaffExpenses.Checked = False
            chkStaffExpenses.Enabled = False
            For i = 0 To dgvReport.Rows.Count - 1
                With dgvReport.Rows(i)
                    If I = 0 Then
                        ' Written once, ahead of all report fields. It is a fixed Sr 0 row built
                        ' from the Common values, with Visible N and Temp Y.
                        sql = "Insert Into MstReportConfigurationSub " & _
                                      "(CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description," & _
                                      "DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,Visible,Temp) " & _
                                      " Values(" & CdReportConfiguration & ",0,'" & CommonTableName & "','" & CommonShortName & "','" & CommonFieldName & _
                                      "','" & CommonCol & "','PatientId','Integer',0,0,'','Right',0,'None','None','N','N','Y')"
                        ExecuteNonQuery(sql)
                    End If
                    GrpBreakFlag = True
                    ' Only summary reports get extra Temp rows for fields. The group loop below
                    ' does the same only for detail reports.
                    If DetailSummary = "SMR" Then
                        ' A CaseNo field with an empty format gets an extra row of type Text, with
                        ' length 0 and an empty format, alongside its main row.
                        If .Cells("RFieldName").Value = "CaseNo" AndAlso .Cells("RFormat").Value.ToString().Trim() = "" Then
                            ' The alias is short name, field name, 1, the last two digits of Sr,
                            ' then 00. Short name P, field CaseNo and Sr 3 give PCaseNo10300. Sr
                            ' 112 keeps only 12.
                            PatientFld = .Cells("RTableShortName").Value.ToString.Trim + .Cells("RFieldName").Value.ToString.Trim + "1" + Strings.Right("00" & Str(.Cells("Sr").Value).Trim, 2) + "00"
                            sql = "Insert Into MstReportConfigurationSub " & _
                                 "(CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description," & _
                                 "DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) " & _
                                 " Values(" & CdReportConfiguration & "," & .Cells("Sr").Value & ",'" & SqlText(.Cells("RTableName").Value) & "','" & SqlText(.Cells("RTableShortName").Value) & "','" & SqlText(.Cells("RFieldName").Value) & "','" & SqlText(PatientFld) & "','" & Replace(.Cells("RDescription").Value, "'", "''") & _
                                 "','" & "Text" & "'," & 0 & "," & _
                                   Dbl(.Cells("RDecimal").Value) & ",'" & _
                                 "','" & SqlText(.Cells("RAlignment").Value) & "'," & .Cells("RGroup").Value & _
                                   ",'" & SqlText(.Cells("RGroupTotal").Value) & "','" & SqlText(.Cells("RLastTotal").Value) & "','" & SqlText(.Cells("RRepeat").Value) & "','" & SqlText(.Cells("RGroupBreak").Value) & "','" & SqlText(.Cells("RVisible").Value) & "','" & "Y" & "')"


                            ExecuteNonQuery(sql)
                            GrpBreakFlag = False
                        End If
                        ' For a summary DateTime field, the extra row's format is chosen from the
                        ' grid format. MMM with dd gives MMdd, MMM without dd gives MM, and any
                        ' other lowercase d gives yyyyMMdd. A format with none of these gets no
                        ' extra row.
                        If .Cells("RDataType").Value = "DateTime" Then
                            If .Cells("RFormat").Value.ToString().Contains("MMM") Then
                                If .Cells("RFormat").Value.ToString().Contains("dd") Then
                                    PatientFld = .Cells("RTableShortName").Value.ToString.Trim + .Cells("RFieldName").Value.ToString.Trim + "1" + Strings.Right("00" & Str(.Cells("Sr").Value).Trim, 2) + "00"
                                    sql = "Insert Into MstReportConfigurationSub " & _
                                     "(CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description," & _
                                     "DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) " & _
                                     " Values(" & CdReportConfiguration & "," & .Cells("Sr").Value & ",'" & SqlText(.Cells("RTableName").Value) & "','" & SqlText(.Cells("RTableShortName").Value) & "','" & SqlText(.Cells("RFieldName").Value) & "','" & SqlText(PatientFld) & "','" & Replace(.Cells("RDescription").Value, "'", "''") & _
                                      "','" & SqlText(.Cells("RDataType").Value) & "'," & 0 & "," & _
                                        Dbl(.Cells("RDecimal").Value) & ",'" & "MMdd" & "','" & _
                                      SqlText(.Cells("RAlignment").Value) & "'," & .Cells("RGroup").Value & _
                                        ",'" & SqlText(.Cells("RGroupTotal").Value) & "','" & SqlText(.Cells("RLastTotal").Value) & "','" & SqlText(.Cells("RRepeat").Value) & "','" & SqlText(.Cells("RGroupBreak").Value) & "','" & SqlText(.Cells("RVisible").Value) & "','" & "Y" & "')"
                                    ExecuteNonQuery(sql)
                                    GrpBreakFlag = False
                                Else
                                    PatientFld = .Cells("RTableShortName").Value.ToString.Trim + .Cells("RFieldName").Value.ToString.Trim + "1" + Strings.Right("00" & Str(.Cells("Sr").Value).Trim, 2) + "00"
                                    sql = "Insert Into MstReportConfigurationSub " & _
                                     "(CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description," & _
                                     "DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) " & _
                                     " Values(" & CdReportConfiguration & "," & .Cells("Sr").Value & ",'" & SqlText(.Cells("RTableName").Value) & "','" & SqlText(.Cells("RTableShortName").Value) & "','" & SqlText(.Cells("RFieldName").Value) & "','" & SqlText(PatientFld) & "','" & Replace(.Cells("RDescription").Value, "'", "''") & _
                                      "','" & SqlText(.Cells("RDataType").Value) & "'," & 0 & "," & _
                                        Dbl(.Cells("RDecimal").Value) & ",'" & "MM" & "','" & _
                                      SqlText(.Cells("RAlignment").Value) & "'," & .Cells("RGroup").Value & _
                                        ",'" & SqlText(.Cells("RGroupTotal").Value) & "','" & SqlText(.Cells("RLastTotal").Value) & "','" & SqlText(.Cells("RRepeat").Value) & "','" & SqlText(.Cells("RGroupBreak").Value) & "','" & SqlText(.Cells("RVisible").Value) & "','" & "Y" & "')"
                                    ExecuteNonQuery(sql)
                                    GrpBreakFlag = False
                                End If
                            ' Contains is case-sensitive here. A format holding only an uppercase
                            ' D falls through, so no extra row is written.
                            ElseIf .Cells("RFormat").Value.ToString().Contains("d") Then
                                PatientFld = .Cells("RTableShortName").Value.ToString.Trim + .Cells("RFieldName").Value.ToString.Trim + "1" + Strings.Right("00" & Str(.Cells("Sr").Value).Trim, 2) + "00"
                                sql = "Insert Into MstReportConfigurationSub " & _
                                 "(CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description," & _
                                 "DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) " & _
                                 " Values(" & CdReportConfiguration & "," & .Cells("Sr").Value & ",'" & SqlText(.Cells("RTableName").Value) & "','" & SqlText(.Cells("RTableShortName").Value) & "','" & SqlText(.Cells("RFieldName").Value) & "','" & SqlText(PatientFld) & "','" & Replace(.Cells("RDescription").Value, "'", "''") & _
                                  "','" & SqlText(.Cells("RDataType").Value) & "'," & 0 & "," & _
                                    Dbl(.Cells("RDecimal").Value) & ",'" & "yyyyMMdd" & "','" & _
                                  SqlText(.Cells("RAlignment").Value) & "'," & .Cells("RGroup").Value & _
                                    ",'" & SqlText(.Cells("RGroupTotal").Value) & "','" & SqlText(.Cells("RLastTotal").Value) & "','" & SqlText(.Cells("RRepeat").Value) & "','" & SqlText(.Cells("RGroupBreak").Value) & "','" & SqlText(.Cells("RVisible").Value) & "','" & "Y" & "')"
                                ExecuteNonQuery(sql)
                                GrpBreakFlag = False
                            End If
                        End If
                    End If
                    ' GroupBreak comes from the grid cell unless an extra row was written above,
                    ' in which case it is N.
                    GrpBreak = .Cells("RGroupBreak").Value
                    If GrpBreakFlag = False Then GrpBreak = "N"

                    ' When the form Tag is CMR, the Commission and StaffExpenses fields use their
                    ' own name as alias. Every other field gets the built alias ending in 01
                    ' instead of 00.
                    If Me.Tag = "CMR" AndAlso .Cells("RFieldName").Value.ToString.Trim = "Commission" Then
                        PatientFld = "Commission"
                    ElseIf Me.Tag = "CMR" AndAlso .Cells("RFieldName").Value.ToString.Trim = "StaffExpenses" Then
                        PatientFld = "StaffExpenses"
                        chkStaffExpenses.Checked = True
                        chkStaffExpenses.Enabled = True
                    Else
                        ' Same pattern as the extra row, with 01 at the end. P, CaseNo and Sr 3
                        ' give PCaseNo10301, so the main row and its extra row differ only in the
                        ' last two digits.
                        PatientFld = .Cells("RTableShortName").Value.ToString.Trim + .Cells("RFieldName").Value.ToString.Trim + "1" + Strings.Right("00" & Str(.Cells("Sr").Value).Trim, 2) + "01"
                    End If

                    ' This main row is written for every field. Length goes through Dbl and
                    ' decimals through Val, the format is kept as entered, and Temp is N.
                    sql = "Insert Into MstReportConfigurationSub " & _
                        "(CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description," & _
                        "DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) " & _
                        " Values(" & CdReportConfiguration & "," & .Cells("Sr").Value & ",'" & SqlText(.Cells("RTableName").Value) & "','" & SqlText(.Cells("RTableShortName").Value) & "','" & SqlText(.Cells("RFieldName").Value) & "','" & SqlText(PatientFld) & "','" & Replace(.Cells("RDescription").Value, "'", "''") & _
                          "','" & SqlText(.Cells("RDataType").Value) & "'," & Dbl(.Cells("RLength").Value) & "," & _
                          Val(.Cells("RDecimal").Value) & ",'" & SqlText(.Cells("RFormat").Value) & _
                          "','" & SqlText(.Cells("RAlignment").Value) & "'," & .Cells("RGroup").Value & _
                            ",'" & SqlText(.Cells("RGroupTotal").Value) & "','" & SqlText(.Cells("RLastTotal").Value) & "','" & SqlText(.Cells("RRepeat").Value) & "','" & SqlText(GrpBreak) & "','" & SqlText(.Cells("RVisible").Value) & "','" & "N" & "')"

                    ExecuteNonQuery(sql)
                End With
            Next

            ' Every title row's Sr is written back by its own key. This saves any reordering of
            ' the title grid, not only the report being saved.
            For I = 0 To dgvTitle.Rows.Count - 1
                sql = "Update MstReportConfiguration Set Sr = " & dgvTitle.Rows(I).Cells("Sr").Value & " Where CdReportConfiguration = " & dgvTitle.Rows(I).Cells("CdReportConfiguration").Value
                ExecuteNonQuery(sql)
            Next

            ' Group rows keep the grid order. Sr also supplies GroupOrder in the main insert
            ' below, so the first group row is the outermost group.
            For I = 0 To dgvGroup.Rows.Count - 1
                With dgvGroup.Rows(I)
                    GrpBreakFee = True
                    ' Same extra-row rules as for fields, but only for detail reports. The extra
                    ' group row is always written with Visible N.
                    If DetailSummary = "DTL" Then
                        If .Cells("GFieldName").Value = "CaseNo" AndAlso .Cells("GFormat").Value.ToString().Trim() = "" Then
                            PatientFld = .Cells("GTableShortName").Value.ToString.Trim + .Cells("GFieldName").Value.ToString.Trim + "1" + Strings.Right("00" & Str(.Cells("Sr").Value).Trim, 2) + "00"
                            sql = "Insert Into MstReportConfigurationGroup " &
                              "(CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description," &
                              "DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) " &
                              " Values(" & CdReportConfiguration & "," & .Cells("Sr").Value & ",'" & SqlText(.Cells("GTableName").Value) & "','" & SqlText(.Cells("GTableShortName").Value) & "','" & SqlText(.Cells("GFieldName").Value) & "','" & SqlText(PatientFld) & "','" & Replace(.Cells("GDescription").Value, "'", "''") &
                                "','" & "Text" & "'," & 0 & "," &
                                  Dbl(.Cells("GDecimal").Value) & ",'" &
                              "','" & SqlText(.Cells("GAlignment").Value) & "'," & .Cells("GGroup").Value &
                                  ",'" & SqlText(.Cells("GGroupTotal").Value) & "','" & SqlText(.Cells("GLastTotal").Value) & "','" & SqlText(.Cells("GRepeat").Value) & "','" & SqlText(.Cells("GGroupBreak").Value) & "','" & "N" & "','" & "Y" & "')"
                            ExecuteNonQuery(sql)
                            GrpBreakFee = False
                        End If
                        If .Cells("GDataType").Value = "DateTime" Then
                            If .Cells("GFormat").Value.ToString().Contains("MMM") Then
                                If .Cells("GFormat").Value.ToString().Contains("dd") Then
                                    PatientFld = .Cells("GTableShortName").Value.ToString.Trim + .Cells("GFieldName").Value.ToString.Trim + "1" + Strings.Right("00" & Str(.Cells("Sr").Value).Trim, 2) + "00"
                                    sql = "Insert Into MstReportConfigurationGroup " & _
                                     "(CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description," &
                                     "DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) " &
                                     " Values(" & CdReportConfiguration & "," & .Cells("Sr").Value & ",'" & SqlText(.Cells("GTableName").Value) & "','" & SqlText(.Cells("GTableShortName").Value) & "','" & SqlText(.Cells("GFieldName").Value) & "','" & SqlText(PatientFld) & "','" & Replace(.Cells("GDescription").Value, "'", "''") &
                                      "','" & SqlText(.Cells("GDataType").Value) & "'," & 0 & "," &
                                        Dbl(.Cells("GDecimal").Value) & ",'" & "MMdd" & "','" &
                                      SqlText(.Cells("GAlignment").Value) & "'," & .Cells("GGroup").Value &
                                        ",'" & SqlText(.Cells("GGroupTotal").Value) & "','" & SqlText(.Cells("GLastTotal").Value) & "','" & SqlText(.Cells("GRepeat").Value) & "','" & SqlText(.Cells("GGroupBreak").Value) & "','" & "N" & "','" & "Y" & "')"
                                    ExecuteNonQuery(sql)
                                    GrpBreakFee = False
                                Else
                                    PatientFld = .Cells("GTableShortName").Value.ToString.Trim + .Cells("GFieldName").Value.ToString.Trim + "1" + Strings.Right("00" & Str(.Cells("Sr").Value).Trim, 2) + "00"
                                    sql = "Insert Into MstReportConfigurationGroup " & _
                                     "(CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description," & _
                                     "DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) " & _
                                     " Values(" & CdReportConfiguration & "," & .Cells("Sr").Value & ",'" & SqlText(.Cells("GTableName").Value) & "','" & SqlText(.Cells("GTableShortName").Value) & "','" & SqlText(.Cells("GFieldName").Value) & "','" & SqlText(PatientFld) & "','" & Replace(.Cells("GDescription").Value, "'", "''") & _
                                      "','" & SqlText(.Cells("GDataType").Value) & "'," & 0 & "," & _
                                        Dbl(.Cells("GDecimal").Value) & ",'" & "MM" & "','" & _
                                      SqlText(.Cells("GAlignment").Value) & "'," & .Cells("GGroup").Value & _
                                        ",'" & SqlText(.Cells("GGroupTotal").Value) & "','" & SqlText(.Cells("GLastTotal").Value) & "','" & SqlText(.Cells("GRepeat").Value) & "','" & SqlText(.Cells("GGroupBreak").Value) & "','" & "N" & "','" & "Y" & "')"
                                    ExecuteNonQuery(sql)
                                    GrpBreakFee = False
                                End If
                            ElseIf .Cells("GFormat").Value.ToString().Contains("d") Then
                                PatientFld = .Cells("GTableShortName").Value.ToString.Trim + .Cells("GFieldName").Value.ToString.Trim + "1" + Strings.Right("00" & Str(.Cells("Sr").Value).Trim, 2) + "00"
                                sql = "Insert Into MstReportConfigurationGroup " & _
                                 "(CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description," & _
                                 "DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) " & _
                                 " Values(" & CdReportConfiguration & "," & .Cells("Sr").Value & ",'" & SqlText(.Cells("GTableName").Value) & "','" & SqlText(.Cells("GTableShortName").Value) & "','" & SqlText(.Cells("GFieldName").Value) & "','" & SqlText(PatientFld) & "','" & Replace(.Cells("GDescription").Value, "'", "''") & _
                                  "','" & SqlText(.Cells("GDataType").Value) & "'," & 0 & "," & _
                                    Dbl(.Cells("GDecimal").Value) & ",'" & "yyyyMMdd" & "','" & _
                                  SqlText(.Cells("GAlignment").Value) & "'," & .Cells("GGroup").Value & _
                                    ",'" & SqlText(.Cells("GGroupTotal").Value) & "','" & SqlText(.Cells("GLastTotal").Value) & "','" & SqlText(.Cells("GRepeat").Value) & "','" & SqlText(.Cells("GGroupBreak").Value) & "','" & "N" & "','" & "Y" & "')"
                                ExecuteNonQuery(sql)
                                GrpBreakFee = False
                            End If
                        End If
                    End If
                    ' GroupBreak follows the grid cell unless an extra group row was written, in
                    ' which case it is N.
                    GrpBres = .Cells("GGroupBreak").Value
                    If GrpBreakFee = False Then GrpBres = "N"

                    ' Group aliases put 0 after the field name and end in 00. Short name P, field
                    ' Ward and Sr 2 give PWard00200.
                    PatientFld = .Cells("GTableShortName").Value.ToString.Trim + .Cells("GFieldName").Value.ToString.Trim + "0" + Strings.Right("00" & Str(.Cells("Sr").Value).Trim, 2) + "00"
                    ' Length is always 0 for group rows. GroupOrder takes Sr rather than the
                    ' GGroup cell, and Temp is N.
                    sql = "Insert Into MstReportConfigurationGroup " & _
                        "(CdReportConfiguration,Sr,TableName,TableShortName,FieldName,AsFieldName,Description," &
                        "DataType,Length,Deci,Format,Alignment,GroupOrder,GroupTotal,LastTotal,Repeat,GroupBreak,Visible,Temp) " &
                        " Values(" & CdReportConfiguration & "," & .Cells("Sr").Value & ",'" & SqlText(.Cells("GTableName").Value) & "','" & SqlText(.Cells("GTableShortName").Value) & "','" & SqlText(.Cells("GFieldName").Value) & "','" & SqlText(PatientFld) & "','" & Replace(.Cells("GDescription").Value, "'", "''") &
                          "','" & SqlText(.Cells("GDataType").Value) & "'," & 0 & "," &
                          Dbl(.Cells("GDecimal").Value) & ",'" & SqlText(.Cells("GFormat").Value) &
                          "','" & SqlText(.Cells("GAlignment").Value) & "'," & .Cells("Sr").Value &
                            ",'" & SqlText(.Cells("GGroupTotal").Value) & "','" & SqlText(.Cells("GLastTotal").Value) & "','" & SqlText(.Cells("GRepeat").Value) & "','" & SqlText(GrpBres) & "','" & SqlText(.Cells("GVisible").Value) & "','" & "N" & "')"
                    ExecuteNonQuery(sql)
                    ' An empty colour cell falls back to #000000. Any other value is written as
                    ' entered.
                    GFColor = "#000000"
                    If .Cells("GFColor").Value <> "" Then GFColor = .Cells("GFColor").Value
                    ' The font columns are set with a later update rather than in the insert. The
                    ' update matches on report key and Sr, so an extra row written for the same Sr
                    ' gets the same values.
                    sql = "Update MstReportConfigurationGroup Set " & _
                    " FName = '" & SqlText(.Cells("GFName").Value) & "'," & _
                    " FSize = '" & SqlText(.Cells("GFSize").Value) & "'," & _
                    " FStyle = '" & SqlText(.Cells("GFStyle").Value) & "'," & _
                    " FUnderLine = '" & SqlText(.Cells("GFUnderLine").Value) & "'," & _
                    " FItalic = '" & SqlText(.Cells("GFItalic").Value) & "'," & _
                    " FColor = '" & SqlText(GFColor) & "'" & _
                    " Where CdReportConfiguration=" & CdReportConfiguration & "And Sr=" & .Cells("Sr").Value
                    ExecuteNonQuery(sql)

                    ' Each header and footer description gets its own update. All eight use the
                    ' same key and Sr match as the font update.
                    sql = "Update MstReportConfigurationGroup Set " & _
                    " P1HeaderDescription ='" & SqlText(.Cells("GP1HeaderDescription").Value) & "'" & _
                    " Where CdReportConfiguration=" & CdReportConfiguration & "And Sr=" & .Cells("Sr").Value
                    ExecuteNonQuery(sql)

                    sql = "Update MstReportConfigurationGroup Set " & _
                    " P2HeaderDescription ='" & SqlText(.Cells("GP2HeaderDescription").Value) & "'" & _
                    " Where CdReportConfiguration=" & CdReportConfiguration & "And Sr=" & .Cells("Sr").Value
                    ExecuteNonQuery(sql)


                    sql = "Update MstReportConfigurationGroup Set " & _
                    " S1HeaderDescription ='" & SqlText(.Cells("GS1HeaderDescription").Value) & "'" & _
                    " Where CdReportConfiguration=" & CdReportConfiguration & "And Sr=" & .Cells("Sr").Value
                    ExecuteNonQuery(sql)

                    sql = "Update MstReportConfigurationGroup Set " & _
                    " S2HeaderDescription ='" & SqlText(.Cells("GS2HeaderDescription").Value) & "'" & _
                    " Where CdReportConfiguration=" & CdReportConfiguration & "And Sr=" & .Cells("Sr").Value
                    ExecuteNonQuery(sql)


                    sql = "Update MstReportConfigurationGroup Set " & _
                    " P1FooterDescription ='" & SqlText(.Cells("GP1FooterDescription").Value) & "'" & _
                    " Where CdReportConfiguration=" & CdReportConfiguration & "And Sr=" & .Cells("Sr").Value
                    ExecuteNonQuery(sql)

                    sql = "Update MstReportConfigurationGroup Set " & _
                    " P2FooterDescription ='" & SqlText(.Cells("GP2FooterDescription").Value) & "'" & _
                    " Where CdReportConfiguration=" & CdReportConfiguration & "And Sr=" & .Cells("Sr").Value
                    ExecuteNonQuery(sql)


                    sql = "Update MstReportConfigurationGroup Set " & _
                    " S1FooterDescription ='" & SqlText(.Cells("GS1FooterDescription").Value) & "'" & _
                    " Where CdReportConfiguration=" & CdReportConfiguration & "And Sr=" & .Cells("Sr").Value
                    ExecuteNonQuery(sql)

                    sql = "Update MstReportConfigurationGroup Set " & _
                    " S2FooterDescription ='" & SqlText(.Cells("GS2FooterDescription").Value) & "'" & _
                    " Where CdReportConfiguration=" & CdReportConfiguration & "And Sr=" & .Cells("Sr").Value
                    ExecuteNonQuery(sql)
                End With
            Next
            Catch
                ' Any failure after the transaction opens rolls it back and rethrows. The success
                ' message and the .rdlc deletion are skipped, and the mode label keeps its value.
                Trans.Rollback()
                Throw
            End Try
            Trans.Commit()

            ' The path is the startup folder, then Reports, then the selected option, then option
            ' plus key plus .rdlc. Option X with key 100057 gives Reports\X\X100057.rdlc.
            LogoDirectory = Application.StartupPath & "\Reports"
            DestinationFile = (cmbOption.SelectedValue).Trim() & CdReportConfiguration.ToString().Trim() & ".rdlc"
            LogoDirectory = LogoDirectory & "\" & (cmbOption.SelectedValue).Trim()
            DestinationFile = LogoDirectory & "\" & DestinationFile
            ' The file is deleted only after the commit, and only if it exists. A missing file is
            ' not an error.
            If System.IO.File.Exists(DestinationFile) Then
                System.IO.File.Delete(DestinationFile)
            End If
            MsgBox("Report Format Saved Successfully ...")
        Else
            MsgBox("Report Name Not Selected ! ! ! ")
            dgvTitle.Focus()
            Exit Sub
        End If
        ' VIEW stops the current-cell handlers from opening editors. Delete in either detail grid
        ' does nothing until the mode is EDIT again.
        lblmode.Text = "VIEW"
    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing and DBNull into an empty string. Each single quote is then
    ''' doubled, so it's becomes it''s inside the SQL literal.
    ''' </summary>
    Private Shared Function SqlText(value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function


End Class
