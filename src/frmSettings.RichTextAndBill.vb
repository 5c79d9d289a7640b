' Handles the settings form's rich-text toolbar, the test-report page margins and the patient-bill
' layout settings. Each header and footer rich-text box stores itself in the shared Rtb field when
' it gets focus. The bold, italic, underline, font and color buttons then act on that box's
' selection, and they do nothing until some box has had focus. All settings are read and written
' through Get_Setting and Set_Setting, keyed by a section ('TestReport' or 'PatientBill'), a key
' name and a format number taken from Fmt, cmbReportFormat or cmbBillFmt. Margins are stored as
' colon-separated 'Name|value' pairs with values multiplied by 100, and a bill's page size is
' stored as a pipe-separated string tagged ExistingPageSize or CustomPageSize.
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unchecking the hematology box closes frmTestResultEntry's serial port if it is open.
    ''' Checking the box does not reopen the port.
    ''' </summary>
    Private Sub chkHematology_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHematology.CheckedChanged
        If chkHematology.Checked = False Then
            If frmTestResultEntry.SerialPort1.IsOpen = True Then
                frmTestResultEntry.SerialPort1.Close()
            End If
        End If
    End Sub

    Private Sub tbrBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrBold.Click
        ' Rtb stays Nothing until one of the header or footer boxes has had focus, so before that
        ' the button has no effect.
        If Not Rtb Is Nothing Then

            ' Nothing happens when the selection mixes fonts, since SelectionFont is then Nothing.
            ' The new font keeps family, size and the other styles; only bold is toggled.
            Dim OldFont As System.Drawing.Font
            Dim NewFontStyle As System.Drawing.FontStyle
            'check that there is
            '  text selected in front of the box
            If Not Rtb.SelectionFont Is Nothing Then
                'set font to variable
                OldFont = Rtb.SelectionFont

                'set style to varriable
                If Rtb.SelectionFont.Bold Then
                    ' And Not clears only the bold bit and keeps the other styles. For example,
                    ' Bold Or Italic (1 Or 2 = 3) And Not Bold gives Italic (2).
                    NewFontStyle = OldFont.Style And Not FontStyle.Bold

                Else
                    ' Or adds bold to whatever styles are already set. For example, Underline (4)
                    ' becomes 5.
                    NewFontStyle = OldFont.Style Or FontStyle.Bold

                End If
                'change text
                Rtb.SelectionFont = New System.Drawing.Font( _
                   OldFont.FontFamily, OldFont.Size, NewFontStyle)
            End If
        End If
    End Sub

    Private Sub rtb_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbFooter5.GotFocus, rtbFooter3.GotFocus, rtbFooter2.GotFocus, rtbFooter1.GotFocus, rtbFooter4.GotFocus, rtbHeader6.GotFocus, rtbHeader7.GotFocus, rtbHeader4.GotFocus, rtbHeader3.GotFocus, rtbHeader2.GotFocus, rtbHeader1.GotFocus, rtbHeader5.GotFocus, rtbBFooter4.GotFocus, rtbBFooter3.GotFocus, rtbBFooter2.GotFocus, rtbBFooter1.GotFocus, rtbBFooter5.GotFocus, rtbBHeader4.GotFocus, rtbBHeader3.GotFocus, rtbBHeader2.GotFocus, rtbBHeader1.GotFocus, rtbBHeader5.GotFocus
        ' Rtb keeps pointing at this box until another listed box gets focus, so the toolbar
        ' buttons still target it after the user clicks them.
        Rtb = CType(sender, RichTextBox)
    End Sub

    Private Sub tbrFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrFont.Click
        If Not Rtb Is Nothing Then

            ' A mixed-font selection returns Nothing, so in that case the dialog opens with no
            ' preset font.
            If Not Rtb.SelectionFont Is Nothing Then
                dlgFont.Font = Rtb.SelectionFont
            Else
                dlgFont.Font = Nothing
            End If
            dlgFont.ShowApply = True

            ' Only an OK result changes the selection. Cancel leaves the text as it was.
            Dim Result As DialogResult = dlgFont.ShowDialog

            If Result = DialogResult.OK Then
                Rtb.SelectionFont = dlgFont.Font

            End If

        End If
    End Sub

    Private Sub tbrColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrColor.Click
        If Not Rtb Is Nothing Then


            ' The dialog starts from the box's overall ForeColor, not from the selection's color,
            ' but OK recolors only the selected text.
            dlgColor.Color = Rtb.ForeColor
            With dlgColor
                Dim result As DialogResult = dlgColor.ShowDialog
                If result = DialogResult.OK Then
                    Rtb.SelectionColor = dlgColor.Color
                End If
            End With


        End If
    End Sub

    Private Sub tbrItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrItalic.Click
        If Not Rtb Is Nothing Then


            ' Same rule as bold: it needs a single-font selection, and only italic is toggled.
            Dim OldFont As System.Drawing.Font
            Dim NewFontStyle As System.Drawing.FontStyle
            'check that there is
            '  text selected in front of the box
            If Not Rtb.SelectionFont Is Nothing Then
                'set font to variable
                OldFont = Rtb.SelectionFont

                'set style to varriable
                If Rtb.SelectionFont.Italic Then
                    ' For example, Bold Or Italic (3) And Not Italic leaves Bold (1).
                    NewFontStyle = OldFont.Style And Not FontStyle.Italic

                Else
                    NewFontStyle = OldFont.Style Or FontStyle.Italic

                End If
                'change text
                Rtb.SelectionFont = New System.Drawing.Font( _
                   OldFont.FontFamily, OldFont.Size, NewFontStyle)
            End If
        End If
    End Sub

    Private Sub tbrUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrUnderline.Click
        If Not Rtb Is Nothing Then


            ' Same rule as bold: it needs a single-font selection, and only underline is toggled.
            Dim OldFont As System.Drawing.Font
            Dim NewFontStyle As System.Drawing.FontStyle
            'check that there is
            '  text selected in front of the box
            If Not Rtb.SelectionFont Is Nothing Then
                'set font to variable
                OldFont = Rtb.SelectionFont

                'set style to varriable
                If Rtb.SelectionFont.Underline Then
                    ' For example, Underline Or Bold (5) And Not Underline leaves Bold (1).
                    NewFontStyle = OldFont.Style And Not FontStyle.Underline

                Else
                    NewFontStyle = OldFont.Style Or FontStyle.Underline

                End If
                'change text
                Rtb.SelectionFont = New System.Drawing.Font( _
                   OldFont.FontFamily, OldFont.Size, NewFontStyle)
            End If
        End If
    End Sub

    Private Sub cmbREPORTformat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbReportFormat.KeyPress
        ' Only Backspace (8), Enter (13) and the digits 0-9 (codes 48-57) get through. Any other
        ' key is marked handled so it never reaches the combo.
        If Not Asc(e.KeyChar) = 8 Then

            If Not Asc(e.KeyChar) = 13 Then

                If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then

                    e.Handled = True
                End If

            End If

        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If MsgBox("Are You Sure ! ! !  Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then


            ' The format number is spliced in as Val of the combo text, so empty or non-digit text
            ' becomes 0. Every TestReport row of that format is removed.
            ExecuteNonQuery("Delete From MstRegistry Where [Section]='TestReport' And ReportFormat = " & Val(cmbReportFormat.Text))
            cmbReportFormat.Text = "1"
        End If
    End Sub

    Private Sub btnHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseHeader.Click
        pnlHeader.Visible = False
    End Sub

    Private Sub btnHeader_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHeader.Click
        pnlHeader.Visible = True
    End Sub

    Private Sub btnMargin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMargin.Click
        pnlPageMargin.Visible = True

        ' Under On Error Resume Next, a recognized name with no '|' makes arr(1) throw, and only
        ' that assignment is skipped.
        On Error Resume Next
        Dim PageSetting As String = Get_Setting("TestReport", "PageSetting", "", 1, Fmt, 0, 0, 0)
        For Each s As String In PageSetting.Split(":"c)
            Dim arr As String() = s.Split("|"c)
            Select Case arr(0)
                Case "Top"
                    ' Stored values are in hundredths, the reverse of btnOk_Click's * 100. For
                    ' example, 'Top|50' shows as 0.5.
                    txtTopMargin.Text = Val(arr(1)) / 100
                Case "Left"
                    txtLeftMargin.Text = Val(arr(1)) / 100
                Case "Right"
                    txtRightMargin.Text = Val(arr(1)) / 100
                Case "Bottom"
                    txtBottomMargin.Text = Val(arr(1)) / 100
            End Select
        Next
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The string is rebuilt from scratch. For the two ShortName values tested below, it starts
        ' with the four margins times 100, so 0.5 in txtTopMargin gives 'Top|50'. For any other
        ' ShortName the string begins with ':', which splits into a leading empty entry that the
        ' readers skip.
        Me.PageSetting = ""

        If UCase(ShortName) = "IXSAVIK" Or UCase(ShortName) = "BRIROLIN" Then
            Me.PageSetting &= "Top|" & Val(txtTopMargin.Text.Trim) * 100
            Me.PageSetting &= ":Left|" & Val(txtLeftMargin.Text.Trim) * 100
            Me.PageSetting &= ":Right|" & Val(txtRightMargin.Text.Trim) * 100
            Me.PageSetting &= ":Bottom|" & Val(txtBottomMargin.Text.Trim) * 100

        End If


        On Error Resume Next
        Dim p As New System.Drawing.Printing.PageSettings
        ' Size and orientation pairs are copied over from the stored string so that saving margins
        ' keeps them. A stored SizeHeight pair is written back under the key Size.
        Dim PageSetting As String = Get_Setting("TestReport", "PageSetting", "", 1, Fmt, 0, 0, 0)
        For Each s As String In PageSetting.Split(":"c)
            Dim arr As String() = s.Split("|"c)
            Select Case arr(0)
                Case "SizeHeight"
                    Me.PageSetting &= ":Size|" & arr(1)
                Case "Size"
                    Me.PageSetting &= ":Size|" & arr(1)
                Case "Orientation"
                    Me.PageSetting &= ":Orientation|" & arr(1)
            End Select
        Next

        ' Clearing Err drops any error left by the parsing loop, so the check below sees only a
        ' Set_Setting failure, which Resume Next would otherwise pass over silently. On failure
        ' the margin panel stays open.
        Err.Clear()
        Set_Setting("TestReport", "PageSetting", Me.PageSetting, 1, Val(cmbReportFormat.Text), 0, 0)
        If Err.Number <> 0 Then
            MsgBox("Settings could not be saved: " & Err.Description)
            Exit Sub
        End If
        pnlPageMargin.Visible = False

    End Sub

    Private Sub cmbBillFmt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBillFmt.SelectedIndexChanged
        ' Loads every patient-bill setting for the format number in cmbBillFmt into the bill
        ' controls: lab-number prefix, margins, header and footer enable flags, and header and
        ' footer contents.
        Dim Header1Enabled, PageSetting() As String
        Dim HeaderEnabled, Header2Enabled, Header3Enabled, Header4Enabled, Header5Enabled As String
        Dim Footer1Enabled, Footer2Enabled, Footer3Enabled, Footer4Enabled, Footer5Enabled As String
        txtBillLabNo.Text = Get_Setting("PatientBill", "PrefixLabNo", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        PageSetting = Get_Setting("PatientBill", "PageSetting", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Split(":")
        txtPBTop.Text = ""
        txtPBLeft.Text = ""
        txtPBRight.Text = ""
        txtPBBottom.Text = ""

        ' An empty setting splits into one empty entry that matches no case, so the margin boxes
        ' stay empty.
        For Each strPrt As String In PageSetting
            ' A recognized name must be followed by '|' and a value, because arr(1) is read and
            ' this handler has no error trap.
            Dim arr As String() = strPrt.Split("|")
            Select Case arr(0)
                Case "Top"
                    txtPBTop.Text = Val(arr(1)) / 100
                Case "Left"
                    txtPBLeft.Text = Val(arr(1)) / 100
                Case "Right"
                    txtPBRight.Text = Val(arr(1)) / 100
                Case "Bottom"
                    txtPBBottom.Text = Val(arr(1)) / 100
            End Select
        Next

        HeaderEnabled = Get_Setting("PatientBill", "HeaderEnabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        Header1Enabled = Get_Setting("PatientBill", "Header1Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        Header2Enabled = Get_Setting("PatientBill", "Header2Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        Header3Enabled = Get_Setting("PatientBill", "Header3Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        Header4Enabled = Get_Setting("PatientBill", "Header4Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        Header5Enabled = Get_Setting("PatientBill", "Header5Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        Footer1Enabled = Get_Setting("PatientBill", "Footer1Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        Footer2Enabled = Get_Setting("PatientBill", "Footer2Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        Footer3Enabled = Get_Setting("PatientBill", "Footer3Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        Footer4Enabled = Get_Setting("PatientBill", "Footer4Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        Footer5Enabled = Get_Setting("PatientBill", "Footer5Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)

        ' The master header flag defaults to checked. Anything other than exactly '0', including
        ' an empty setting, checks it. Each numbered header flag below, by contrast, is checked
        ' only for exactly '1'.
        If Not HeaderEnabled = "0" Then
            chkHeader.CheckState = CheckState.Checked
        Else
            chkHeader.CheckState = CheckState.Unchecked
        End If

        If Header1Enabled = "1" Then
            chkBHeader1.CheckState = CheckState.Checked
        Else
            chkBHeader1.CheckState = CheckState.Unchecked
        End If
        If Header2Enabled = "1" Then
            chkBHeader2.CheckState = CheckState.Checked
        Else
            chkBHeader2.CheckState = CheckState.Unchecked
        End If

        If Header3Enabled = "1" Then
            chkBHeader3.CheckState = CheckState.Checked
        Else
            chkBHeader3.CheckState = CheckState.Unchecked
        End If

        If Header4Enabled = "1" Then
            chkBHeader4.CheckState = CheckState.Checked
        Else
            chkBHeader4.CheckState = CheckState.Unchecked
        End If

        If Header5Enabled = "1" Then
            chkBHeader5.CheckState = CheckState.Checked
        Else
            chkBHeader5.CheckState = CheckState.Unchecked
        End If

        ' Content that contains 'rtf' is loaded as RTF markup, and anything else as plain text.
        ' Quotes are stored as the placeholders CHR(39) and CHR(34) and restored only on the RTF
        ' path, so 'CHR(34)Lab' becomes '"Lab'. Each setting is fetched again for the assignment.
        If Get_Setting("PatientBill", "Header1", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBHeader1.Rtf = Get_Setting("PatientBill", "Header1", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", Chr(34))
        Else
            rtbBHeader1.Text = Get_Setting("PatientBill", "Header1", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        End If
        If Get_Setting("PatientBill", "Header2", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBHeader2.Rtf = Get_Setting("PatientBill", "Header2", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", Chr(34))
        Else
            rtbBHeader2.Text = Get_Setting("PatientBill", "Header2", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        End If
        If Get_Setting("PatientBill", "Header3", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBHeader3.Rtf = Get_Setting("PatientBill", "Header3", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", Chr(34))
        Else
            rtbBHeader3.Text = Get_Setting("PatientBill", "Header3", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        End If
        If Get_Setting("PatientBill", "Header4", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBHeader4.Rtf = Get_Setting("PatientBill", "Header4", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", Chr(34))
        Else
            rtbBHeader4.Text = Get_Setting("PatientBill", "Header4", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        End If
        If Get_Setting("PatientBill", "Header5", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBHeader5.Rtf = Get_Setting("PatientBill", "Header5", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", Chr(34))
        Else
            rtbBHeader5.Text = Get_Setting("PatientBill", "Header5", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        End If

        ' Footer flags follow the same exactly-'1' rule, with no master flag of their own here.
        If Footer1Enabled = "1" Then
            chkBFooter1.CheckState = CheckState.Checked
        Else
            chkBFooter1.CheckState = CheckState.Unchecked
        End If
        If Footer2Enabled = "1" Then
            chkBFooter2.CheckState = CheckState.Checked
        Else
            chkBFooter2.CheckState = CheckState.Unchecked
        End If

        If Footer3Enabled = "1" Then
            chkBFooter3.CheckState = CheckState.Checked
        Else
            chkBFooter3.CheckState = CheckState.Unchecked
        End If

        If Footer4Enabled = "1" Then
            chkBFooter4.CheckState = CheckState.Checked
        Else
            chkBFooter4.CheckState = CheckState.Unchecked
        End If

        If Footer5Enabled = "1" Then
            chkBFooter5.CheckState = CheckState.Checked
        Else
            chkBFooter5.CheckState = CheckState.Unchecked
        End If

        ' Footers use the same RTF test and quote restoring as the headers.
        If Get_Setting("PatientBill", "Footer1", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBFooter1.Rtf = Get_Setting("PatientBill", "Footer1", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", Chr(34))
        Else
            rtbBFooter1.Text = Get_Setting("PatientBill", "Footer1", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        End If
        If Get_Setting("PatientBill", "Footer2", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBFooter2.Rtf = Get_Setting("PatientBill", "Footer2", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", Chr(34))
        Else
            rtbBFooter2.Text = Get_Setting("PatientBill", "Footer2", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        End If
        If Get_Setting("PatientBill", "Footer3", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBFooter3.Rtf = Get_Setting("PatientBill", "Footer3", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", Chr(34))
        Else
            rtbBFooter3.Text = Get_Setting("PatientBill", "Footer3", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        End If
        If Get_Setting("PatientBill", "Footer4", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBFooter4.Rtf = Get_Setting("PatientBill", "Footer4", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", Chr(34))
        Else
            rtbBFooter4.Text = Get_Setting("PatientBill", "Footer4", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        End If
        If Get_Setting("PatientBill", "Footer5", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBFooter5.Rtf = Get_Setting("PatientBill", "Footer5", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", Chr(34))
        Else
            rtbBFooter5.Text = Get_Setting("PatientBill", "Footer5", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        End If
    End Sub


    Private Sub ComboPaperSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboPaperSize.SelectedIndexChanged
        ' Index 0 means picking an existing paper kind through the page-setup dialog, with only
        ' paper size editable. Any other index enables the custom width and height panel instead.
        If ComboPaperSize.SelectedIndex = 0 Then
            pnlPaperSize.Enabled = False
            dlgPageSetup.AllowMargins = False
            dlgPageSetup.AllowOrientation = False
            dlgPageSetup.AllowPrinter = False

            Dim objPageSetup As New System.Drawing.Printing.PageSettings
            Dim CustomPaper As New System.Drawing.Printing.PaperSize
            ' The expected stored form is 'ExistingPageSize|<RawKind>', so 'ExistingPageSize|9'
            ' presets RawKind 9 before the dialog opens. Any other stored value leaves
            ' CustomPaper's RawKind at its default.
            PageSetting = Get_Setting("PatientBill", "PageSize", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
            Dim strArray() As String = PageSetting.Split("|"c)
            If strArray.Length > 1 AndAlso strArray(0).ToString = "ExistingPageSize" Then
                CustomPaper.RawKind = strArray(1)
            End If
            ' The paper size passes through PrintDocument1's defaults into a fresh PageSettings
            ' that is handed to the dialog.
            PrintDocument1.DefaultPageSettings.PaperSize = CustomPaper
            objPageSetup.PaperSize = PrintDocument1.DefaultPageSettings.PaperSize
            dlgPageSetup.PageSettings = objPageSetup
            ' Only OK saves. It replaces any stored custom size with the RawKind the user picked.
            If dlgPageSetup.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                PageSetting = "ExistingPageSize|" & dlgPageSetup.PageSettings.PaperSize.RawKind
                Set_Setting("PatientBill", "PageSize", PageSetting, 1, Val(cmbBillFmt.Text), 0, 0)
            End If
        Else
            pnlPaperSize.Enabled = True
            ' Refills width and height from a stored 'CustomPageSize|width|height' string, so
            ' 'CustomPageSize|80|200' fills in 80 and 200. The length checks stop a short string
            ' from throwing, and any other stored value leaves the boxes unchanged.
            PageSetting = Get_Setting("PatientBill", "PageSize", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
            Dim pageSize() As String = PageSetting.Split("|"c)
            If pageSize(0).ToString = "CustomPageSize" Then
                If pageSize.Length > 1 Then txtPageWidth.Text = pageSize(1).ToString
                If pageSize.Length > 2 Then txtPageHeight.Text = pageSize(2).ToString
            End If
        End If
    End Sub

    Private Sub btnPageSizeOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPageSizeOk.Click
        ' The boxes' text is saved exactly as typed, without conversion, and overwrites any
        ' ExistingPageSize value for this bill format.
        PageSetting = "CustomPageSize" & "|" & txtPageWidth.Text & "|" & txtPageHeight.Text
        Set_Setting("PatientBill", "PageSize", PageSetting, 1, Val(cmbBillFmt.Text), 0, 0)

    End Sub

    Private Sub chkShowPreview_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowPreview.CheckedChanged
        ' The print-dialog option is usable only while preview is on. Disabling it does not change
        ' whether it is checked.
        If chkShowPreview.Checked = True Then
            chkShowPrintDialog.Enabled = True
        Else
            chkShowPrintDialog.Enabled = False
        End If
    End Sub
End Class
