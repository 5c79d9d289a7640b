' Runs the report-format settings window: it loads the stored report formats, shows each format's
' headers, footers, fonts, margins and print options, and writes them back per format number.
' Shown fills the format list and then drives cmbReportFormat_TextChanged, which reads each
' setting with Get_Setting. btnSave_Click writes the same keys with Set_Setting under the number
' typed in cmbReportFormat. The FontKeys table and the Ctl lookup let one loop in each direction
' handle every font row by control name. The shared fields FormLoaded, Fmt, LastView and
' PageSetting carry state between loading and saving.
Partial Public Class frmPatientReportSetting
    Inherits System.Windows.Forms.Form

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' CW and CH hold the form size from the previous resize, so each pass scales controls by the
    ''' relative change since then. For example, a width going from 800 to 1000 gives a scale of
    ''' 0.25, so a 200-wide control grows by 50 and a control at Left 40 moves to 50.
    ''' </summary>
    Private Sub frmPatientReportSetting_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim sglScaleX As Double
        Dim sglScaleY As Double
        Dim ctl As Control

        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        sglScaleX = (Me.Width - CW) / CW
        sglScaleY = (Me.Height - CH) / CH
        For Each ctl In Me.Controls
            With ctl
                .Width += CInt(ctl.Width * sglScaleX)
                .Height += CInt(ctl.Height * sglScaleY)
                .Left += CInt(ctl.Left * sglScaleX)
                .Top += CInt(ctl.Top * sglScaleY)
            End With
        Next
        ' Storing the new size keeps the next resize relative to this one rather than to the first
        ' size.
        CW = Me.Width
        CH = Me.Height
    End Sub

    Private Sub frmPatientReportSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objP As String
        Dim count As Integer
        IW = Me.Width
        IH = Me.Height
        ' The margin button is shown only for these two ShortName values, compared
        ' case-insensitively.
        If UCase(ShortName) = "IXSAVIK" OrElse UCase(ShortName) = "BRIROLIN" Then
            count = 1
        Else
            count = 0
        End If
        If count > 0 Then
            Me.btnMargin.Visible = True
        Else
            Me.btnMargin.Visible = False
        End If

        ' "Default" is added first, so index 0 is always that entry and the installed printers
        ' follow it.
        Me.cmbPrinter.Items.Add("Default")
        For Each objP In Drawing.Printing.PrinterSettings.InstalledPrinters
            Me.cmbPrinter.Items.Add(objP)
        Next
        Me.cmbPrinter.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The font settings this form edits: the key under TestReport and the name its controls end
    ''' with (txtN name, txtS size, chkB bold, chkU underline, chkI italic, txtC colour, cmbA align).
    ''' </summary>
    Private ReadOnly FontKeys As String(,) = {{"LabName", "LabName"}, {"Address", "Address"}, {"Phone", "Phone"}, {"Profile", "ProfileName"}, {"TestGroup", "GroupName"}, {"TestSubGroup", "SubGroupName"}, {"TestHeading", "TestHeading"}, {"TestName", "TestName"}, {"AbnormalValue", "AbnormalValue"}}

    ''' <summary>
    ''' Searches child containers too and returns the first match, so a missing name raises an index
    ''' error. The result is Object, so callers set Rtf, Checked, Text or BackColor through late
    ''' binding.
    ''' </summary>
    Private Function Ctl(ByVal Name As String) As Object
        Return Me.Controls.Find(Name, True)(0)
    End Function

    ''' <summary>
    ''' Lists the stored report formats and shows the default one, as the Test Report page of
    ''' frmSettings does.
    ''' </summary>
    Private Sub frmPatientReportSetting_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        cmbFormat.SelectedIndex = 0
        cmbBoxLine.SelectedIndex = 0
        ' Every distinct positive format number that has TestReport rows becomes a choice in the
        ' list.
        rd = ExecuteReader("Select Distinct ReportFormat from MstRegistry where [Section] = 'TestReport' And ReportFormat>0")
        cmbReportFormat.Items.Clear()
        While rd.Read
            cmbReportFormat.Items.Add(rd("ReportFormat"))
        End While
        rd.Close()
        ' With no stored format, "1" is offered so the page still has something to edit.
        If cmbReportFormat.Items.Count = 0 Then cmbReportFormat.Items.Add("1")
        cmbReportFormat.Text = Get_Setting("TestReport", "SetAsDefault", "", 1, 0, 0, 0, 0)
        If cmbReportFormat.Text = "" Then cmbReportFormat.Text = "1"
        ' FormLoaded is set only after the combo text is filled, so the TextChanged raised above
        ' returns at its first check if FormLoaded was False; the explicit call then loads the
        ' page once.
        FormLoaded = True
        cmbReportFormat_TextChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Shows the settings of the format in cmbReportFormat. A format with no TestReport row is new:
    ''' it starts as a copy of the format viewed before it (LastView).
    ''' </summary>
    Private Sub cmbReportFormat_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbReportFormat.TextChanged
        If FormLoaded = False Then Exit Sub
        ' AccessibleDescription carries permission letters: V to view, E to save, D to delete. For
        ' example, "VE" shows the page with Save enabled and Delete disabled.
        If Me.AccessibleDescription.Contains("V") = False Then
            MsgBox("Access Denied")
            Close()
            Exit Sub
        End If
        btnSave.Enabled = Me.AccessibleDescription.Contains("E")
        btnDelete.Enabled = Me.AccessibleDescription.Contains("D")
        Fmt = Val(cmbReportFormat.Text)
        ' A format counts as stored only if it has a Data1 row; otherwise its fields are read from
        ' LastView, so a new number opens as a copy of the last stored format viewed.
        If ExecuteScalar("Select Data1 from MstRegistry where [Section] = 'TestReport' and ReportFormat = " & Fmt) Is Nothing Then
            lblNew.Visible = True
            Fmt = LastView
        Else
            lblNew.Visible = False
            LastView = Fmt
        End If
        ' Format 1 and unsaved formats cannot be deleted from here.
        btnDelete.Visible = (Fmt > 1 AndAlso lblNew.Visible = False)
        PageSetting = Get_Setting("TestReport", "PageSetting", "", 1, Fmt, 0, 0, 0)
        For Each Key As String In New String() {"Header1", "Header2", "Header3", "Header4", "Header5", "Header6", "Header7", "Footer1", "Footer2", "Footer3", "Footer4", "Footer5"}
            Dim Value As String = Get_Setting("TestReport", Key, "", 1, Fmt, 0, 0, 0)
            ' Only text containing "rtf" is treated as RTF; the CHR(39) and CHR(34) spellings
            ' written by btnSave_Click are turned back into quotes.
            If Value.Contains("rtf") Then
                Ctl("rtb" & Key).Rtf = Value.Replace("CHR(39)", "'").Replace("CHR(34)", """")
            Else
                Ctl("rtb" & Key).Text = Value
            End If
            ' Headers are on only for "1"; footers are on unless "0".
            If Key.StartsWith("Header") Then
                Ctl("chk" & Key).Checked = (Get_Setting("TestReport", Key & "Enabled", "", 1, Fmt, 0, 0, 0) = "1")
            Else
                Ctl("chk" & Key).Checked = (Get_Setting("TestReport", Key & "Enabled", "", 1, Fmt, 0, 0, 0) <> "0")
            End If
        Next
        ' SetFont fills the shared fAlgn, fname, fsize, fbold, fUlin, fItal and fColr for one key,
        ' which the following lines copy into that row's controls.
        For i As Integer = 0 To FontKeys.GetUpperBound(0)
            Dim Nm As String = FontKeys(i, 1)
            SetFont("TestReport", FontKeys(i, 0), Fmt)
            ' ProperCase turns a stored "center" into "Center" to match the combo items; an empty
            ' alignment leaves the current selection.
            If fAlgn <> "" Then Ctl("cmbA" & Nm).SelectedItem = StrConv(fAlgn, VbStrConv.ProperCase)
            Ctl("txtN" & Nm).Text = fname
            Ctl("txtS" & Nm).Text = fsize
            Ctl("chkB" & Nm).Checked = Not String.IsNullOrEmpty(fbold)
            Ctl("chkU" & Nm).Checked = Not String.IsNullOrEmpty(fUlin)
            Ctl("chkI" & Nm).Checked = Not String.IsNullOrEmpty(fItal)
            ' fColr is in HTML form, such as "#FF0000", the same form btnSave_Click writes.
            Ctl("txtC" & Nm).BackColor = ColorTranslator.FromHtml(fColr)
        Next
        chkUploadMessage.Enabled = False
        ' The upload choice and message are read with format 0, so they are the same for every
        ' format. The message checkbox is usable only when uploading is automatic or asked.
        Select Case Get_Setting("TestReport", "UploadReport", "", 1, 0, 0, 0, 0)
            Case "A" : chkUploadMessage.Enabled = True : rdbAutomatic.Checked = True
            Case "E" : chkUploadMessage.Enabled = True : rdbAsk.Checked = True
            Case Else : rdbNo.Checked = True
        End Select
        chkUploadMessage.Checked = (Get_Setting("TestReport", "UploadMessage", "", 1, 0, 0, 0, 0) = "Y")
        txtLeft.Text = Get_Setting("TestReport", "MarginLeft", "", 1, Fmt, 0, 0, 0)
        txtTop.Text = Get_Setting("TestReport", "MarginTop", "", 1, Fmt, 0, 0, 0)
        txtHeight.Text = Get_Setting("TestReport", "MarginHeight", "", 1, Fmt, 0, 0, 0)
        txtWidth.Text = Get_Setting("TestReport", "Marginwidth", "", 1, Fmt, 0, 0, 0)
        txtPrefixLabNo.Text = Get_Setting("TestReport", "PrefixLabNo", "", 1, Fmt, 0, 0, 0)
        chkLabName.Checked = (Get_Setting("TestReport", "LabNameEnabled", "", 1, Fmt, 0, 0, 0) <> "0")
        chkAddress.Checked = (Get_Setting("TestReport", "AddressEnabled", "", 1, Fmt, 0, 0, 0) <> "0")
        chkPhone.Checked = (Get_Setting("TestReport", "PhoneEnabled", "", 1, Fmt, 0, 0, 0) <> "0")
        chkBlankSpace.Checked = (Get_Setting("TestReport", "BlankSpace", "", 1, Fmt, 0, 0, 0) <> "0")
        chkPrintHighLow.Checked = (Get_Setting("TestReport", "PrintHighLow", "", 1, Fmt, 0, 0, 0) = "Y")
        ' The box is ticked only when the stored default number equals the format being shown.
        chkSetAsDefault.Checked = (Val(Get_Setting("TestReport", "SetAsDefault", "", 1, 0, 0, 0, 0)) = Fmt)
        ' Values other than B or L leave the box/line selection as it already was.
        Select Case Get_Setting("TestReport", "BoxLine", "", 1, Fmt, 0, 0, 0)
            Case "B" : cmbBoxLine.SelectedIndex = 0
            Case "L" : cmbBoxLine.SelectedIndex = 1
        End Select
        cmbPrinter.SelectedItem = Get_Setting("TestReport", "DefaultPrinter", "", 1, Fmt, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Saves the page under the format number in cmbReportFormat, in the form frmReport reads:
    ''' fonts as "text-align:..; font-family:..; font-size:..pt; .. color:#RRGGBB", headers and
    ''' footers as RTF with quotes spelt CHR(39) and CHR(34).
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Val takes the leading number of the text, so an entry that does not start with digits
        ' saves under 0.
        Dim F As Integer = Val(cmbReportFormat.Text)
        For Each Key As String In New String() {"Header1", "Header2", "Header3", "Header4", "Header5", "Header6", "Header7", "Footer1", "Footer2", "Footer3", "Footer4", "Footer5"}
            ' Quotes are spelt out so the stored text holds no quote characters; the load path
            ' reverses this.
            Set_Setting("TestReport", Key, Ctl("rtb" & Key).Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, F)
            ' CheckState is stored as its number: 0 unticked, 1 ticked, 2 indeterminate. This
            ' matches the load tests of headers needing "1" and footers needing anything but "0".
            Set_Setting("TestReport", Key & "Enabled", Ctl("chk" & Key).CheckState, 1, F)
        Next
        For i As Integer = 0 To FontKeys.GetUpperBound(0)
            Dim Nm As String = FontKeys(i, 1)
            Dim Part As New List(Of String)
            ' Empty fields are left out, giving strings such as "text-align:Center;
            ' font-family:Arial; font-size:12pt; font-weight:bold; color:#000000".
            If Ctl("cmbA" & Nm).Text <> "" Then Part.Add("text-align:" & Ctl("cmbA" & Nm).Text)
            If Ctl("txtN" & Nm).Text <> "" Then Part.Add("font-family:" & Ctl("txtN" & Nm).Text.Trim)
            If Ctl("txtS" & Nm).Text <> "" Then Part.Add("font-size:" & Ctl("txtS" & Nm).Text.Trim & "pt")
            If Ctl("chkB" & Nm).Checked Then Part.Add("font-weight:bold")
            If Ctl("chkU" & Nm).Checked Then Part.Add("text-decoration:underline")
            If Ctl("chkI" & Nm).Checked Then Part.Add("font-style:italic")
            ' ToArgb formatted X8 gives AARRGGBB; Substring(2, 6) drops the alpha, so opaque red
            ' "FFFF0000" becomes "#FF0000".
            Part.Add("color:#" & CType(Ctl("txtC" & Nm), Control).BackColor.ToArgb.ToString("X8").Substring(2, 6))
            Set_Setting("TestReport", FontKeys(i, 0), String.Join("; ", Part), 1, F)
        Next
        ' The upload choice is shared by every format; the upload timer follows it.
        Dim UploadReport As String = "N"
        If rdbAutomatic.Checked Then UploadReport = "A"
        If rdbAsk.Checked Then UploadReport = "E"
        ' Both statements after Then belong to the N case: the message flag is cleared and the
        ' timer stopped. Any other choice starts the timer.
        If UploadReport = "N" Then chkUploadMessage.Checked = False : mdiParent1.TimerUploadReport.Stop() Else mdiParent1.TimerUploadReport.Start()
        Set_Setting("TestReport", "UploadReport", UploadReport, 1)
        Set_Setting("TestReport", "UploadMessage", IIf(chkUploadMessage.Checked, "Y", "N"), 1)
        Set_Setting("TestReport", "MarginLeft", txtLeft.Text, 1, F)
        Set_Setting("TestReport", "MarginTop", txtTop.Text, 1, F)
        Set_Setting("TestReport", "MarginHeight", txtHeight.Text, 1, F)
        Set_Setting("TestReport", "Marginwidth", txtWidth.Text, 1, F)
        Set_Setting("TestReport", "PrefixLabNo", txtPrefixLabNo.Text, 1, F)
        Set_Setting("TestReport", "LabNameEnabled", chkLabName.CheckState, 1, F)
        Set_Setting("TestReport", "AddressEnabled", chkAddress.CheckState, 1, F)
        Set_Setting("TestReport", "PhoneEnabled", chkPhone.CheckState, 1, F)
        Set_Setting("TestReport", "BlankSpace", chkBlankSpace.CheckState, 1, F)
        Set_Setting("TestReport", "PrintHighLow", IIf(chkPrintHighLow.Checked, "Y", "N"), 1, F)
        ' A default is only ever set here; unticking the box does not clear an existing default.
        If chkSetAsDefault.Checked Then Set_Setting("TestReport", "SetAsDefault", F, 1)
        ' PageSetting is written back unchanged from what cmbReportFormat_TextChanged read for the
        ' shown format.
        Set_Setting("TestReport", "PageSetting", PageSetting, 1, F)
        Set_Setting("TestReport", "BoxLine", IIf(cmbBoxLine.SelectedIndex = 1, "L", "B"), 1, F)
        Set_Setting("TestReport", "ReportFormat", ReportFormat, 1, F)
        Set_Setting("TestReport", "DefaultPrinter", cmbPrinter.Text, 1, F)
        ' Once saved, the format is no longer new and becomes the source for the next new format.
        lblNew.Visible = False
        LastView = F
        MsgBox("Setting Successfully Saved for Test Report")
    End Sub

End Class
