''' <summary>
''' Mail settings. MstMail holds one row: the sender's account and SMTP server, and the mail ids
''' that a report mailed from the report window goes to (frmReport.DoMail reads it).
''' </summary>
Public Class FrmMail

    Private Sub FrmMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dr = ExecuteReader("Select Top 1 * From MstMail")
        If dr.Read Then
            txtMailId.Text = dr("MailId").ToString
            txtMailPassword.Text = DecryptH(dr("MailPassword").ToString, "")
            txtSenderName.Text = dr("SenderName").ToString
            txtSmtpHost.Text = dr("SmtpHost").ToString
            txtSmtpPort.Text = dr("SmtpPort").ToString
            chkSmtpSsl.Checked = dr("SmtpSsl")
            chkMailId1.Checked = dr("ChkMailId1")
            txtMailId1.Text = dr("MailId1").ToString
            chkMailId2.Checked = dr("ChkMailId2")
            txtMailId2.Text = dr("MailId2").ToString
            chkMailId3.Checked = dr("ChkMailId3")
            txtMailId3.Text = dr("MailId3").ToString
            chkReferenceDoctor.Checked = dr("ChkReferenceDoctor")
        End If
        dr.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The Update below has no Where, as the table keeps a single row; a first save adds it.
        If ExecuteScalar("Select Count(*) From MstMail") = 0 Then ExecuteNonQuery("Insert Into MstMail (MailId) Values ('')")
        Dim c As Common.DbCommand = cn.CreateCommand()
        c.CommandText = "Update MstMail Set MailId=@MailId, MailPassword=@MailPassword, SenderName=@SenderName, SmtpHost=@SmtpHost, SmtpPort=@SmtpPort, SmtpSsl=@SmtpSsl, ChkMailId1=@ChkMailId1, MailId1=@MailId1, ChkMailId2=@ChkMailId2, MailId2=@MailId2, ChkMailId3=@ChkMailId3, MailId3=@MailId3, ChkReferenceDoctor=@ChkReferenceDoctor"
        AddParameter(c, "@MailId", txtMailId.Text.Trim)
        AddParameter(c, "@MailPassword", EncryptH(txtMailPassword.Text))
        AddParameter(c, "@SenderName", txtSenderName.Text.Trim)
        AddParameter(c, "@SmtpHost", txtSmtpHost.Text.Trim)
        AddParameter(c, "@SmtpPort", CInt(Val(txtSmtpPort.Text)))
        AddParameter(c, "@SmtpSsl", chkSmtpSsl.Checked)
        AddParameter(c, "@ChkMailId1", chkMailId1.Checked)
        AddParameter(c, "@MailId1", txtMailId1.Text.Trim)
        AddParameter(c, "@ChkMailId2", chkMailId2.Checked)
        AddParameter(c, "@MailId2", txtMailId2.Text.Trim)
        AddParameter(c, "@ChkMailId3", chkMailId3.Checked)
        AddParameter(c, "@MailId3", txtMailId3.Text.Trim)
        AddParameter(c, "@ChkReferenceDoctor", chkReferenceDoctor.Checked)
        c.ExecuteNonQuery()
        MsgBox("Data Saved ...")
        txtMailId.Focus()
    End Sub

    ''' <summary>
    ''' The password is kept the way DecryptH reads it back: two hex digits for each character
    ''' code, so "ab" is stored as "6162".
    ''' </summary>
    Private Function EncryptH(ByVal Text As String) As String
        Dim Hex As New System.Text.StringBuilder
        For Each Ch As Char In Text
            Hex.Append(AscW(Ch).ToString("X2"))
        Next
        Return Hex.ToString
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
