' A settings form for patient bills. Each bill format has its own header and footer rich text,
' enable flags, lab-number prefix, page margins and paper size, all read with Get_Setting and
' written with Set_Setting under section "PatientBill", with the format number passed as the fifth
' argument. When the form is shown, it fills the format lists, picks the stored default format and
' loads that format's fields through cmbBillFmt_SelectedIndexChanged. The toolbar buttons style
' whichever header or footer box last had focus. btnSave writes every field back for the format in
' cmbBillFmt. The paper size is stored apart from the other fields, under key "PageSize", as soon
' as it is chosen.
Imports System.Drawing.Printing
Public Class frmPatientBillSetting
    ''' <summary>
    ''' CW and CH are the size the Resize handler scales against, and it updates them after each
    ''' pass; Load overwrites IW and IH with the size at load time.
    ''' </summary>
    Dim CW As Integer = Me.Width, CH As Integer = Me.Height, IW As Integer = Me.Width, IH As Integer = Me.Height
    ''' <summary>
    ''' Parsed font parts, filled by SetFont; each is reset to "" at the start of every SetFont
    ''' call.
    ''' </summary>
    Dim fAlgn As String = ""
    Dim fname As String = ""
    Dim fsize As String = ""
    Dim fbold As String = ""
    Dim fUlin As String = ""
    Dim fItal As String = ""
    Dim fColr As String = ""
    Dim myPort As Array
    ''' <summary>
    ''' The rich text box that last got focus, set by rtb_GotFocus. It is Nothing until one of the
    ''' ten boxes is focused, and until then every toolbar button does nothing.
    ''' </summary>
    Dim Rtb As RichTextBox
    Dim LastView As Integer = 1
    ''' <summary>
    ''' Scratch string shared by btnSave (the margin string) and the paper-size handlers (the
    ''' "PageSize" value); each handler overwrites it before use.
    ''' </summary>
    Dim PageSetting As String = ""
    Dim Fmt As Integer = 1


    Private Sub btnClose_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Scales every direct child control by the relative change in form size since the last resize.
    ''' For example, CW = 800 and a new width of 1000 give ScaleWidth = 0.25, so a control 200 wide
    ''' at Left 40 becomes 250 wide at Left 50. Controls inside panels are not visited.
    ''' </summary>
    Private Sub frmPatientBillSetting_Resize(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim myCtrl As Control
        ' When minimized, the handler returns before scaling and leaves CW and CH unchanged, so
        ' restoring the form is measured against the size it had before it was minimized.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        Dim ScaleWidth As Double = ((Me.Width - CW) / CW)
        Dim ScaleHeight As Double = ((Me.Height - CH) / CH)

        For Each myCtrl In Me.Controls
            myCtrl.Width += CInt((myCtrl.Width * ScaleWidth))
            myCtrl.Height += CInt((myCtrl.Height * ScaleHeight))
            myCtrl.Left += CInt((myCtrl.Left * ScaleWidth))
            myCtrl.Top += CInt((myCtrl.Top * ScaleHeight))
        Next
        ' Storing the new size makes the next resize relative to this one; CInt rounding on each
        ' pass can slowly shift positions over many resizes.
        CW = Me.Width
        CH = Me.Height
    End Sub


    ''' <summary>
    ''' Stays False until the Shown handler has filled the format list;
    ''' cmbOption_SelectedIndexChanged returns early while it is False.
    ''' </summary>
    Dim FormLoaded As Boolean = False
    Dim DefaultFontName As String = "Courier New"
    ''' <summary>
    ''' Fills the paper-size combo. Index 0 means an existing paper size and index 1 a custom one,
    ''' as ComboPaperSize_SelectedIndexChanged expects. Setting Text to a prompt instead of
    ''' selecting an item avoids raising SelectedIndexChanged at load.
    ''' </summary>
    Private Sub frmPatientBillSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        IW = Me.Width
        IH = Me.Height
        ComboPaperSize.Items.Clear()
        ComboPaperSize.Items.Add("Existing Paper Size")
        ComboPaperSize.Items.Add("Custom Paper Size")
        ComboPaperSize.Text = "Select Paper Size"

    End Sub

    Private Sub frmPatientBillSetting_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Selecting index 0 raises cmbBillFmt_SelectedIndexChanged, so the first format's fields
        ' are loaded before anything else here runs.
        cmbBillFmt.SelectedIndex = 0
        rd = ExecuteReader("Select Distinct ReportFormat from MstRegistry where [Section] = 'TestReport' And ReportFormat>0")
        cmbBillFormat.Items.Clear()
        ' cmbBillFormat receives the numbers 1 to N, one for each item in cmbBillFmt, so any
        ' listed format can be chosen as the default.
        For i As Integer = 1 To cmbBillFmt.Items.Count
            cmbBillFormat.Items.Add(i)
        Next
        FormLoaded = True
        On Error Resume Next
        ' The default is stored with 0 as the format argument, matching btnSave, so it is one
        ' value shared by all formats; an empty result falls back to "1".
        cmbBillFormat.Text = Get_Setting("PatientBill", "SetAsDefault", "", 1, 0, 0, 0, 0)
        If cmbBillFormat.Text = "" Then cmbBillFormat.Text = "1"
        ' Copying the default into cmbBillFmt selects the matching item when there is one, which
        ' raises SelectedIndexChanged again and loads that format's fields.
        cmbBillFmt.Text = cmbBillFormat.Text

    End Sub

    ''' <summary>
    ''' Resizes the bill panel, then, once the form is loaded, applies access letters taken from
    ''' AccessibleDescription. Without "V" the form closes; "E" enables Save and "D" enables Delete.
    ''' String.Contains is case-sensitive, so lowercase letters grant nothing.
    ''' </summary>
    Private Sub cmbOption_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


        pnlPatientBill.Location = New System.Drawing.Point(3, 31)
        pnlPatientBill.Width = 841
        pnlPatientBill.Height = 520
        If FormLoaded = True Then
        Else
            Exit Sub
        End If

        If Me.AccessibleDescription.Contains("V") = True Then
        Else
            MsgBox("Access Denied")
            Close()
            Exit Sub
        End If

        If Me.AccessibleDescription.Contains("E") = True Then
            btnSave.Enabled = True
        Else
            btnSave.Enabled = False
        End If
        If Me.AccessibleDescription.Contains("D") = True Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Joins the box's lines with a newline after each one, so the result always ends with a
    ''' newline; for lines "A" and "B" it returns "A" &amp; vbNewLine &amp; "B" &amp; vbNewLine, and
    ''' an empty box returns "".
    ''' </summary>
    Private Function RTFToPlainText(ByVal rtfbox As RichTextBox) As String

        Dim ctext As String = String.Empty

        For Each s As String In rtfbox.Lines()
            ctext &= s & vbNewLine

        Next

        Return ctext

    End Function


    ''' <summary>
    ''' Saves the settings for the format number in cmbBillFmt, where Val of empty or non-numeric
    ''' text gives 0; only SetAsDefault is written with 0 as the format argument.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Set_Setting("PatientBill", "SetAsDefault", Val(cmbBillFormat.Text), 1, 0, 0, 0)


        Set_Setting("PatientBill", "PrefixLabNo", txtBillLabNo.Text, 1, Val(cmbBillFmt.Text), 0, 0)


        ' The CheckState values are passed straight through; on load, HeaderEnabled counts as on
        ' unless it reads "0", while each numbered flag is on only when it reads exactly "1".
        Set_Setting("PatientBill", "HeaderEnabled", chkHeader.CheckState, 1, Val(cmbBillFmt.Text), 0, 0)
        ' Quotes in the RTF are stored as the literal text CHR(39) and CHR(34); the loader turns
        ' them back into quotes only when the stored value contains "rtf".
        Set_Setting("PatientBill", "Header1", rtbBHeader1.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Header2", rtbBHeader2.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Header3", rtbBHeader3.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Header4", rtbBHeader4.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Header5", rtbBHeader5.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Header1Enabled", chkBHeader1.CheckState, 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Header2Enabled", chkBHeader2.CheckState, 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Header3Enabled", chkBHeader3.CheckState, 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Header4Enabled", chkBHeader4.CheckState, 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Header5Enabled", chkBHeader5.CheckState, 1, Val(cmbBillFmt.Text), 0, 0)

        Set_Setting("PatientBill", "Footer1", rtbBFooter1.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Footer2", rtbBFooter2.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Footer3", rtbBFooter3.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Footer4", rtbBFooter4.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Footer5", rtbBFooter5.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Footer1Enabled", chkBFooter1.CheckState, 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Footer2Enabled", chkBFooter2.CheckState, 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Footer3Enabled", chkBFooter3.CheckState, 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Footer4Enabled", chkBFooter4.CheckState, 1, Val(cmbBillFmt.Text), 0, 0)
        Set_Setting("PatientBill", "Footer5Enabled", chkBFooter5.CheckState, 1, Val(cmbBillFmt.Text), 0, 0)

        PageSetting = ""
        ' Margins are stored multiplied by 100 and the loader divides them by 100. For example,
        ' Top 0.5, Left 0.25, Right 0.25 and Bottom 1 give "Top|50:Left|25:Right|25:Bottom|100".
        PageSetting &= "Top|" & Val(txtPBTop.Text.Trim) * 100 & ":Left|" & Val(txtPBLeft.Text.Trim) * 100 & ":Right|" & Val(txtPBRight.Text.Trim) * 100 & ":Bottom|" & Val(txtPBBottom.Text.Trim) * 100

        ' From here on, a statement that raises an error is skipped and the next one runs. An
        ' error from the final Set_Setting stops the save before the message.
        On Error Resume Next
        Dim mPageSetting As New PageSettings

        ' Rereads the stored page setting so its Size and Orientation entries are carried over; a
        ' "SizeHeight" entry is written back under the key "Size". An entry with no "|" makes
        ' sstr1(1) fail, and that statement is skipped under Resume Next.
        Dim pgSetting As String = Get_Setting("PatientBill", "PageSetting", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        Dim sstr() As String
        sstr = pgSetting.Split(CChar(":"))
        Dim sstr1() As String
        For i As Integer = 0 To sstr.Length - 1
            sstr1 = sstr(i).Split(CChar("|"))
            Select Case sstr1(0)
                Case "SizeHeight"
                    PageSetting &= ":Size|" & sstr1(1)
                Case "Size"
                    PageSetting &= ":Size|" & sstr1(1)
                Case "Orientation"
                    PageSetting &= ":Orientation|" & sstr1(1)
            End Select
        Next


        ' Clearing Err means an error skipped in the loop above is not reported as a failed save;
        ' only the next call decides which message appears.
        Err.Clear()
        Set_Setting("PatientBill", "PageSetting", PageSetting, 1, Val(cmbBillFmt.Text), 0, 0)
        If Err.Number <> 0 Then
            MsgBox("Setting Not Saved: " & Err.Description)
            Exit Sub
        End If

        MsgBox("Setting Successfully Saved ")
    End Sub

    ''' <summary>
    ''' Converts a color number laid out as blue, green, red into "#RRGGBB" by reversing the byte
    ''' pairs. For example, 255 gives Hex "FF", padded to "0000FF", then "#FF0000". Only the lowest
    ''' six hex digits are used.
    ''' </summary>
    Public Function ColorToHTML(ByVal color As Long) As String

        Dim sOutput As String

        sOutput = Strings.Right("00000" & Hex(color), 6)

        ColorToHTML = "#" & Strings.Right(sOutput, 2) & Mid(sOutput, 3, 2) & Strings.Left(sOutput, 2)

    End Function

    ''' <summary>
    ''' Parses a stored "key:value;key:value" font string into the f fields. For example,
    ''' "font-family:Arial;font-size:10pt;font-weight:bold" sets fname = "Arial", fsize = "10" and
    ''' fbold = "bold". Keys missing from the string leave their field "".
    ''' </summary>
    Private Sub SetFont(ByVal Section As String, ByVal Key1 As String, ByVal frmt As Integer)
        fAlgn = ""
        fname = ""
        fsize = ""
        fbold = ""
        fUlin = ""
        fItal = ""
        fColr = ""

        Dim arr(1) As String
        Dim fnt As String = Get_Setting(Section, Key1, "", 1, frmt, 0, 0, 0)
        Dim sstr() As String
        sstr = fnt.Split(CChar(";"))
        For i As Integer = 0 To sstr.Length - 1

            ' Key tests use uppercase, so they ignore case. The first matching test in this chain
            ' wins, and only the text between the first and second colon is kept as the value.
            If sstr(i).ToUpper.Contains("ALIGN") = True AndAlso sstr(i).ToUpper.Contains(":") = True Then
                arr = sstr(i).Split(CChar(":"))
                fAlgn = arr(1).Trim.ToUpper
            ElseIf sstr(i).ToUpper.Contains("FAMILY") = True AndAlso sstr(i).ToUpper.Contains(":") = True Then
                arr = sstr(i).Split(CChar(":"))
                fname = arr(1).Trim

            ElseIf sstr(i).ToUpper.Contains("SIZE") = True AndAlso sstr(i).ToUpper.Contains(":") = True Then
                arr = sstr(i).Split(CChar(":"))
                fsize = Replace(arr(1).Trim.ToUpper, "PT", "")
            ElseIf sstr(i).ToUpper.Contains("WEIGHT") = True AndAlso sstr(i).ToUpper.Contains(":") = True Then
                arr = sstr(i).Split(CChar(":"))
                fbold = arr(1).Trim

            ElseIf sstr(i).ToUpper.Contains("DECORATION") = True AndAlso sstr(i).ToUpper.Contains(":") = True Then
                arr = sstr(i).Split(CChar(":"))
                fUlin = arr(1).Trim
            ElseIf sstr(i).ToUpper.Contains("STYLE") = True AndAlso sstr(i).ToUpper.Contains(":") = True Then
                arr = sstr(i).Split(CChar(":"))
                fItal = arr(1).Trim
            ElseIf sstr(i).ToUpper.Contains("COLOR") = True AndAlso sstr(i).ToUpper.Contains(":") = True Then
                arr = sstr(i).Split(CChar(":"))
                fColr = arr(1).Trim

            End If
        Next
    End Sub

    ''' <summary>
    ''' Toggles bold for the current selection by building a new font from the same family and size
    ''' with only Bold or Regular as its style. When the selection spans several fonts,
    ''' SelectionFont is Nothing and nothing changes.
    ''' </summary>
    Private Sub tbrBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrBold.Click
        If Rtb IsNot Nothing Then
            Dim newFontStyle As System.Drawing.FontStyle

            If Rtb.SelectionFont IsNot Nothing Then
                Dim currentFont As System.Drawing.Font = Rtb.SelectionFont
                If Rtb.SelectionFont.Bold Then
                    newFontStyle = FontStyle.Regular
                Else
                    newFontStyle = FontStyle.Bold
                End If


                Rtb.SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)
            End If
        End If
    End Sub

    ''' <summary>
    ''' All ten header and footer boxes share this handler, so the toolbar always acts on whichever
    ''' one was focused most recently.
    ''' </summary>
    Private Sub rtb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbBHeader1.GotFocus, rtbBHeader2.GotFocus, rtbBHeader3.GotFocus, rtbBHeader4.GotFocus, rtbBHeader5.GotFocus, rtbBFooter1.GotFocus, rtbBFooter2.GotFocus, rtbBFooter3.GotFocus, rtbBFooter4.GotFocus, rtbBFooter5.GotFocus
        Rtb = CType(sender, RichTextBox)
    End Sub
    Private Sub tbrFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrFont.Click
        If Rtb IsNot Nothing Then
            If Rtb.SelectionFont IsNot Nothing Then
                ' The dialog opens with the selection's font; the chosen font is applied to the
                ' selection only when the dialog returns OK.
                dlgFont.Font = Rtb.SelectionFont
            Else
                dlgFont.Font = Nothing
            End If

            dlgFont.ShowApply = True


            If dlgFont.ShowDialog() = Windows.Forms.DialogResult.OK Then


                Rtb.SelectionFont = dlgFont.Font

            End If
        End If
    End Sub

    Private Sub tbrColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrColor.Click
        If Not Rtb Is Nothing Then
            ' The dialog starts from the box's overall ForeColor rather than the selection's
            ' color, and the result is applied only to the selected text.
            dlgColor.Color = Rtb.ForeColor
            If dlgColor.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Rtb.SelectionColor = dlgColor.Color
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as bold, using Italic: the new font carries Italic or Regular as its only style.
    ''' </summary>
    Private Sub tbrItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrItalic.Click
        If Rtb IsNot Nothing Then
            Dim newFontStyle As System.Drawing.FontStyle

            If Rtb.SelectionFont IsNot Nothing Then
                Dim currentFont As System.Drawing.Font = Rtb.SelectionFont
                If Rtb.SelectionFont.Italic Then
                    newFontStyle = FontStyle.Regular
                Else
                    newFontStyle = FontStyle.Italic
                End If


                Rtb.SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as bold, using Underline: the new font carries Underline or Regular as its only
    ''' style.
    ''' </summary>
    Private Sub tbrUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrUnderline.Click
        If Rtb IsNot Nothing Then
            Dim newFontStyle As System.Drawing.FontStyle

            If Rtb.SelectionFont IsNot Nothing Then
                Dim currentFont As System.Drawing.Font = Rtb.SelectionFont
                If Rtb.SelectionFont.Underline Then
                    newFontStyle = FontStyle.Regular
                Else
                    newFontStyle = FontStyle.Underline
                End If


                Rtb.SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets through only backspace (8), Enter (13) and the digits 0 to 9 (48 to 57); any other key
    ''' is marked handled and dropped.
    ''' </summary>
    Private Sub cmbREPORTformat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) <> 8 AndAlso Asc(e.KeyChar) <> 13 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads every field for the newly selected format. Margins are cleared first, so entries
    ''' missing from the stored string leave their boxes blank rather than holding the previous
    ''' format's values.
    ''' </summary>
    Private Sub cmbBillFmt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBillFmt.SelectedIndexChanged
        txtBillLabNo.Text = Get_Setting("PatientBill", "PrefixLabNo", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        txtPBTop.Text = ""
        txtPBLeft.Text = ""
        txtPBRight.Text = ""
        txtPBBottom.Text = ""

        Dim pgSetting As String = Get_Setting("PatientBill", "PageSetting", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        Dim sstr() As String
        sstr = pgSetting.Split(CChar(":"))
        Dim sstr1() As String
        For i As Integer = 0 To sstr.Length - 1
            sstr1 = sstr(i).Split(CChar("|"))
            Select Case sstr1(0)
                Case "Top"
                    ' Reverses the times-100 used by btnSave; for example, "Top|50" shows 0.5. An
                    ' entry with a matching key but no "|" fails at sstr1(1), since no error trap
                    ' is active here.
                    txtPBTop.Text = Val(sstr1(1)) / 100
                Case "Left"
                    txtPBLeft.Text = Val(sstr1(1)) / 100
                Case "Right"
                    txtPBRight.Text = Val(sstr1(1)) / 100
                Case "Bottom"
                    txtPBBottom.Text = Val(sstr1(1)) / 100
            End Select
        Next

        Dim ph, ph1, ph2, ph3, ph4, ph5, eb1, eb2, eb3, eb4, eb5 As String
        ph = Get_Setting("PatientBill", "HeaderEnabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        ph1 = Get_Setting("PatientBill", "Header1Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        ph2 = Get_Setting("PatientBill", "Header2Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        ph3 = Get_Setting("PatientBill", "Header3Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        ph4 = Get_Setting("PatientBill", "Header4Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        ph5 = Get_Setting("PatientBill", "Header5Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)

        eb1 = Get_Setting("PatientBill", "Footer1Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        eb2 = Get_Setting("PatientBill", "Footer2Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        eb3 = Get_Setting("PatientBill", "Footer3Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        eb4 = Get_Setting("PatientBill", "Footer4Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        eb5 = Get_Setting("PatientBill", "Footer5Enabled", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)

        ' A format that was never saved reads "", so its main header shows checked while every
        ' numbered header and footer flag shows unchecked.
        If ph <> "0" Then chkHeader.CheckState = CheckState.Checked Else chkHeader.CheckState = CheckState.Unchecked


        If ph1 = "1" Then chkBHeader1.CheckState = CheckState.Checked Else chkBHeader1.CheckState = CheckState.Unchecked
        If ph2 = "1" Then chkBHeader2.CheckState = CheckState.Checked Else chkBHeader2.CheckState = CheckState.Unchecked
        If ph3 = "1" Then chkBHeader3.CheckState = CheckState.Checked Else chkBHeader3.CheckState = CheckState.Unchecked
        If ph4 = "1" Then chkBHeader4.CheckState = CheckState.Checked Else chkBHeader4.CheckState = CheckState.Unchecked
        If ph5 = "1" Then chkBHeader5.CheckState = CheckState.Checked Else chkBHeader5.CheckState = CheckState.Unchecked


        ' A value containing "rtf" is treated as RTF and has its CHR(39) and CHR(34) markers
        ' decoded; any other value, including "", is shown as plain text with no decoding. The
        ' value is read again for the assignment.
        If Get_Setting("PatientBill", "Header1", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBHeader1.Rtf = Get_Setting("PatientBill", "Header1", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
        Else
            rtbBHeader1.Text = Get_Setting("PatientBill", "Header1", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        End If

        If Get_Setting("PatientBill", "Header2", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBHeader2.Rtf = Get_Setting("PatientBill", "Header2", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
        Else
            rtbBHeader2.Text = Get_Setting("PatientBill", "Header2", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
        End If

        If Get_Setting("PatientBill", "Header3", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBHeader3.Rtf = Get_Setting("PatientBill", "Header3", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
        Else
            rtbBHeader3.Text = Get_Setting("PatientBill", "Header3", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)

        End If

        If Get_Setting("PatientBill", "Header4", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBHeader4.Rtf = Get_Setting("PatientBill", "Header4", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
        Else
            rtbBHeader4.Text = Get_Setting("PatientBill", "Header4", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)

        End If

        If Get_Setting("PatientBill", "Header5", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBHeader5.Rtf = Get_Setting("PatientBill", "Header5", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
        Else
            rtbBHeader5.Text = Get_Setting("PatientBill", "Header5", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)

        End If


        ' Footer flags follow the same rule as the numbered headers: only a stored "1" checks the
        ' box.
        If eb1 = "1" Then chkBFooter1.CheckState = CheckState.Checked Else chkBFooter1.CheckState = CheckState.Unchecked
        If eb2 = "1" Then chkBFooter2.CheckState = CheckState.Checked Else chkBFooter2.CheckState = CheckState.Unchecked
        If eb3 = "1" Then chkBFooter3.CheckState = CheckState.Checked Else chkBFooter3.CheckState = CheckState.Unchecked
        If eb4 = "1" Then chkBFooter4.CheckState = CheckState.Checked Else chkBFooter4.CheckState = CheckState.Unchecked
        If eb5 = "1" Then chkBFooter5.CheckState = CheckState.Checked Else chkBFooter5.CheckState = CheckState.Unchecked
        If Get_Setting("PatientBill", "Footer1", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBFooter1.Rtf = Get_Setting("PatientBill", "Footer1", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
        Else
            rtbBFooter1.Text = Get_Setting("PatientBill", "Footer1", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)


        End If
        If Get_Setting("PatientBill", "Footer2", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBFooter2.Rtf = Get_Setting("PatientBill", "Footer2", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
        Else
            rtbBFooter2.Text = Get_Setting("PatientBill", "Footer2", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)


        End If
        If Get_Setting("PatientBill", "Footer3", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBFooter3.Rtf = Get_Setting("PatientBill", "Footer3", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
        Else
            rtbBFooter3.Text = Get_Setting("PatientBill", "Footer3", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)


        End If

        If Get_Setting("PatientBill", "Footer4", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBFooter4.Rtf = Get_Setting("PatientBill", "Footer4", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
        Else
            rtbBFooter4.Text = Get_Setting("PatientBill", "Footer4", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)


        End If

        If Get_Setting("PatientBill", "Footer5", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Contains("rtf") Then
            rtbBFooter5.Rtf = Get_Setting("PatientBill", "Footer5", "", 1, Val(cmbBillFmt.Text), 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
        Else
            rtbBFooter5.Text = Get_Setting("PatientBill", "Footer5", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)


        End If

    End Sub

    ''' <summary>
    ''' Index 0 disables the custom panel and opens the page-setup dialog limited to paper choice,
    ''' preloaded with the stored RawKind. Choosing OK saves "ExistingPageSize|&lt;RawKind&gt;" at
    ''' once, without waiting for btnSave. Index 1 only enables the custom panel and fills width and
    ''' height from a stored "CustomPageSize|w|h".
    ''' </summary>
    Private Sub ComboPaperSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboPaperSize.SelectedIndexChanged
        If ComboPaperSize.SelectedIndex = 0 Then
            pnlPaperSize.Enabled = False

            dlgPageSetup.AllowMargins = False
            dlgPageSetup.AllowOrientation = False
            dlgPageSetup.AllowPrinter = False

            Dim pgSetting As New PageSettings
            Dim PSize As New PaperSize

            PageSetting = Get_Setting("PatientBill", "PageSize", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
            Dim p() As String = PageSetting.Split(CChar("|"))
            ' The stored kind is applied only when the value has the "ExistingPageSize" tag and a
            ' second part; otherwise the new PaperSize keeps its defaults.
            If p.Length > 1 AndAlso p(0).ToString = "ExistingPageSize" Then PSize.RawKind = p(1)

            PrintDocument1.DefaultPageSettings.PaperSize = PSize
            pgSetting.PaperSize = PrintDocument1.DefaultPageSettings.PaperSize
            dlgPageSetup.PageSettings = pgSetting
            If dlgPageSetup.ShowDialog() = Windows.Forms.DialogResult.OK Then
                PageSetting = "ExistingPageSize|" & dlgPageSetup.PageSettings.PaperSize.RawKind
                Set_Setting("PatientBill", "PageSize", PageSetting, 1, Val(cmbBillFmt.Text), 0, 0)
            End If

        Else
            pnlPaperSize.Enabled = True
            PageSetting = Get_Setting("PatientBill", "PageSize", "", 1, Val(cmbBillFmt.Text), 0, 0, 0)
            Dim p() As String = PageSetting.Split(CChar("|"))

            ' Splitting an empty string still yields one element, so p(0) is always present here;
            ' the length checks guard the width and height parts.
            If p(0).ToString = "CustomPageSize" Then
                If p.Length > 1 Then txtPageWidth.Text = p(1).ToString
                If p.Length > 2 Then txtPageHeight.Text = p(2).ToString
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves the custom size as "CustomPageSize|&lt;width&gt;|&lt;height&gt;" using the text
    ''' exactly as typed; this button is the only place a custom size is written.
    ''' </summary>
    Private Sub btnPageSizeOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPageSizeOk.Click
        PageSetting = "CustomPageSize|" & txtPageWidth.Text & "|" & txtPageHeight.Text
        Set_Setting("PatientBill", "PageSize", PageSetting, 1, Val(cmbBillFmt.Text), 0, 0)
    End Sub
End Class
