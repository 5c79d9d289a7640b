''' <summary>
''' Sets the device clock. The system-date button passes the picker's value to SetDeviceTime only
''' when the form's AccessibleDescription contains "E"; otherwise it shows a refusal message. Exit
''' closes the form.
''' </summary>
Public Class frmChangeDate

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnSystemDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSystemDate.Click
        If Me.AccessibleDescription.Contains("E") Then
            SetDeviceTime(dtpSystemDate.Value)
        Else
            MsgBox("No Permission to Change System Date")
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
