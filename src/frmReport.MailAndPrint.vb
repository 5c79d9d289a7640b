Imports System.IO
Imports System.Data.SqlClient
Imports System.Net
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports System.Net.Mail

Partial Public Class frmReport
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Wired to the viewer's Mail button in frmReport_Load. It needs IsEmail "Y" and the "F" right,
    ''' builds a recipient list from MstMail and the doctor's address, exports crReport to a PDF
    ''' file, mails it, and then deletes the file.
    ''' </summary>
    Private Sub DoMail(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsEmail = "Y" Then
        Else
            MsgBox("This Facility is Not Available")
            Exit Sub
        End If
        ' The rights letters for FrmMail come from Get_Right for the current user.
        FrmMail.AccessibleDescription = Get_Right(UserCode, 101)
        FrmMail.MdiParent = mdiParent1
        FrmMail.StartPosition = FormStartPosition.CenterScreen
        If (FrmMail.AccessibleDescription.Contains("F")) Then

            Dim MailId As String = ""
            Dim ChkMailId1 As Boolean = False
            Dim ChkMailId2 As Boolean = False
            Dim ChkMailId3 As Boolean = False
            Dim ChkDoctorEmail As Boolean = False
            Dim M1 As String = "'"
            Dim M2 As String = "'"
            Dim M3 As String = "'"
            Dim CMD As String = "'"

            ' Only the first MstMail row decides the recipients.
            rd = ExecuteReader("Select Top 1 * From MstMail")
            If rd.Read Then
                ChkMailId1 = rd("ChkMailId1")
                ChkMailId2 = rd("ChkMailId2")
                ChkMailId3 = rd("ChkMailId3")
                ChkDoctorEmail = rd("ChkReferenceDoctor")
                ' Each ticked, non-empty address is appended with a comma, so ticking only boxes 1
                ' and 3 gives the MailId1 value, a comma, and the MailId3 value.
                If ChkMailId1 = True Then
                    If rd("MailId1") <> "" Then
                        If MailId = "" Then
                            MailId = rd("MailId1")
                        Else
                            MailId = MailId & "," & rd("MailId1")
                        End If

                    End If
                End If
                If ChkMailId2 = True Then
                    If rd("MailId2") <> "" Then
                        If MailId = "" Then
                            MailId = rd("MailId2")
                        Else
                            MailId = MailId & "," & rd("MailId2")
                        End If

                    End If
                End If
                If ChkMailId3 = True Then
                    If rd("MailId3") <> "" Then
                        If MailId = "" Then
                            MailId = rd("MailId3")
                        Else
                            MailId = MailId & "," & rd("MailId3")
                        End If

                    End If
                End If
                ' Single quotes in the doctor's name are doubled so the SQL literal stays intact.
                Dim DocMailID As String = ExecuteScalar("Select Email From MstDoctor Where DoctorName='" & Replace(DoctorName, "'", "''") & "'")
                If ChkDoctorEmail = True And DocMailID <> "" Then
                    If MailId = "" Then
                        MailId = DocMailID
                    Else
                        MailId = MailId & "," & DocMailID
                    End If
                End If
            End If
            rd.Close()
            ' With no recipient, nothing is exported or sent.
            If MailId = "" Then
                MsgBox("Mail Id Not Found ! ! ! ")
                Exit Sub
            End If
            Dim Subject As String = PatientName
            Dim SenderId As String = ""
            Dim SenderPassword As String = ""
            Dim SmtpPort As String = ""
            Dim SmtpHost As String = ""
            Dim SmtpSsl As Boolean = False
            Dim SenderAlias As String = ""

            ' Sender settings come from a second read of the first MstMail row.
            rd = ExecuteReader("SELECT * From MstMail")
            If rd.Read Then
                SenderId = rd("MailId").ToString
                SenderPassword = DecryptH(rd("MailPassword").ToString, "")
                ' A Null port becomes an empty string, which the port check below treats as not
                ' set.
                SmtpPort = IIf(IsDBNull(rd("SmtpPort")) = True, "", rd("SmtpPort"))
                SmtpHost = rd("SmtpHost").ToString
                SmtpSsl = IIf(rd("SmtpSsl") = True, True, False)
                SenderAlias = rd("SenderName")
            Else
                rd.Close()
                MsgBox("Sender Detail Not Found ! ! ! ")
                Exit Sub
            End If
            rd.Close()

            Dim SmtpMail As SmtpClient = New SmtpClient()
            SmtpMail.Credentials = New NetworkCredential(SenderId, SenderPassword)
            ' A port not set (Null, or 0 as E-Mail Setting saves a blank one) keeps the default, 25.
            If Val(SmtpPort) > 0 Then SmtpMail.Port = SmtpPort
            SmtpMail.Host = SmtpHost
            SmtpMail.EnableSsl = SmtpSsl

            mail = New MailMessage
            ' The comma-joined list is split back into single addresses for mail.To.
            Dim mailAr() As String = MailId.Split(",")

            Try
                Dim Filename As String
                Dim Sfile As String
                ' The PDF is written to a TestReport folder under the program folder, which is
                ' created when missing.
                Dim foldername As String = Application.StartupPath & "\TestReport"
                If My.Computer.FileSystem.DirectoryExists(foldername) = False Then
                    My.Computer.FileSystem.CreateDirectory(foldername)
                End If
                Sfile = foldername & "\"
                Filename = Trim(OnlineLabId)
                ' The file is named from the trimmed OnlineLabId and the report name, so lab id
                ' L12 and report CBC give "L12_CBC.Pdf".
                Filename = Filename & "_" & ReportName & ".Pdf"
                Sfile = Sfile + Filename

                Dim CrDest As DiskFileDestinationOptions = New DiskFileDestinationOptions()
                Dim CrFormat As PdfRtfWordFormatOptions = New PdfRtfWordFormatOptions()
                CrDest.DiskFileName = Sfile

                Dim CrExportOptions As ExportOptions
                ' The report shown in the viewer is exported to that file before the message is
                ' built.
                With crReport
                    CrExportOptions = .ExportOptions
                    With CrExportOptions
                        .ExportDestinationType = ExportDestinationType.DiskFile
                        .ExportFormatType = ExportFormatType.PortableDocFormat
                        .DestinationOptions = CrDest
                        .FormatOptions = CrFormat
                    End With
                    .Export()
                End With

                mail.From = New MailAddress(SenderId, SenderAlias, System.Text.Encoding.UTF8)
                ' The counter is a Byte, so the loop handles up to 256 addresses.
                For i As Byte = 0 To mailAr.Length - 1
                    mail.To.Add(mailAr(i))
                Next
                mail.Subject = Subject
                ' An empty body, as .NET sends by default; Mono's SmtpClient fails on a missing one.
                mail.Body = ""
                mail.Attachments.Add(New Attachment(Sfile))
                mail.DeliveryNotificationOptions = DeliveryNotificationOptions.OnFailure
                ' Replies go to the whole recipient list, since the collection accepts a
                ' comma-separated string.
                mail.ReplyToList.Add(MailId)
                SmtpMail.Send(mail)
                mail.Dispose()
                ' The file is removed only after a successful send; a failure leaves it in the
                ' folder.
                Kill(Sfile)
                MsgBox("Mail Sent")
            Catch ex As Exception
                ' Failures are shown as a message only, and no exception leaves this handler.
                MsgBox(ex.Message)
                Exit Sub
            Finally
                mail.Dispose()
            End Try
        Else
            ' Without the "F" right, the mail is refused.
            Deny()
        End If
    End Sub

    ''' <summary>
    ''' Called from the Print button and from Ctrl+P. OPD software skips the "P" right check. For
    ''' patient reports it asks about dues, asks before printing again, picks the configured
    ''' printer, and after printing records what was printed.
    ''' </summary>
    Private Sub DoPrint(ByVal sender As Object, ByVal e As System.EventArgs)
        If SoftwareType = "OPD" Then
        Else
            If Me.AccessibleDescription.Contains("P") Then
            Else
                Deny()
                Exit Sub
            End If
        End If
        Dim pd As New PrintDialog()
        Dim Setting As New PrinterSettings()
        Dim PageSetup As New System.Drawing.Printing.PageSettings(Setting)

        Dim Cont As Boolean
        If Me.AccessibleName = "PatientReport" Then
            ' The due prompt is used only when the AskDuePrint setting is "1".
            Dim AskDue As String = Get_Setting("AskDuePrint", "IsEnabled", "", 1, 0, 0, 0, 0)
            If AskDue = "1" Then
                ' Tag holds the patient id for these queries.
                sql = "Select DueAmount From MstPatient Where PatientId=" & Tag
                If ExecuteScalar(sql) Is Nothing = False Then
                    If Val(ExecuteScalar(sql)) > 0 Then
                        ' Answering No also clears SelectiveCatagory, so the next print starts
                        ' with no category selection.
                        If MsgBox("Amount Due ! Want to Print Report ? ", MsgBoxStyle.YesNo) = vbNo Then
                            SelectiveCatagory = ""
                            Exit Sub
                        End If
                    End If
                End If
            End If

            Dim ReportPrinted As String = "N"
            ' SelectiveCatagory is a comma list of category ids; the report counts as printed if
            ' MstPrint has a row for any of them for this patient.
            If SelectiveCatagory <> "" Then
                sql = "Select Top 1 CatagoryId From MstPrint Where CatagoryId In (" & SelectiveCatagory & ") And PatientId=" & Tag
                ReportPrinted = IIf(IsDBNull(ExecuteScalar(sql)) = True, "N", IIf(ExecuteScalar(sql) Is Nothing, "N", "Y"))
            Else
                ' Without a category selection, the patient-wide ReportPrinted flag decides.
                sql = "Select ReportPrinted From MstPatient Where PatientId=" & Tag
                ReportPrinted = IIf(IsDBNull(ExecuteScalar(sql)) = True, "N", ExecuteScalar(sql))
            End If

            If ReportPrinted Is Nothing = False Then
                ' Any value other than "Y" counts as not printed.
                If ReportPrinted <> "Y" Then ReportPrinted = "N"
            End If
            If ReportPrinted = "Y" Then
                If MsgBox("Report Already Printed ! Want to Print Report Again ? ", MsgBoxStyle.YesNo) = vbYes Then ReportPrinted = "N"
            End If
            If ReportPrinted = "Y" Then
                Exit Sub
            End If

            ' The printer is looked up for the current format CrFormat; "Default" or an empty name
            ' leaves the system default printer.
            Dim PrinterName As String = Get_Setting("TestReport", "DefaultPrinter", "", 1, CrFormat, 0, 0, 0).ToString
            If (UCase(PrinterName) = "DEFAULT" Or PrinterName = "") Then
            Else
                Dim Valid As Boolean = False
                Dim InstalledName As String
                ' The name must equal an installed printer's name exactly.
                For Each pkInstalledPrinters In Printing.PrinterSettings.InstalledPrinters
                    InstalledName = pkInstalledPrinters
                    If (PrinterName = InstalledName) Then
                        Valid = True
                        Exit For
                    End If
                Next
                If Valid = True Then
                    crReport.PrintOptions.PrinterName = PrinterName
                    ' Copies the report's printer and page settings into Setting, so the dialog
                    ' opens on that printer.
                    crReport.PrintOptions.CopyTo(Setting, PageSetup)
                Else
                    ' An unknown printer is reported, and printing continues with the default
                    ' settings.
                    MsgBox("Printer [" & PrinterName & "] Not Found ! ! ! ")
                End If
            End If
        End If

        pd.PrinterSettings = Setting
        pd.AllowSomePages = False
        pd.AllowSelection = False
        ' Page ranges are allowed; the chosen FromPage and ToPage are passed to PrintToPrinter.
        pd.AllowSomePages = True
        Cont = True
        ' The dialog repeats only when printing fails with an invalid printer name; OK with a
        ' successful print or Cancel ends the loop.
        Do While Cont = True
            Try
                If pd.ShowDialog() = DialogResult.OK Then
                    Dim PrinterSettings As PrinterSettings = pd.PrinterSettings

                    crReport.PrintOptions.PrinterName = PrinterSettings.PrinterName
                    crReport.PrintToPrinter(PrinterSettings.Copies, PrinterSettings.Collate, _
                                             PrinterSettings.FromPage, PrinterSettings.ToPage)
                    Cont = False

                    If Me.AccessibleName = "PatientReport" Then
                        ' Empty entries are skipped, so "3,,7" records categories 3 and 7, each
                        ' only if MstPrint has no row for it yet.
                        Dim strAr() As String = SelectiveCatagory.Split(",")
                        For i As Int32 = 0 To strAr.Length - 1
                            If strAr(i).ToString <> "" Then
                                sql = "Select CatagoryId  From MstPrint Where PatientId =" & Tag & " And CatagoryId=" & strAr(i)
                                If ExecuteScalar(sql) Is Nothing Then
                                    ExecuteNonQuery("Insert Into MstPrint (PatientId,CatagoryId,ReportPrinted) Values (" & Tag & "," & strAr(i) & ",'Y')")
                                End If
                            End If
                        Next
                        ' The patient is marked printed as well, which the check without a
                        ' category selection reads.
                        ExecuteNonQuery("Update MstPatient Set ReportPrinted='Y' Where PatientId=" & Tag)
                    End If
                Else
                    Cont = False
                End If
            Catch ex As System.ComponentModel.Win32Exception
                ' An invalid printer name falls through and reopens the dialog; any other Win32
                ' error is raised again.
                If ex.Message.ToUpper.StartsWith("The printer name is invalid".ToUpper) Then
                Else
                    Throw
                End If
            End Try
        Loop
    End Sub

    Private Sub DoClose(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub frmReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview, set in Load, lets the form see these keys before the viewer; Escape, F4 and
        ' Ctrl+C close the form.
        If (e.KeyCode = Keys.Escape Or e.KeyCode = Keys.F4) Or (e.Control = True And e.KeyCode = Keys.C) Then
            e.Handled = True 'Cancel This Will Not Fired
            Me.Close()
        End If
        ' Keys.Next and Keys.Prior are Page Down and Page Up.
        If e.KeyCode = Keys.Next Then
            e.Handled = True 'Cancel This Will Not Fired
            crvReport.ShowNextPage()
        End If
        If e.KeyCode = Keys.Prior Then
            e.Handled = True 'Cancel This Will Not Fired
            crvReport.ShowPreviousPage()
        End If
        If e.Control = True And e.KeyCode = Keys.P Then
            e.Handled = True
            DoPrint(sender, e)
        End If
        If e.KeyCode = Keys.F5 Then
            e.Handled = True 'Cancel This Will Not Fired
            crvReport.Refresh()
        End If
        If e.Control = True And e.KeyCode = Keys.Home Then
            e.Handled = True
            crvReport.ShowFirstPage()
        End If
        If e.Control = True And e.KeyCode = Keys.End Then
            e.Handled = True
            crvReport.ShowLastPage()
        End If
    End Sub

    ''' <summary>
    ''' Hides the viewer's own print button and adds Mail, SMS, Print, a format list and Close to
    ''' the viewer's tool strip, so printing goes through DoPrint's checks.
    ''' </summary>
    Private Sub frmReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        crvReport.ShowPrintButton = False
        Me.WindowState = Windows.Forms.FormWindowState.Maximized
        For Each ctl As Control In crvReport.Controls
            If TypeOf (ctl) Is ToolStrip Then
                Dim btnMail As New ToolStripButton
                btnMail.Text = "Mail"
                CType(ctl, ToolStrip).Items.Add(btnMail)
                AddHandler btnMail.Click, AddressOf DoMail

                Dim btnSms As New ToolStripButton
                btnSms.Text = "SMS"
                CType(ctl, ToolStrip).Items.Add(btnSms)
                AddHandler btnSms.Click, AddressOf DoSms

                Dim btnPrint As New ToolStripButton
                btnPrint.Text = "Print"
                CType(ctl, ToolStrip).Items.Add(btnPrint)
                AddHandler btnPrint.Click, AddressOf DoPrint

                Dim lblFormat As New ToolStripLabel
                CType(ctl, ToolStrip).Items.Add(lblFormat)
                lblFormat.Text = "Format : "

                Dim cmbFmt As New System.Windows.Forms.ToolStripComboBox
                CType(ctl, ToolStrip).Items.Add(cmbFmt)
                AddHandler cmbFmt.SelectedIndexChanged, AddressOf ChangeFormat

                If Me.AccessibleName = "PatientReport" Then
                    ' Patient reports list the TestReport formats stored in MstRegistry above 0;
                    ' if none are stored, format "1" is offered.
                    rd = ExecuteReader("Select Distinct ReportFormat from MstRegistry where [Section] = 'TestReport' And ReportFormat>0")
                    cmbFmt.Items.Clear()
                    Do While rd.Read
                        cmbFmt.Items.Add(rd("ReportFormat"))
                    Loop
                    If cmbFmt.Items.Count = 0 Then
                        cmbFmt.Items.Add("1")
                    End If
                ElseIf Me.AccessibleName = "PatientBill" Then
                    cmbFmt.Items.Clear()
                    ' Bill formats are numbered from 1 up to the number of items in
                    ' frmSettings.cmbBillFmt.
                    For i As Int32 = 1 To frmSettings.cmbBillFmt.Items.Count
                        cmbFmt.Items.Add(i)
                    Next
                End If
                If Me.AccessibleName = "PatientReport" Then
                    ' The saved default format, or 1 when none is saved, becomes CrFormat, which
                    ' DoPrint also uses to find the printer.
                    CrFormat = IIf(Get_Setting("TestReport", "SetAsDefault", "", 1, 0, 0, 0, 0) = "", 1, Get_Setting("TestReport", "SetAsDefault", "", 1, 0, 0, 0, 0))
                ElseIf Me.AccessibleName = "PatientBill" Then
                    CrFormat = IIf(Get_Setting("PatientBill", "SetAsDefault", "", 1, 0, 0, 0, 0) = "", 1, Get_Setting("PatientBill", "SetAsDefault", "", 1, 0, 0, 0, 0))
                End If
                cmbFmt.Text = CrFormat

                Dim btnClose As New ToolStripButton
                btnClose.Text = "Close"
                CType(ctl, ToolStrip).Items.Add(btnClose)
                AddHandler btnClose.Click, AddressOf DoClose
            End If
        Next
    End Sub

    Private Sub frmReport_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
    End Sub

    ''' <summary>
    ''' The report is built only after the form is shown, chosen by AccessibleName, and then bound
    ''' to the viewer.
    ''' </summary>
    Private Sub frmReport_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Me.AccessibleName = "PatientReport" Then
            PatientReport()
        ElseIf Me.AccessibleName = "PatientBill" Then
            PatientBill()
        End If
        crvReport.ReportSource = crReport
        crReport.Refresh()
        Me.crvReport.Refresh()
        SendKeys.Send("{Tab}") : SendKeys.Send("{Tab}")
        ' Set only after the report has been built and bound.
        ReportFormLoaded = True
    End Sub

    ''' <summary>
    ''' Reads a whole file into a byte array and stores it in the given field of the row.
    ''' </summary>
    Private Sub LoadImage(ByVal objDataRow As System.Data.DataRow, ByVal strImageField As String, ByVal FilePath As String)
        Try
            Dim objFileStream As New System.IO.FileStream(FilePath, IO.FileMode.Open, IO.FileAccess.Read)
            Dim arrBytBLOBData(CInt(objFileStream.Length)) As Byte
            objFileStream.Read(arrBytBLOBData, 0, CInt(objFileStream.Length))
            objFileStream.Close()
            objDataRow(strImageField) = arrBytBLOBData
        Catch ex As Exception
            ' Only the message of the original error is passed on; its type and stack are not
            ' kept.
            Throw New Exception(ex.Message)
        End Try
    End Sub

End Class
