' Sends result SMS and prints the patient bill through the shared frmReport form, and handles keys
' and text changes in the collection and doctor lookups. Before the SMS is sent, the checked rows
' of the print grid become a comma list in SelectiveCatagory. The bill path saves pending work
' first, sets the patient id and the user's right on frmReport's properties, and only then shows
' the form. Key handlers move focus along the entry boxes. Text changes in the collection box set
' AskForPatientSave, which the bill print later checks.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form



#Region "Report"
    
    Private Sub btnSMS_Click(sender As Object, e As EventArgs) Handles btnSMS.Click

        ' The list is rebuilt only while the print panel is shown; otherwise SelectiveCatagory
        ' keeps its earlier value.
        If pnlPrint.Visible Then
            SelectiveCatagory = ""
            For i = 0 To dgvPrint.RowCount - 1
                If CBool(dgvPrint.Item("Chk1", i).Value) Then
                    ' The first checked row starts the list so there is no leading comma; checked
                    ' rows with ProfileId 3 and 7 give "3,7".
                    If SelectiveCatagory = "" Then
                        SelectiveCatagory = dgvPrint.Item("ProfileId", i).Value
                    Else
                        SelectiveCatagory = SelectiveCatagory & "," & dgvPrint.Item("ProfileId", i).Value
                    End If
                End If
            Next
        End If
        ' Val of "New" is 0, so an unsaved patient is sent with id 0.
        frmReport.SendSms(CInt(Val(txtId.Text)))

    End Sub

    ''' <summary>
    ''' Prints the bill through frmReport, as the report is printed: an unsaved patient or pending
    ''' changes are saved first, and a refused save prints nothing.
    ''' </summary>
    Private Sub btnPrintBill_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnPrintBill.Click
        SelectivePrintPatientId = txtId.Text
        If (UCase(txtId.Text) = "NEW") OrElse AskForResultSave OrElse AskForPatientSave Then
            btnSave_Click(sender, e)
            ' Both flags are cleared whether or not the save went through.
            AskForResultSave = False : AskForPatientSave = False
            If QuitFromSave Then Exit Sub
        End If
        frmReport.AccessibleName = "PatientBill"
        frmReport.AccessibleDescription = Get_Right(UserCode, 1302)
        frmReport.Tag = SelectivePrintPatientId
        frmReport.MdiParent = mdiParent1
        ' A right that holds neither F nor S calls Deny, and the report is not shown.
        If frmReport.AccessibleDescription.Contains("F") OrElse frmReport.AccessibleDescription.Contains("S") Then
            frmReport.Show()
        Else
            Deny()
        End If
    End Sub

#End Region

#Region "ItemSelection"

    Private Sub gridCollectionman_TKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gridCollectionman.TKeyPress
        ' Enter jumps to the charge box.
        If e.KeyChar = Chr(13) Then
            txtCharge.Focus()
        End If
    End Sub

    Private Sub gridCollectionman_TTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridCollectionman.TTextChanged
        ' Changes made while an entry is being edited and the result form is not yet loaded are
        ' not flagged; all other changes mark the patient for saving.
        If EntryEditing AndAlso Not ResultFormLoaded Then
        Else
            AskForPatientSave = True
        End If
    End Sub

    Private Sub gridDoctor_TKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gridDoctor.TKeyPress
        ' Enter takes the name (the lookup has put its first match in) and goes on.
        If e.KeyChar = Chr(13) Then MoveFocus(txtDoctor, 1)
    End Sub

    Private Sub gridDoctor2_TKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gridDoctor2.TKeyPress
        If e.KeyChar = Chr(13) Then MoveFocus(txtDoctor2, 1)
    End Sub

    Private Sub gridDoctor_TKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridDoctor.TKeyDown
        ' Down goes into the lookup's list while one is open under the text, else on to the next box.
        If gridDoctor.DataGridView1.Visible = False AndAlso gridDoctor.dgvNew.Visible = False Then MoveFocus(txtDoctor, 1)
    End Sub

    Private Sub gridDoctor2_TKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridDoctor2.TKeyDown
        If gridDoctor2.DataGridView1.Visible = False AndAlso gridDoctor2.dgvNew.Visible = False Then MoveFocus(txtDoctor2, 1)
    End Sub

#End Region

End Class
