''' <summary>
''' Edits the SMS options, loading them when the form opens and writing them back when the user
''' saves. On load, both port lists are filled from the serial ports present. The first MstSMS row
''' then supplies the numbers, names, flags and ports. The message-content and timing options are
''' read through Get_Setting under the "SMSSetting" section. Save writes the same options back
''' through Set_Setting, then makes sure MstSMS has a row and updates it. The checkbox options
''' round-trip as CheckState values, and the remaining handlers limit keystrokes, check the SMS size
''' and open Device Manager.
''' </summary>
Public Class frmSMSSetting
    Dim myPort As Array

    Private Sub frmSMSSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GetPortNames can return an empty array; UBound is then -1 and the loop adds nothing to
        ' either list.
        myPort = System.IO.Ports.SerialPort.GetPortNames()
        For i = 0 To UBound(myPort)
            cmbSendPort.Items.Add(myPort(i))
            cmbReadPort.Items.Add(myPort(i))
        Next i
        dr = ExecuteReader("SELECT * From MstSMS")
        ' Only the first row is read, and with no row the controls keep their designer values. The
        ' Chk columns must hold non-null values convertible to Boolean for the Checked
        ' assignments.
        If dr.Read Then
            chkSMSNo1.Checked = dr("ChkSMSNo1")
            chkSMSNo2.Checked = dr("ChkSMSNo2")
            chkSMSNo3.Checked = dr("ChkSMSNo3")
            chkPatient.Checked = dr("ChkPatient")
            chkReferenceDoctor.Checked = dr("ChkReferenceDoctor")
            txtSMSNo1.Text = dr("SMSNo1").ToString
            txtSMSNo2.Text = dr("SMSNo2").ToString
            txtSMSNo3.Text = dr("SMSNo3").ToString
            txtSMSNo1Name.Text = dr("SMSNo1Name").ToString
            txtSMSNo2Name.Text = dr("SMSNo2Name").ToString
            txtSMSNo3Name.Text = dr("SMSNo3Name").ToString
            cmbSendPort.Text = dr("SMSSendPort").ToString
            cmbReadPort.Text = dr("SMSReadPort").ToString
        End If
        ' The reader is closed whether or not a row was found.
        dr.Close()

        Dim str As String
        str = Get_Setting("SMSSetting", "LabNo", "", 1, 0, 0, 0, 0)
        Dim ch As Integer
        ' An option never saved (Nothing or empty) shows as checked, as does "1"; any other stored
        ' value, for example "0", unchecks it. The same mapping is repeated for Date, PatientName,
        ' Gender, Age and AgeType below.
        Select Case str
            Case Nothing, "", "1"
                ch = 1
            Case Else
                ch = 0
        End Select
        If ch = 1 Then
            chkLabNo.CheckState = CheckState.Checked
        Else
            chkLabNo.CheckState = CheckState.Unchecked
        End If

        Dim str5 As String
        str5 = Get_Setting("SMSSetting", "Date", "", 1, 0, 0, 0, 0)
        Dim ch1 As Integer
        Select Case str5
            Case Nothing, "", "1"
                ch1 = 1
            Case Else
                ch1 = 0
        End Select
        If ch1 = 1 Then
            chkDate.CheckState = CheckState.Checked
        Else
            chkDate.CheckState = CheckState.Unchecked
        End If
        ' Text options are loaded as stored, so an option never saved leaves its box empty.
        txtDateFormat.Text = Get_Setting("SMSSetting", "DateFormat", "", 1, 0, 0, 0, 0)


        Dim str3 As String
        str3 = Get_Setting("SMSSetting", "PatientName", "", 1, 0, 0, 0, 0)
        Dim ch3 As Integer
        Select Case str3
            Case Nothing, "", "1"
                ch3 = 1
            Case Else
                ch3 = 0
        End Select
        If ch3 = 1 Then
            chkPatientName.CheckState = CheckState.Checked
        Else
            chkPatientName.CheckState = CheckState.Unchecked
        End If

        Dim str2 As String
        str2 = Get_Setting("SMSSetting", "Gender", "", 1, 0, 0, 0, 0)
        Dim ch2 As Integer
        Select Case str2
            Case Nothing, "", "1"
                ch2 = 1
            Case Else
                ch2 = 0
        End Select
        If ch2 = 1 Then
            chkGender.CheckState = CheckState.Checked
        Else
            chkGender.CheckState = CheckState.Unchecked
        End If

        Dim StrAge As String
        StrAge = Get_Setting("SMSSetting", "Age", "", 1, 0, 0, 0, 0)
        Dim ChAge As Integer
        Select Case StrAge
            Case Nothing, "", "1"
                ChAge = 1
            Case Else
                ChAge = 0
        End Select
        If ChAge = 1 Then
            chkAge.CheckState = CheckState.Checked
        Else
            chkAge.CheckState = CheckState.Unchecked
        End If

        Dim StrAgeType As String
        StrAgeType = Get_Setting("SMSSetting", "AgeType", "", 1, 0, 0, 0, 0)
        Dim ChAgeType As Integer
        Select Case StrAgeType
            Case Nothing, "", "1"
                ChAgeType = 1
            Case Else
                ChAgeType = 0
        End Select
        If ChAgeType = 1 Then
            chkAgeType.CheckState = CheckState.Checked
        Else
            chkAgeType.CheckState = CheckState.Unchecked
        End If

        txtSMSSize.Text = Get_Setting("SMSSetting", "SMSSize", "", 1, 0, 0, 0, 0)
        txtDays.Text = Get_Setting("SMSSetting", "CancelDays", "", 1, 0, 0, 0, 0)
        txtHours.Text = Get_Setting("SMSSetting", "CancelHours", "", 1, 0, 0, 0, 0)
        txtMinutes.Text = Get_Setting("SMSSetting", "CancelMinutes", "", 1, 0, 0, 0, 0)
        txtSeconds.Text = Get_Setting("SMSSetting", "CancelSeconds", "", 1, 0, 0, 0, 0)

        txtDDays.Text = Get_Setting("SMSSetting", "DeleteDays", "", 1, 0, 0, 0, 0)
        txtDHours.Text = Get_Setting("SMSSetting", "DeleteHours", "", 1, 0, 0, 0, 0)
        txtDMinutes.Text = Get_Setting("SMSSetting", "DeleteMinutes", "", 1, 0, 0, 0, 0)
        txtDSeconds.Text = Get_Setting("SMSSetting", "DeleteSeconds", "", 1, 0, 0, 0, 0)
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim txtImgColumn As New DataGridViewImageCell
    End Sub


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' In the CheckState enum Checked is 1 and Unchecked is 0, so a checked box saves the value
        ' Load maps back to checked.
        Set_Setting("SMSSetting", "LabNo", chkLabNo.CheckState, 1, 0, 0, 0)
        Set_Setting("SMSSetting", "Date", chkDate.CheckState, 1, 0, 0, 0)

        Set_Setting("SMSSetting", "DateFormat", txtDateFormat.Text, 1, 0, 0, 0)

        Set_Setting("SMSSetting", "PatientName", chkPatientName.CheckState, 1, 0, 0, 0)
        Set_Setting("SMSSetting", "Gender", chkGender.CheckState, 1, 0, 0, 0)
        Set_Setting("SMSSetting", "Age", chkAge.CheckState, 1, 0, 0, 0)
        Set_Setting("SMSSetting", "AgeType", chkAgeType.CheckState, 1, 0, 0, 0)
        ' Only SMSSize is trimmed; the cancel and delete values are saved exactly as typed.
        Set_Setting("SMSSetting", "SMSSize", txtSMSSize.Text.Trim, 1, 0, 0, 0)

        Set_Setting("SMSSetting", "CancelDays", txtDays.Text, 1, 0, 0, 0)
        Set_Setting("SMSSetting", "CancelHours", txtHours.Text, 1, 0, 0, 0)
        Set_Setting("SMSSetting", "CancelMinutes", txtMinutes.Text, 1, 0, 0, 0)
        Set_Setting("SMSSetting", "CancelSeconds", txtSeconds.Text, 1, 0, 0, 0)

        Set_Setting("SMSSetting", "DeleteDays", txtDDays.Text, 1, 0, 0, 0)
        Set_Setting("SMSSetting", "DeleteHours", txtDHours.Text, 1, 0, 0, 0)
        Set_Setting("SMSSetting", "DeleteMinutes", txtDMinutes.Text, 1, 0, 0, 0)
        Set_Setting("SMSSetting", "DeleteSeconds", txtDSeconds.Text, 1, 0, 0, 0)


        sql = "Select SMSNo1 From MstSMS"
        ' ExecuteScalar yields Nothing only when MstSMS has no rows, so this inserts the row the
        ' UPDATEs below need. An existing row with a null SMSNo1 returns DBNull rather than
        ' Nothing, so no row is added in that case.
        If ExecuteScalar(sql) Is Nothing Then
            ExecuteNonQuery("Insert Into MstSMS (SMSNo1) Values('" & Replace(txtSMSNo1.Text, "'", "''") & "')")
        End If
        ' Apostrophes are doubled so that a value containing one stays inside its quoted SQL
        ' literal, e.g. O'Neil is written as 'O''Neil'.
        sql = "Update MstSMS set SMSNo1 = '" & Replace(txtSMSNo1.Text, "'", "''") & "'"
        ExecuteNonQuery(sql)
        ' With no WHERE clause, every MstSMS row receives these values. Each CheckState
        ' concatenates as its number, so the Chk columns get 1 or 0.
        sql = "Update MstSMS set ChkSMSNo1=" & chkSMSNo1.CheckState & ", SMSNo1 = '" & Replace(txtSMSNo1.Text, "'", "''") & "', SMSNo1Name = '" & Replace(txtSMSNo1Name.Text, "'", "''") & "',ChkSMSNo2=" & chkSMSNo2.CheckState & ", SMSNo2 = '" & Replace(txtSMSNo2.Text, "'", "''") & "', SMSNo2Name = '" & Replace(txtSMSNo2Name.Text, "'", "''") & "',ChkSMSNo3=" & chkSMSNo3.CheckState & ",  SMSNo3 = '" & Replace(txtSMSNo3.Text, "'", "''") & "', SMSNo3Name = '" & Replace(txtSMSNo3Name.Text, "'", "''") & "',ChkPatient=" & chkPatient.CheckState & ", ChkReferenceDoctor=" & chkReferenceDoctor.CheckState & ", SMSSendPort='" & Replace(cmbSendPort.Text, "'", "''") & "',SMSReadPort='" & Replace(cmbReadPort.Text, "'", "''") & "'"
        ExecuteNonQuery(sql)

        MsgBox("Data Saved ...")
        chkSMSNo1.Focus()
    End Sub

    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSMSNo1.KeyPress
        ' Enter is turned into Tab so focus moves to the next control in tab order. Only txtSMSNo1
        ' is wired to this handler.
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtSMSSize_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSMSSize.Validated
        ' IsNumeric guards CInt, so non-numeric text passes without a message. CInt rounds, so
        ' "160.6" becomes 161 and is rejected, while "160.4" passes. Validated fires after focus
        ' has left, so Focus pulls it back; the text itself is left unchanged.
        If IsNumeric(txtSMSSize.Text) AndAlso CInt(txtSMSSize.Text) > 160 Then
            MsgBox("Maximum SMS Size is 160 Character")
            txtSMSSize.Focus()
        End If
    End Sub

    Private Sub txtDays_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDays.KeyPress, txtHours.KeyPress, txtMinutes.KeyPress, txtSeconds.KeyPress
        ' Each typed key is replaced by the character whose code onlynum returns for the typed
        ' key's code. Only the four cancel fields use this handler; the delete fields accept any
        ' key.
        e.KeyChar = Chr(onlynum(Asc(e.KeyChar)))
    End Sub

    Private Sub btnShowHiddenPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowHiddenPort.Click
        Dim MyScript As New Process
        MyScript.StartInfo.FileName = "cmd.exe"
        ' The variable is set inside the cmd process, and Device Manager inherits it because it is
        ' started from that same shell. Device Manager then also lists devices that are not
        ' currently connected. The /c switch ends the shell once start has launched Device
        ' Manager.
        MyScript.StartInfo.Arguments = " /c set ""devmgr_show_nonpresent_devices=1"" && start devmgmt.msc"
        MyScript.Start()
    End Sub
End Class
