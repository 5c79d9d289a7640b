Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    Public Delegate Sub SetTextCallback(ByVal [text] As String)


#Region "Report"
    
    Private Sub btnSMS_Click(sender As Object, e As EventArgs) Handles btnSMS.Click

        ' The profile list is only rebuilt while the print panel is shown. Otherwise
        ' SelectiveCatagory keeps whatever value it last had.
        If pnlPrint.Visible Then
            SelectiveCatagory = ""
            For i = 0 To dgvPrint.RowCount - 1
                If CBool(dgvPrint.Item("Chk1", i).Value) Then
                    ' The first ticked profile is stored without a leading comma, so ticking 3 and
                    ' 7 gives "3,7".
                    If SelectiveCatagory = "" Then
                        SelectiveCatagory = dgvPrint.Item("ProfileId", i).Value
                    Else
                        SelectiveCatagory = SelectiveCatagory & "," & dgvPrint.Item("ProfileId", i).Value
                    End If
                End If
            Next
        End If
        ' Val reads the leading number and yields 0 for blank or non-numeric text, so an empty id
        ' sends for 0.
        frmReport.SendSms(CInt(Val(txtId.Text)))

    End Sub

#End Region

#Region "ItemSelection"

    Private Sub gridCollectionman_TKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gridCollectionman.TKeyPress
        ' Chr(13) is Enter.
        If e.KeyChar = Chr(13) Then
            txtCharge.Focus()
        End If
    End Sub

    Private Sub gridCollectionman_TTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridCollectionman.TTextChanged
        ' Changes made while editing an entry before the result form has loaded do not flag a
        ' save.
        If EntryEditing AndAlso Not ResultFormLoaded Then
        Else
            AskForPatientSave = True
        End If
    End Sub

#End Region

End Class
