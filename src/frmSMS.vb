''' <summary>
''' Reads the modem's send and read ports from MstSMS when the form loads, then uses the send port
''' for every modem operation: one typed message, a balance check, and BulkProcess, which works
''' through pending TrnSMS rows. Each operation makes its own SMSCOMMS on that port, opens it before
''' use and closes it afterwards, so no connection is held between clicks. BulkProcess writes its
''' progress back to TrnSMS after each part it sends.
''' </summary>
Public Class frmSMS

    Private ComPort_1 As String
    Private ComPort_2 As String
    Private SysTm As Long
    Private Bal_sms_Send As Byte

    Private Sub frmSMS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComPort_1 = ""
        sql = " Select SMSSendPort From MstSMS "
        ' A DBNull result leaves the port as an empty string, and the query runs a second time to
        ' read the value.
        If Not IsDBNull(ExecuteScalar(sql)) Then
            ComPort_1 = CStr(ExecuteScalar(sql))

        End If

        ComPort_2 = ""
        sql = " Select SMSReadPort From MstSMS "
        If Not IsDBNull(ExecuteScalar(sql)) Then
            ComPort_2 = CStr(ExecuteScalar(sql))

        End If
        ' The warning appears only when both ports are missing; if one is found, both labels are
        ' filled and the other stays blank.
        If ComPort_1 = "" And ComPort_2 = "" Then
            MsgBox("Port Not Found,Please check the port")
        Else
            lblport1.Text = ComPort_1.ToString
            lblport2.Text = ComPort_2.ToString

        End If


    End Sub

    Private Sub btnSendSms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendSms.Click
        Dim smsdata As SMSCOMMS
        ' Only the send port is used here; the read port is just shown.
        smsdata = New SMSCOMMS(ComPort_1)
        smsdata.Open()
        Dim Result As Boolean
        Try
            Result = smsdata.SendSMS(TxtMob.Text, TxtMsg.Text)
        Finally
            smsdata.Close()
        End Try
        ' Shows True or False from SendSMS; the boxes are cleared either way.
        MsgBox(Result)
        TxtMob.Clear()
        TxtMsg.Clear()

    End Sub

    ''' <summary>
    ''' Sends the SMS released from the patients (TrnSMS rows pending, "P") through the send port:
    ''' the heading the SMS Setting asks for, then the results, cut into parts of SMS Size at the
    ''' result marks the way the release counted them. PartSend keeps the parts already sent, so a
    ''' row that fails goes on from there the next time; a row sent whole becomes "S".
    ''' </summary>
    Public Sub BulkProcess()
        Dim Pending As New DataTable, Sent As Integer = 0
        adp = DataAdapter("Select * From TrnSMS Where SMSStatus='P' Order By AutoNo")
        adp.Fill(Pending)
        ' Val turns an empty or non-numeric setting into 0, which skips the splitting below, so
        ' each row goes out as one part.
        Dim SMSSize As Integer = Val(Get_Setting("SMSSetting", "SMSSize", "", 1, 0, 0, 0, 0))
        Dim smsdata As SMSCOMMS = Nothing
        For Each Row As DataRow In Pending.Rows
            Dim SMS As String = ""
            For Each Field As String In {"LabNo", "Date", "PatientName", "Gender", "Age", "AgeType"}
                Dim WhatToDo As String = Get_Setting("SMSSetting", Field, "", 1, 0, 0, 0, 0)
                ' An empty setting or "1" puts the field in the heading; any other value leaves it
                ' out.
                If WhatToDo = "" OrElse WhatToDo = "1" Then
                    Select Case Field
                        Case "LabNo" : SMS &= vbCr & Row("CaseNo").ToString
                        Case "Date" : SMS &= vbCr & Format(CDate(Row("EntDate")), Get_Setting("SMSSetting", "DateFormat", "", 1, 0, 0, 0, 0))
                        Case "Age" : SMS &= vbCr & Val(Row("Age").ToString)
                        Case Else : SMS &= vbCr & Row(Field).ToString
                    End Select
                End If
            Next
            ' Drops the leading vbCr added before the first included field.
            SMS = Mid(SMS, 2)
            Dim Parts As New List(Of String), TotalSMS As String = SMS & vbCr & Row("SMSText").ToString
            ' A part ends at the last "|" within SMSSize characters, or at the first Chr(255) if
            ' that comes earlier, and the remainder restarts with the heading. With heading
            ' "12"+vbCr+"Joe", text "x|yy|zzz" and SMSSize 12, the cut falls at index 11, giving
            ' "…x|yy", then "12"+vbCr+"Joe"+vbCr+"zzz" (10 characters) fits. Without a mark past
            ' index 0, the rest stays whole.
            Do While SMSSize > 0 AndAlso SMSSize < TotalSMS.Length
                Dim LastIndex As Integer = TotalSMS.Substring(0, SMSSize).LastIndexOf("|"), LastIndex1 As Integer = TotalSMS.Substring(0, SMSSize).IndexOf(Chr(255))
                If LastIndex > LastIndex1 AndAlso LastIndex1 > 0 Then LastIndex = LastIndex1
                If LastIndex < 1 Then Exit Do
                Parts.Add(TotalSMS.Substring(0, LastIndex)) : TotalSMS = SMS & vbCr & TotalSMS.Substring(LastIndex + 1)
            Loop
            Parts.Add(TotalSMS)
            ' Parts sent in an earlier run are skipped.
            Dim PartSend As Integer = Val(Row("PartSend").ToString)
            Try
                ' One SMSCOMMS serves every row and is made on first use.
                If smsdata Is Nothing Then smsdata = New SMSCOMMS(ComPort_1)
                Do While PartSend < Parts.Count
                    ' SendSMS closes the port after each message.
                    smsdata.Open()
                    ' A failed send leaves the row pending with the count reached so far, and the
                    ' loop moves to the next row.
                    If Not smsdata.SendSMS(Row("MobNo").ToString, Parts(PartSend).Replace("|", vbCr).Replace(Chr(255), vbCr & "***")) Then Exit Do
                    PartSend += 1
                    CmdCommit = ConCommit.CreateCommand
                    ' The count is stored after each part, so a later run resumes there; the
                    ' status becomes 'S' only with the last part.
                    CmdCommit.CommandText = "Update TrnSMS Set PartSend=@PartSend" & IIf(PartSend = Parts.Count, ",SMSStatus='S',DeliveryDateTime=Now()", "") & " Where AutoNo=@AutoNo"
                    CmdCommit.Parameters.AddWithValue("@PartSend", PartSend)
                    CmdCommit.Parameters.AddWithValue("@AutoNo", Row("AutoNo"))
                    If ConCommit.State = ConnectionState.Closed Then ConCommit.Open()
                    CmdCommit.ExecuteNonQuery()
                    ConCommit.Close()
                Loop
            Catch ex As Exception
                ' Any exception ends the whole batch; rows not reached stay pending.
                If smsdata IsNot Nothing Then smsdata.Close()
                MsgBox(ex.Message)
                Exit For
            End Try
            If PartSend = Parts.Count Then Sent += 1
        Next
        If smsdata IsNot Nothing Then smsdata.Close()
        MsgBox(Sent & " of " & Pending.Rows.Count & " SMS Sent")
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()

    End Sub


    Private Sub btncheckbalance_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncheckbalance.Click

        Dim smsdata As SMSCOMMS
        smsdata = New SMSCOMMS(ComPort_1)
        smsdata.Open()
        Try
            ' TestModem runs before the balance is read, and Finally closes the port even if
            ' either call throws.
            smsdata.TestModem()
            MsgBox(smsdata.GetBal)
            txtbalance.Text = smsdata.GetBal
        Finally
            smsdata.Close()
        End Try

    End Sub
End Class
