' Edits application-wide preferences: the Shown handler loads each stored value into its control,
' and Save writes every control back through Set_Setting, keyed by section and key. Save also
' copies several values into shared variables, such as ChargeOn and RateDisplay. Letters in the
' form's AccessibleDescription decide whether the form opens at all and whether Save is enabled.
' Load fills the port list from the system's serial ports. A resize handler rescales the top-level
' controls, and a rich-text toolbar acts on whichever RichTextBox was last stored in Rtb.
Imports System.Data.OleDb

Imports System.Drawing.Printing
Imports System.IO.Ports

Public Class frmApplicationSetting
    ''' <summary>
    ''' CW and CH hold the form size seen at the previous resize, so each resize scales by the
    ''' change since then rather than since startup.
    ''' </summary>
    Dim CW As Integer = Me.Width
    Dim CH As Integer = Me.Height
    Dim IW As Integer = Me.Width
    Dim IH As Integer = Me.Height
    ''' <summary>
    ''' These seven fields receive the parsed parts of a font description from SetFont and are
    ''' cleared at the start of every call.
    ''' </summary>
    Dim fAlgn As String = ""
    Dim fname As String = ""
    Dim fsize As String = ""
    Dim fbold As String = ""
    Dim fUlin As String = ""
    Dim fItal As String = ""
    Dim fColr As String = ""
    Dim myPort As Array ' COM Ports detected on system
    ''' <summary>
    ''' The RichTextBox the toolbar buttons act on, set by rtb_GotFocus; while it is Nothing those
    ''' buttons do nothing.
    ''' </summary>
    Dim Rtb As RichTextBox
    Dim LastView As Integer = 1
    Dim PageSetting As String = ""
    Dim Fmt As Integer = 1         ' Default Format
    Dim FormLoaded As Boolean = False
    Dim DefaultFontName As String = "Courier New" ' Default Font name

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frmApplicationSetting_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim RZControl As System.Windows.Forms.Control
        ' Minimized sizes would shrink every control, so scaling is skipped and CW/CH keep the
        ' last normal size for the restore.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' The scale is relative growth, for example width 800 to 880 gives 0.1, so a control 200
        ' wide at Left 100 becomes 220 wide at Left 110.
        Dim RZScaleX As Double = (Me.Width - CW) / CW
        Dim RZScaleY As Double = (Me.Height - CH) / CH
        ' Only direct children of the form are adjusted; controls inside a panel move with their
        ' parent but are not scaled themselves.
        For Each RZControl In Me.Controls
            With RZControl
                .Width += CInt(RZControl.Width * RZScaleX)
                .Height += CInt(RZControl.Height * RZScaleY)
                .Left += CInt(RZControl.Left * RZScaleX)
                .Top += CInt(RZControl.Top * RZScaleY)
            End With
        Next
        CW = Me.Width
        CH = Me.Height
    End Sub

    Private Sub frmApplicationSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' IW and IH keep the size the form had when it loaded, separate from CW/CH, which follow
        ' each resize.
        IW = Me.Width
        IH = Me.Height

        ' COM Ports detected on system
        myPort = IO.Ports.SerialPort.GetPortNames()
        Dim i As Integer
        ' GetPortNames gives an empty array when no ports exist; UBound is then -1, so the loop
        ' adds nothing.
        For i = 0 To UBound(myPort)
            cmbPort.Items.Add(myPort(i))
        Next

    End Sub

    Private Sub frmApplicationSetting_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        FormLoaded = True
        ' The panel is given a fixed position and size every time the form is shown, overriding
        ' any earlier resize scaling of it.
        pnlApplicationSetting.Location = New Point(3, 31)
        pnlApplicationSetting.Width = 841
        pnlApplicationSetting.Height = 520
        If Not FormLoaded Then Exit Sub

        ' The letter V is needed to open the form at all; without it the user gets a message and
        ' the form closes before any setting is read.
        If Me.AccessibleDescription.Contains("V") Then
        Else
            MsgBox("Access Denied")
            Close()
            Exit Sub
        End If
        ' The letter E decides whether changes can be saved; the form can still be viewed without
        ' it.
        If Me.AccessibleDescription.Contains("E") Then
            btnSave.Enabled = True
        Else
            btnSave.Enabled = False
        End If

        Dim invoiceno As String
        Dim invnb As String

        Dim newprofile As String
        Dim hematology As String
        Dim nocommission As String
        Dim nonegativecommission As String
        Dim collection As String
        Dim collectionman As String
        Dim askdueprint As String
        Dim savep As String
        Dim save_Printdialog As String
        Dim shpreview As String
        Dim patient_history As String
        Dim paidamount As String
        Dim savemessage As String
        Dim highlight As String
        rdbBackColor.Checked = False
        cmbChargeOn.SelectedItem = Get_Setting("Application", "ChargeOn", "", 1, 0, 0, 0, 0)
        cmbLabNo.SelectedItem = Get_Setting("Application", "LabNo", "", 1, 0, 0, 0, 0)

        invnb = Get_Setting("Application", "InvoiceNo", "", 1, 0, 0, 0, 0)
        ' Unlike most flags below, a missing or empty value counts as on here, so invoice numbers
        ' are required by default.
        If invnb Is Nothing OrElse invnb = "" OrElse invnb = "1" Then
            chkInvoiceNoRequire.CheckState = CheckState.Checked
        Else
            chkInvoiceNoRequire.CheckState = CheckState.Unchecked
        End If

        invoiceno = Get_Setting("Application", "InvoiceOnEveryBill", "", 1, 0, 0, 0, 0)
        ' A missing value also selects the every-bill option and sets the shared
        ' InvoiceNoOnEveryBill flag at load time, not only on Save.
        If invoiceno Is Nothing OrElse invoiceno = "" OrElse invoiceno = "1" Then
            rdbInvoiceNoOnEveryBill.Checked = True
            InvoiceNoOnEveryBill = True
        Else
            rdbInvoiceNoOnPrintedBill.Checked = True
            InvoiceNoOnEveryBill = False
        End If
        cmbInvoiceNo.SelectedItem = Get_Setting("Application", "InvoiceOn", "", 1, 0, 0, 0, 0)
        txtInvoiceNo.Text = Get_Setting("Application", "InvoiceFormat", "", 1, 0, 0, 0, 0)
        cmbProfileSortOrder.SelectedItem = Get_Setting("Application", "ProfileSortOrder", "", 1, 0, 0, 0, 0)
        cmbDoctorSortOrder.SelectedItem = Get_Setting("Application", "DoctorSortOrder", "", 1, 0, 0, 0, 0)

        newprofile = Get_Setting("NewProfile", "YesNo", "", 1, 0, 0, 0, 0)
        If newprofile Is Nothing OrElse newprofile = "" OrElse newprofile = "1" Then
            chkNewProfile.CheckState = CheckState.Checked
        Else
            chkNewProfile.CheckState = CheckState.Unchecked
        End If

        savep = Get_Setting("ReportSaveButton", "SavePrint", "", 1, 0, 0, 0, 0)
        ' Only the exact value S selects Save; anything else, including a missing value, selects
        ' Save and Print.
        If savep = "S" Then
            rdbSave.Checked = True
        Else
            rdbSavePrint.Checked = True
        End If

        shpreview = Get_Setting("ShowPreview", "IsEnabled", "", 1, 0, 0, 0, 0)
        ' For this flag and those after it, only 1 counts as on, so a missing or empty value
        ' leaves the box unchecked; 1 matches CheckState.Checked, which Save passes.
        If shpreview = "1" Then
            chkShowPreview.CheckState = CheckState.Checked
        Else
            chkShowPreview.CheckState = CheckState.Unchecked
        End If
        save_Printdialog = Get_Setting("ShowPrintDialog", "IsEnabled", "", 1, 0, 0, 0, 0)
        If save_Printdialog = "1" Then
            chkShowPrintDialog.CheckState = CheckState.Checked
        Else
            chkShowPrintDialog.CheckState = CheckState.Unchecked
        End If
        hematology = Get_Setting("Hematology", "IsEnabled", "", 1, 0, 0, 0, 0)
        If hematology = "1" Then
            chkHematology.CheckState = CheckState.Checked
        Else
            chkHematology.CheckState = CheckState.Unchecked
        End If
        cmbPort.Text = Get_Setting("Hematology", "PortName", "", 1, 0, 0, 0, 0)

        nocommission = Get_Setting("NoCommission", "IsEnabled", "", 1, 0, 0, 0, 0)
        If nocommission = "1" Then
            chkNoCommission.CheckState = CheckState.Checked
        Else
            chkNoCommission.CheckState = CheckState.Unchecked
        End If

        nonegativecommission = Get_Setting("NoNegativeCommission", "IsEnabled", "", 1, 0, 0, 0, 0)
        If nonegativecommission = "1" Then
            chkNoNegativeCommission.CheckState = CheckState.Checked
        Else
            chkNoNegativeCommission.CheckState = CheckState.Unchecked
        End If

        askdueprint = Get_Setting("AskDuePrint", "IsEnabled", "", 1, 0, 0, 0, 0)
        If askdueprint = "1" Then
            chkAskDuePrint.CheckState = CheckState.Checked
        Else
            chkAskDuePrint.CheckState = CheckState.Unchecked
        End If
        collection = Get_Setting("Collection", "IsEnabled", "", 1, 0, 0, 0, 0)
        If collection = "1" Then
            chkCollection.CheckState = CheckState.Checked
        Else
            chkCollection.CheckState = CheckState.Unchecked
        End If
        collectionman = Get_Setting("Collectionman", "IsEnabled", "", 1, 0, 0, 0, 0)
        If collectionman = "1" Then
            chkCollectionman.CheckState = CheckState.Checked
        Else
            chkCollectionman.CheckState = CheckState.Unchecked
        End If
        patient_history = Get_Setting("PatientHistory", "IsEnabled", "", 1, 0, 0, 0, 0)
        If patient_history = "1" Then
            chkPatientHistory.CheckState = CheckState.Checked
        Else
            chkPatientHistory.CheckState = CheckState.Unchecked
        End If
        paidamount = Get_Setting("PaidAmount", "IsEnabled", "", 1, 0, 0, 0, 0)
        If paidamount = "1" Then
            chkPaidAmount.CheckState = CheckState.Checked
        Else
            chkPaidAmount.CheckState = CheckState.Unchecked
        End If
        ' RateDisplay is a shared value assigned directly here, so showing this form updates it
        ' even if the user never saves.
        RateDisplay = Get_Setting("RateDisplay", "IsEnabled", "", 1, 0, 0, 0, 0)
        If RateDisplay = "1" Then
            chkRateDisplay.CheckState = CheckState.Checked
        Else
            chkRateDisplay.CheckState = CheckState.Unchecked
        End If
        savemessage = Get_Setting("SaveMessage", "IsEnabled", "", 1, 0, 0, 0, 0)
        If savemessage = "1" Then
            chkSaveMessage.CheckState = CheckState.Checked
        Else
            chkSaveMessage.CheckState = CheckState.Unchecked
        End If

        highlight = Get_Setting("HighlightLine", "IsEnabled", "", 1, 0, 0, 0, 0)
        If highlight = "1" Then
            chkHighlight.CheckState = CheckState.Checked
        Else
            chkHighlight.CheckState = CheckState.Unchecked
        End If

    End Sub

    Private Sub btnDefaultApplicationBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaultApplicationBackColor.Click
        ' Unchecking the radio keeps it ready to raise its event on the next click; the default
        ' colour is only previewed until Save.
        rdbBackColor.Checked = False
        pnlApplicationSetting.BackColor = DefaultApplicationBackColor
        Me.BackColor = DefaultApplicationBackColor
    End Sub

    Private Function RTFToPlainText(ByVal rtfbox As RichTextBox) As String
        Dim plain As String = String.Empty
        ' Each line, including the last, gets a CRLF, so lines a and b give a, CRLF, b, CRLF, and
        ' an empty box gives an empty string.
        For Each line As String In rtfbox.Lines
            plain &= line & vbCrLf
        Next
        Return plain
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' The colour is kept in two places: as an ARGB integer through Set_Setting and as a Color
        ' in My.Settings.
        Call Set_Setting("Application", "BackColor", pnlApplicationSetting.BackColor.ToArgb, 1, 0, 0, 0)
        My.Settings("Color") = pnlApplicationSetting.BackColor
        Dim invoiceValue As String
        Call Set_Setting("Application", "ChargeOn", cmbChargeOn.SelectedItem, 1, 0, 0, 0)
        ChargeOn = cmbChargeOn.SelectedItem
        Dim Inv_RQ As String = "N"
        If chkInvoiceNoRequire.Checked = True Then Inv_RQ = "Y" Else Inv_RQ = "N"
        ' CheckState is passed as is, so Checked is 1 and Unchecked is 0, the values the Shown
        ' handler compares against.
        Call Set_Setting("Application", "InvoiceNo", chkInvoiceNoRequire.CheckState, 1, 0, 0, 0)
        Call Set_Setting("Application", "InvoiceOn", cmbInvoiceNo.SelectedItem, 1, 0, 0, 0)
        Call Set_Setting("Application", "InvoiceFormat", txtInvoiceNo.Text, 1, 0, 0, 0)
        If chkInvoiceNoRequire.Checked Then InvoiceNoRequire = True Else InvoiceNoRequire = False

        invoiceValue = "0"
        ' The flag is reset first, and the stored value written as 1 or 0, so the in-memory flag
        ' and the saved value stay in step.
        InvoiceNoOnEveryBill = False
        If rdbInvoiceNoOnEveryBill.Checked Then
            invoiceValue = "1"
            InvoiceNoOnEveryBill = True
        End If
        Call Set_Setting("Application", "InvoiceOnEveryBill", invoiceValue, 1, 0, 0, 0)

        Call Set_Setting("Application", "LabNo", cmbLabNo.SelectedItem, 1, 0, 0, 0)
        LabNoSeries = cmbLabNo.SelectedItem

        Call Set_Setting("Application", "ProfileSortOrder", cmbProfileSortOrder.SelectedItem, 1, 0, 0, 0)
        ProfileSortOrder = cmbProfileSortOrder.SelectedItem

        Call Set_Setting("Application", "DoctorSortOrder", cmbDoctorSortOrder.SelectedItem, 1, 0, 0, 0)
        DoctorSortOrder = cmbDoctorSortOrder.SelectedItem

        ' From here on, some settings also update a shared variable while others, such as the
        ' preview and commission flags, are only stored.
        Call Set_Setting("NewProfile", "YesNo", chkNewProfile.CheckState, 1, 0, 0, 0)
        NewProfile = chkNewProfile.CheckState

        Call Set_Setting("Hematology", "IsEnabled", chkHematology.CheckState, 1, 0, 0, 0)
        HematologyData = chkHematology.CheckState

        Dim saveprint As String = ""
        ' Only two values are written, S or SP; on load any value other than S selects Save and
        ' Print.
        If rdbSave.Checked = True Then saveprint = "S" Else saveprint = "SP"
        Call Set_Setting("ReportSaveButton", "SavePrint", saveprint, 1, 0, 0, 0)

        Call Set_Setting("ShowPreview", "IsEnabled", chkShowPreview.CheckState, 1, 0, 0, 0)
        Call Set_Setting("ShowPrintDialog", "IsEnabled", chkShowPrintDialog.CheckState, 1, 0, 0, 0)
        Call Set_Setting("Hematology", "PortName", cmbPort.Text, 1, 0, 0, 0)
        ' Turning hematology off hides the analyser label on the result-entry form at once;
        ' turning it on does not show it again here.
        If chkHematology.CheckState = CheckState.Unchecked Then frmTestResultEntry.lblHematologyAnalyser.Visible = False
        Call Set_Setting("NoCommission", "IsEnabled", chkNoCommission.CheckState, 1, 0, 0, 0)
        Call Set_Setting("NoNegativeCommission", "IsEnabled", chkNoNegativeCommission.CheckState, 1, 0, 0, 0)
        Call Set_Setting("Collection", "IsEnabled", chkCollection.CheckState, 1, 0, 0, 0)
        Call Set_Setting("Collectionman", "IsEnabled", chkCollectionman.CheckState, 1, 0, 0, 0)
        Call Set_Setting("PatientHistory", "IsEnabled", chkPatientHistory.CheckState, 1, 0, 0, 0)

        Call Set_Setting("PaidAmount", "IsEnabled", chkPaidAmount.CheckState, 1, 0, 0, 0)

        Call Set_Setting("RateDisplay", "IsEnabled", chkRateDisplay.CheckState, 1, 0, 0, 0)
        ' RateDisplay is kept as the text 1 or 0, the same form the Shown handler reads.
        RateDisplay = IIf(chkRateDisplay.Checked, "1", "0")

        Call Set_Setting("SaveMessage", "IsEnabled", chkSaveMessage.CheckState, 1, 0, 0, 0)

        Call Set_Setting("HighlightLine", "IsEnabled", chkHighlight.CheckState, 1, 0, 0, 0)
        Call Set_Setting("AskDuePrint", "IsEnabled", chkAskDuePrint.CheckState, 1, 0, 0, 0)

        MsgBox("Setting Successfully Saved ")
    End Sub


    ''' <summary>
    ''' The radio button works as a push button. Resetting Checked after the dialog closes lets the next click fire
    ''' this event again. The colour only previews here and is stored on Save.
    ''' </summary>
    Private Sub rdbBackColor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbBackColor.CheckedChanged
        If rdbBackColor.Checked Then
            ' The dialog opens on the current panel colour, so cancelling leaves the preview as it
            ' was.
            dlgColor.Color = pnlApplicationSetting.BackColor
            If dlgColor.ShowDialog() = Windows.Forms.DialogResult.OK Then
                pnlApplicationSetting.BackColor = dlgColor.Color
                Me.BackColor = pnlApplicationSetting.BackColor
            End If
            rdbBackColor.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the low six hex digits and swaps the first and last byte pairs, for example
    ''' &amp;HFF8000 gives FF8000 and then #0080FF; larger values lose their upper digits.
    ''' </summary>
    Function ColorToHTML(ByVal color As Long) As String
        ColorToHTML = Strings.Right("00000" & Hex(color), 6)
        ColorToHTML = "#" & Strings.Right(ColorToHTML, 2) & Mid(ColorToHTML, 3, 2) & Strings.Left(ColorToHTML, 2)

    End Function

    ''' <summary>
    ''' Parses a semicolon-separated list of name: value pairs read from Section/Key1, for example
    ''' font-family: Arial; font-size: 10pt sets fname to Arial and fsize to 10.
    ''' </summary>
    Private Sub SetFont(ByVal Section As String, ByVal Key1 As String, ByVal frmt As Integer)
        fAlgn = ""
        fname = ""
        fsize = ""
        fbold = ""
        fUlin = ""
        fItal = ""
        fColr = ""

        Dim FontPas As String = Get_Setting(Section, Key1, "", 1, frmt, 0, 0, 0)
        Dim FontArg As String() = FontPas.Split(";"c)
        Dim parts As String() = New String(1) {}
        Dim i As Integer
        ' Names are matched by substring in the order shown, and the first match wins, so each
        ' segment fills one field at most; segments without a colon are skipped.
        For i = 0 To FontArg.Length - 1
            If FontArg(i).ToUpper.Contains("ALIGN") AndAlso FontArg(i).ToUpper.Contains(":") Then
                ' Only the text between the first and second colon is kept, so a value that itself
                ' contains a colon is cut short.
                parts = FontArg(i).Split(":"c)
                fAlgn = parts(1).Trim.ToUpper
            ElseIf FontArg(i).ToUpper.Contains("FAMILY") AndAlso FontArg(i).ToUpper.Contains(":") Then
                parts = FontArg(i).Split(":"c)
                fname = parts(1).Trim
            ElseIf FontArg(i).ToUpper.Contains("SIZE") AndAlso FontArg(i).ToUpper.Contains(":") Then
                parts = FontArg(i).Split(":"c)
                ' PT is removed after upper-casing, so 10pt and 10PT both become 10.
                fsize = Replace(parts(1).Trim.ToUpper, "PT", "")
            ElseIf FontArg(i).ToUpper.Contains("WEIGHT") AndAlso FontArg(i).ToUpper.Contains(":") Then
                parts = FontArg(i).Split(":"c)
                fbold = parts(1).Trim
            ElseIf FontArg(i).ToUpper.Contains("DECORATION") AndAlso FontArg(i).ToUpper.Contains(":") Then
                parts = FontArg(i).Split(":"c)
                fUlin = parts(1).Trim
            ElseIf FontArg(i).ToUpper.Contains("STYLE") AndAlso FontArg(i).ToUpper.Contains(":") Then
                parts = FontArg(i).Split(":"c)
                fItal = parts(1).Trim
            ElseIf FontArg(i).ToUpper.Contains("COLOR") AndAlso FontArg(i).ToUpper.Contains(":") Then
                parts = FontArg(i).Split(":"c)
                fColr = parts(1).Trim
            End If
        Next

        Exit Sub

    End Sub

    ''' <summary>
    ''' The port can be chosen only while hematology is on; turning it on closes the result-entry
    ''' form's serial port if it is open.
    ''' </summary>
    Private Sub chkHematology_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHematology.CheckedChanged
        If chkHematology.Checked Then
            cmbPort.Enabled = True
            If frmTestResultEntry.SerialPort1.IsOpen Then frmTestResultEntry.SerialPort1.Close()
        Else
            cmbPort.Enabled = False
        End If
    End Sub

    Private Sub tbrBold_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrBold.Click
        If Rtb Is Nothing Then Exit Sub
        ' SelectionFont is Nothing when the selection mixes fonts, and then no style is changed.
        If Rtb.SelectionFont Is Nothing = False Then
            Dim curfont As Font = Rtb.SelectionFont
            Dim newfontstyle As FontStyle
            If Rtb.SelectionFont.Bold Then
                ' Clearing uses And Not, so Bold plus Italic becomes Italic alone.
                newfontstyle = curfont.Style And Not FontStyle.Bold
            Else
                newfontstyle = curfont.Style Or FontStyle.Bold
            End If
            ' Only bold is toggled; italic and underline are kept. The italic and underline
            ' buttons behave the same way.
            Rtb.SelectionFont = New Font(curfont.FontFamily, curfont.Size, newfontstyle)

        End If
    End Sub

    ''' <summary>
    ''' With no Handles clause, this runs only for boxes whose GotFocus is attached with AddHandler,
    ''' and it makes that box the toolbar's target.
    ''' </summary>
    Private Sub rtb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Rtb = DirectCast(sender, RichTextBox)
    End Sub

    Private Sub tbrFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrFont.Click
        If Rtb Is Nothing Then Exit Sub
        If Rtb.SelectionFont Is Nothing = False Then
            ' A mixed selection opens the dialog with no font preset.
            dlgFont.Font = Rtb.SelectionFont
        Else
            dlgFont.Font = Nothing
        End If
        dlgFont.ShowApply = True
        ' Only OK applies the font; the Apply button shown by ShowApply has no handler here.
        If dlgFont.ShowDialog() = DialogResult.OK Then Rtb.SelectionFont = dlgFont.Font
    End Sub

    Private Sub tbrColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrColor.Click
        If Rtb Is Nothing = False Then
            ' The dialog starts from the box's ForeColor, not the selection's colour, and the
            ' chosen colour is applied to the selection only.
            dlgColor.Color = Rtb.ForeColor
            If dlgColor.ShowDialog() = DialogResult.OK Then
                Rtb.SelectionColor = dlgColor.Color
            End If

        End If
    End Sub


    Private Sub tbrItalic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrItalic.Click
        If Rtb Is Nothing Then Exit Sub
        If Rtb.SelectionFont Is Nothing = False Then
            Dim curfont As Font = Rtb.SelectionFont
            Dim newfontstyle As FontStyle
            ' Italic is decided from the selection's current font, so each click flips it.
            If Rtb.SelectionFont.Italic Then
                newfontstyle = curfont.Style And Not FontStyle.Italic
            Else
                newfontstyle = curfont.Style Or FontStyle.Italic
            End If
            Rtb.SelectionFont = New Font(curfont.FontFamily, curfont.Size, newfontstyle)

        End If

    End Sub

    Private Sub tbrUnderline_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrUnderline.Click
        If Rtb Is Nothing Then Exit Sub
        If Rtb.SelectionFont Is Nothing = False Then
            Dim curfont As Font = Rtb.SelectionFont
            Dim newfontstyle As FontStyle
            ' Underline is likewise read from the selection's current font before it is flipped.
            If Rtb.SelectionFont.Underline Then
                newfontstyle = curfont.Style And Not FontStyle.Underline
            Else
                newfontstyle = curfont.Style Or FontStyle.Underline
            End If
            Rtb.SelectionFont = New Font(curfont.FontFamily, curfont.Size, newfontstyle)

        End If
    End Sub


    Private Sub chkShowPreview_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowPreview.CheckedChanged
        ' The print-dialog option is usable only while preview is on, but its checked state is
        ' kept and still saved when disabled.
        If chkShowPreview.Checked Then
            chkShowPrintDialog.Enabled = True
        Else
            chkShowPrintDialog.Enabled = False
        End If
    End Sub

End Class
