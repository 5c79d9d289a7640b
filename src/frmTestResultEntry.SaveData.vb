' Saves the current patient, optionally opens a bill or result report for it, then resets the form
' with new case and invoice numbers for the next entry. Any exception in the save, report or reset
' steps goes to one handler that reports failure by mode. MarkActive is a separate pass that
' labels each dgvTest row's kind and marks header rows that have results beneath them.
Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form



    Private Sub SaveData()
        Try
            SavePatient()
            RefreshData = False

            If Get_Setting("SaveMessage", "IsEnabled", "", 1, 0, 0, 0, 0) <> "0" Then
                If lblmode.Text = "INS" Then
                    MsgBox("Data Inserted Successfully")
                ElseIf lblmode.Text = "EDIT" Then
                    MsgBox("Data Updated Successfully")
                ElseIf lblmode.Text = "DEL" Then
                    MsgBox("Data Deleted Successfully")
                End If
            End If
            ' A deleted record has no id, so the report step below is skipped.
            If lblmode.Text = "DEL" Then
                TempId = ""
            Else
                TempId = txtId.Text
            End If


            If TempId <> "" And btnSave.Tag = "SP" Then
                If ReportFormat = 1 Then
                    ' A non-numeric id throws here and is reported by the catch block as a failed
                    ' save.
                    Dim patientId As Long = Long.Parse(TempId, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture)
                    sql = "Select Top 1 PatientId From TrnTestSub Where TestId > 0 And Result <> '' and  PatientId=" & patientId.ToString(Globalization.CultureInfo.InvariantCulture)
                    ' If no row has a test with a non-empty result, the bill is opened instead of
                    ' the result report.
                    If ExecuteScalar(sql) Is Nothing Then
                        frmReport.AccessibleName = "PatientBill"
                        frmReport.AccessibleDescription = Get_Right(UserCode, 1302)
                    Else
                        SelectiveCatagory = ""
                        frmReport.AccessibleName = "PatientReport"
                        frmReport.AccessibleDescription = Get_Right(UserCode, 1301)
                    End If
                    frmReport.Tag = TempId
                    frmReport.MdiParent = mdiParent1

                    ' The report opens only if the user's rights string contains "F" or "S".
                    If (frmReport.AccessibleDescription.Contains("F") OrElse (frmReport.AccessibleDescription.Contains("S"))) Then
                        ' Result reports go straight to PatientReport unless ShowPreview is "1".
                        ' Bills and previews use Show.
                        If (frmReport.AccessibleName = "PatientReport" AndAlso Get_Setting("ShowPreview", "IsEnabled", "", 1, 0, 0, 0, 0) <> "1") Then
                            frmReport.PatientReport()
                        Else
                            frmReport.Show()
                        End If
                    End If

                End If
            End If
            ' The form is cleared before new numbers are generated, so they go into the emptied
            ' form.
            Clr()
            cmbCaseNo.Text = New_LabNo_Or_Invoice("CaseNo", dtpDate.Value).ToString

            If InvoiceNoRequire = True AndAlso InvoiceNoOnEveryBill = True Then
                txtInvoiceNo.Text = New_LabNo_Or_Invoice("InvoiceNo", dtpDate.Value).ToString
            End If

            AddProfile()
            txtPatientName.Focus()

        Catch ex As Exception
            MsgBox("An exception of type " & ex.GetType.ToString() & " was encountered while attempting to roll back the transaction.")
            If lblmode.Text = "INS" Then
                MsgBox("Data Not Inserted " & vbCr & ex.ToString)
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Not Updated " & vbCr & ex.ToString)
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Not Deleted " & vbCr & ex.ToString)
                ' A failed delete puts the form back into edit mode.
                lblmode.Text = "EDIT"
            End If
        Finally
        End Try
    End Sub

    Private Sub MarkActive()
        Dim W As Boolean = False, X As Boolean = False, Y As Boolean = False, Z As Boolean = False, R As Boolean = False, lbl As Boolean = False

        ' Rows are walked from the bottom up, so each header is reached after the tests under it.
        ' N rows set W, X, Y and Z, and each header uses and clears its own flag.
        Dim idx As Integer = dgvTest.Rows.Count - 1
        Do While idx >= 0

            lbl = False

            With dgvTest.Rows(idx).Cells

                ' Later checks override earlier ones. For example, a row with TestId 0 and
                ' TestGroupId 0 ends up as "C", not "G".
                If IsDBNull(.Item("IsSubGroup").Value) OrElse .Item("IsSubGroup").Value = "0" Then .Item("IsSubGroup").Value = "N"
                If .Item("TestId").Value = 0 Then .Item("IsSubGroup").Value = "G"
                If (.Item("TestGroupId").Value = 0) Then .Item("IsSubGroup").Value = "C"

                Select Case .Item("IsSubGroup").Value

                    Case "C" : If Z Then lbl = True : Z = False
                        R = False

                    Case "G" : If Y Then lbl = True : Y = False
                        R = False

                    ' A Y row directly above another Y row uses W, otherwise X. R records that the
                    ' row below was a Y.
                    Case "Y"
                        If R Then
                            If W Then lbl = True : W = False
                        Else
                            If X Then lbl = True : X = False
                        End If
                        R = True

                    Case "N" : If Trim(.Item("TestResult").Value) <> "" Then W = True : X = True : Y = True : Z = True

                        R = False
                        idx -= 1
                        Continue Do

                End Select

                ' For example, an N row with result "5" sets all the flags. The Y row above it
                ' uses X and gets "zzzzz", and the G row above that uses Y and also gets "zzzzz".
                If lbl Then .Item("TestResult").Value = "zzzzz" Else .Item("TestResult").Value = ""
                X = False

            End With

            idx -= 1
        Loop

    End Sub
End Class
