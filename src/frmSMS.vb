Public Class frmSMS

    Private ComPort_1 As String
    Private ComPort_2 As String
    Private SysTm As Long
    Private Bal_sms_Send As Byte

    Private Sub frmSMS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComPort_1 = ""
        sql = " Select SMSSendPort From MstSMS "
        ' The query runs twice: once to test for DBNull, then to read. DBNull leaves the port
        ' empty.
        If Not IsDBNull(ExecuteScalar(sql)) Then
            ComPort_1 = CStr(ExecuteScalar(sql))

        End If

        ComPort_2 = ""
        sql = " Select SMSReadPort From MstSMS "
        If Not IsDBNull(ExecuteScalar(sql)) Then
            ComPort_2 = CStr(ExecuteScalar(sql))

        End If
        ' Labels keep their design text unless at least one port was read.
        If ComPort_1 = "" And ComPort_2 = "" Then
            MsgBox("Port Not Found,Please check the port")
        Else
            lblport1.Text = ComPort_1.ToString
            lblport2.Text = ComPort_2.ToString

        End If


    End Sub

    Private Sub btnSendSms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendSms.Click
        Dim smsdata As SMSCOMMS
        ' Sending and balance checks use only the send port; the read port is only displayed.
        smsdata = New SMSCOMMS(ComPort_1)
        smsdata.Open()
        Dim Result As Boolean
        Result = smsdata.SendSMS(TxtMob.Text, TxtMsg.Text)
        MsgBox(Result)
        ' Fields are cleared whether or not sending succeeded.
        TxtMob.Clear()
        TxtMsg.Clear()

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()

    End Sub


    Private Sub btncheckbalance_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncheckbalance.Click

        Dim smsdata As SMSCOMMS
        smsdata = New SMSCOMMS(ComPort_1)
        smsdata.Open()
        smsdata.TestModem()
        MsgBox(smsdata.GetBal)
        txtbalance.Text = smsdata.GetBal

    End Sub
End Class
