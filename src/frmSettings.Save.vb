' Saves the settings form's control values for whichever group cmbOption selects: Patient Bill,
' Application or Test Report. Each value is written with Set_Setting under a section name and a
' key, and one stored value is read back with Get_Setting. Keys that pass a fifth argument, the
' number parsed from the bill or report format combo, are kept separately for each format, and
' keys written without it are shared by all formats. The Application branch also copies values
' into variables outside the handler, and the Test Report branch starts or stops the upload timer
' on mdiParent1. PageSetting lives outside the handler: only the Patient Bill branch rebuilds it,
' and the Test Report branch stores whatever it holds at that moment.
Imports System.Drawing.Printing
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Only the branch matching the selected text runs. With no item selected, or an item not
        ' listed here, nothing is written but the success message at the end still appears.
        Select Case cmbOption.SelectedItem
            Case "Patient Bill"


                ' SetAsDefault is written without the format argument, so there is one shared
                ' value, and that value is the format number itself. Val reads a leading number
                ' and ignores the rest: "3 Landscape" gives 3, while "" or "A2" gives 0.
                Call Set_Setting("PatientBill", "SetAsDefault", Val(cmbBillFormat.Text), 1)

                ' From here on, every Patient Bill key passes Val(cmbBillFmt.Text) as the fifth
                ' argument. The same key name is therefore saved once per bill format number, and
                ' format 0 is used when the combo text is not numeric.
                Call Set_Setting("PatientBill", "PrefixLabNo", txtBillLabNo.Text, 1, Val(cmbBillFmt.Text))
                'Header
                Call Set_Setting("PatientBill", "HeaderEnabled", chkHeader.CheckState, 1, Val(cmbBillFmt.Text))
                ' Each header is saved as the box's full RTF markup, so its fonts and formatting
                ' are kept. Before writing, every single quote becomes the literal text CHR(39)
                ' and every double quote becomes CHR(34), so the stored value holds no quote
                ' characters. Whatever reads it must swap those tokens back to rebuild the
                ' original RTF.
                Call Set_Setting("PatientBill", "Header1", rtbBHeader1.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text))
                Call Set_Setting("PatientBill", "Header2", rtbBHeader2.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text))
                Call Set_Setting("PatientBill", "Header3", rtbBHeader3.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text))
                Call Set_Setting("PatientBill", "Header4", rtbBHeader4.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text))
                Call Set_Setting("PatientBill", "Header5", rtbBHeader5.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text))

                ' CheckState is passed as the enum: Unchecked 0, Checked 1, Indeterminate 2. These
                ' five per-line flags are saved whatever the HeaderEnabled flag above holds, so a
                ' line can stay enabled while the header as a whole is off.
                Call Set_Setting("PatientBill", "Header1Enabled", chkBHeader1.CheckState, 1, Val(cmbBillFmt.Text))
                Call Set_Setting("PatientBill", "Header2Enabled", chkBHeader2.CheckState, 1, Val(cmbBillFmt.Text))
                Call Set_Setting("PatientBill", "Header3Enabled", chkBHeader3.CheckState, 1, Val(cmbBillFmt.Text))
                Call Set_Setting("PatientBill", "Header4Enabled", chkBHeader4.CheckState, 1, Val(cmbBillFmt.Text))
                Call Set_Setting("PatientBill", "Header5Enabled", chkBHeader5.CheckState, 1, Val(cmbBillFmt.Text))


                'Footer
                Call Set_Setting("PatientBill", "Footer1", rtbBFooter1.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text))
                ' Footers use the same quote-token encoding as the headers, so both sets must be
                ' decoded the same way when read.
                Call Set_Setting("PatientBill", "Footer2", rtbBFooter2.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text))
                Call Set_Setting("PatientBill", "Footer3", rtbBFooter3.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text))
                Call Set_Setting("PatientBill", "Footer4", rtbBFooter4.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text))
                Call Set_Setting("PatientBill", "Footer5", rtbBFooter5.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbBillFmt.Text))

                ' Footer flags are saved independently of the footer text, so an enabled footer
                ' may hold empty RTF.
                Call Set_Setting("PatientBill", "Footer1Enabled", chkBFooter1.CheckState, 1, Val(cmbBillFmt.Text))
                Call Set_Setting("PatientBill", "Footer2Enabled", chkBFooter2.CheckState, 1, Val(cmbBillFmt.Text))
                Call Set_Setting("PatientBill", "Footer3Enabled", chkBFooter3.CheckState, 1, Val(cmbBillFmt.Text))
                Call Set_Setting("PatientBill", "Footer4Enabled", chkBFooter4.CheckState, 1, Val(cmbBillFmt.Text))
                Call Set_Setting("PatientBill", "Footer5Enabled", chkBFooter5.CheckState, 1, Val(cmbBillFmt.Text))

                'Setting Page Orientation
                PageSetting = ""
                ' Margins are stored multiplied by 100 in the form Top|n:Left|n:Right|n:Bottom|n,
                ' with ':' between entries and '|' between name and value. For example, Top 0.5,
                ' Left 0.25, Right 0.25 and Bottom 1 give "Top|50:Left|25:Right|25:Bottom|100". A
                ' blank or non-numeric box gives 0.
                PageSetting += "Top|" & Val(txtPBTop.Text.Trim) * 100
                PageSetting += ":Left|" & Val(txtPBLeft.Text.Trim) * 100
                PageSetting += ":Right|" & Val(txtPBRight.Text.Trim) * 100
                PageSetting += ":Bottom|" & Val(txtPBBottom.Text.Trim) * 100

                ' From here to the end of the procedure a runtime error moves on to the next
                ' statement. A stored entry with no "|" makes strSubPageSetting(1) fail, and that
                ' entry is dropped instead of stopping the save. An error from the final
                ' Set_Setting stops the save before the confirmation message.
                On Error Resume Next
                Dim prtRpt As New PageSettings
                ' Reads the PageSetting currently stored for this bill format. Its paper size and
                ' orientation, which this branch does not set, are carried over after the new
                ' margins, while the stored margin entries are ignored.
                Dim strPageSettings As String = Get_Setting("PatientBill", "PageSetting", "", 1, Val(cmbBillFmt.Text), 0)
                Dim ArrPageSetting As String()
                Dim strSubPageSetting As String()
                ' An empty stored value splits into one empty entry that matches no case. Nothing
                ' is appended in that case, and only the four margins are saved.
                ArrPageSetting = (strPageSettings).Split(":")
                For I As Integer = 0 To ArrPageSetting.Length - 1
                    strSubPageSetting = ArrPageSetting(I).Split("|")
                    ' Only Size, SizeHeight and Orientation entries are kept. SizeHeight is
                    ' renamed to Size, so a stored "SizeHeight|1100" is appended as ":Size|1100".
                    ' If both Size and SizeHeight were stored, both are appended and the result
                    ' holds two Size entries.
                    Select Case strSubPageSetting(0)
                        Case "SizeHeight"
                            PageSetting += ":Size|" & (strSubPageSetting(1))
                        Case "Size"
                            PageSetting += ":Size|" & (strSubPageSetting(1))
                        Case "Orientation"
                            PageSetting += ":Orientation|" & (strSubPageSetting(1))
                    End Select
                Next
                ' Clears any error swallowed in the loop above, so the check below reacts only to
                ' a failure of the final Set_Setting, not to a malformed old entry.
                Err.Clear()
                Call Set_Setting("PatientBill", "PageSetting", PageSetting, 1, Val(cmbBillFmt.Text))
                If Err.Number <> 0 Then
                    MsgBox("Setting Not Saved: " & Err.Description)
                    Exit Sub
                End If


            Case "Application"
                ' The colour is stored as its signed 32-bit ARGB integer; for example, opaque
                ' white is -1. It is also copied into My.Settings "Color", and this handler does
                ' not call My.Settings.Save.
                Call Set_Setting("Application", "BackColor", pnLSettings.BackColor.ToArgb, 1)

                My.Settings.Item("Color") = pnLSettings.BackColor

                Call Set_Setting("Application", "ChargeOn", cmbChargeOn.SelectedItem, 1)
                ' Several keys in this branch are followed by a copy into a variable outside the
                ' handler, so the running session sees the new choice. Keys with no such copy,
                ' such as ShowPreview or NoCommission, change only what is stored here.
                ChargeOn = cmbChargeOn.SelectedItem

                Dim strInvoiceNoRequire As String = "N"
                If chkInvoiceNoRequire.Checked = True Then
                    strInvoiceNoRequire = "Y"
                Else
                    strInvoiceNoRequire = "N"
                End If
                ' InvoiceNo stores the check box's CheckState, not a Y/N string. InvoiceOn and
                ' InvoiceFormat store the combo item and the raw format text exactly as shown.
                Call Set_Setting("Application", "InvoiceNo", chkInvoiceNoRequire.CheckState, 1)
                Call Set_Setting("Application", "InvoiceOn", cmbInvoiceNo.SelectedItem, 1)
                Call Set_Setting("Application", "InvoiceFormat", txtInvoiceNo.Text, 1)

                ' InvoiceNoRequire follows the check box on every save, so unchecking it clears
                ' the flag in the open session as well as in storage.
                If chkInvoiceNoRequire.Checked = True Then
                    InvoiceNoRequire = True
                Else
                    InvoiceNoRequire = False
                End If

                ' The stored "0" and the flag both start off, so any state other than
                ' rdbInvoiceNoOnEveryBill checked, including no radio button checked, saves "0"
                ' and leaves the flag False.
                Dim strInvoiceNoOnEveryBill As String = "0"
                InvoiceNoOnEveryBill = False
                If rdbInvoiceNoOnEveryBill.Checked = True Then
                    strInvoiceNoOnEveryBill = "1"
                    InvoiceNoOnEveryBill = True
                End If
                Call Set_Setting("Application", "InvoiceOnEveryBill", strInvoiceNoOnEveryBill, 1)

                ' SelectedItem is an Object and is Nothing when no item is chosen. That Nothing
                ' goes both to Set_Setting and to the variable.
                Call Set_Setting("Application", "LabNo", cmbLabNo.SelectedItem, 1)
                LabNoSeries = cmbLabNo.SelectedItem

                Call Set_Setting("Application", "ProfileSortOrder", cmbProfileSortOrder.SelectedItem, 1)
                ProfileSortOrder = cmbProfileSortOrder.SelectedItem

                Call Set_Setting("Application", "DoctorSortOrder", cmbDoctorSortOrder.SelectedItem, 1)
                DoctorSortOrder = cmbDoctorSortOrder.SelectedItem

                Call Set_Setting("NewProfile", "YesNo", chkNewProfile.CheckState, 1)
                ' NewProfile and HematologyData receive the CheckState, so a later test against
                ' Checked or Unchecked sees the same value that was stored.
                NewProfile = chkNewProfile.CheckState

                Call Set_Setting("Hematology", "IsEnabled", chkHematology.CheckState, 1)
                HematologyData = chkHematology.CheckState

                Dim strSave As String = ""
                ' Any state other than rdbSave checked, including neither radio button checked,
                ' saves "SP".
                If rdbSave.Checked = True Then

                    strSave = "S"
                Else
                    strSave = "SP"
                End If
                Call Set_Setting("ReportSaveButton", "SavePrint", strSave, 1)


                Call Set_Setting("ShowPreview", "IsEnabled", chkShowPreview.CheckState, 1)

                Call Set_Setting("ShowPrintDialog", "IsEnabled", chkShowPrintDialog.CheckState, 1)

                ' The hematology port is a separate key in the same Hematology section as
                ' IsEnabled. The two SMS ports each get their own section under the same key name,
                ' PortName.
                Call Set_Setting("Hematology", "PortName", cmbPort.Text, 1)

                Call Set_Setting("SMSSendPort", "PortName", cmbSendPort.Text, 1)

                Call Set_Setting("SMSReadPort", "PortName", cmbReadPort.Text, 1)

                ' Switching hematology off hides the analyser label on frmTestResultEntry.
                ' Switching it back on does not show the label from here.
                If chkHematology.CheckState = CheckState.Unchecked Then
                    frmTestResultEntry.lblHematologyAnalyser.Visible = False
                End If

                Call Set_Setting("NoCommission", "IsEnabled", chkNoCommission.CheckState, 1)

                Call Set_Setting("NoNegativeCommission", "IsEnabled", chkNoNegativeCommission.CheckState, 1)

                Call Set_Setting("Collection", "IsEnabled", chkCollection.CheckState, 1)

                Call Set_Setting("PatientHistory", "IsEnabled", chkPatientHistory.CheckState, 1)

                Call Set_Setting("PaidAmount", "IsEnabled", chkPaidAmount.CheckState, 1)

                Call Set_Setting("RateDisplay", "IsEnabled", chkRateDisplay.CheckState, 1)

                ' IIf returns an Object, here the string "1" or "0", and that string is what the
                ' variable receives. The RateDisplay key itself is stored above as the CheckState.
                RateDisplay = IIf(chkRateDisplay.Checked = True, "1", "0")

                Call Set_Setting("SaveMessage", "IsEnabled", chkSaveMessage.CheckState, 1)

                Call Set_Setting("HighlightLine", "IsEnabled", chkHighlight.CheckState, 1)

                Call Set_Setting("AskDuePrint", "IsEnabled", chkAskDuePrint.CheckState, 1)


                ' Both profile-note texts are stored exactly as typed, with no trimming.
                Call Set_Setting("ProfileNote", "CellCounter", txtCellCounter.Text, 1)

                Call Set_Setting("ProfileNote", "Analyzer", txtAnalyzer.Text, 1)


            Case "Test Report"

                'Set Lab Name Property
                Dim strLabName(6) As String
                Dim strFinalString As String
                Dim i As Integer

                ' Each report text element is described in seven slots: 0 alignment, 1 font
                ' family, 2 size in pt, 3 bold, 4 underline, 5 italic and 6 colour. Each slot
                ' holds a CSS-style property:value pair. Slots that are not set stay Nothing and
                ' are skipped when the string is joined.
                If cmbALabName.SelectedItem <> "" Then strLabName(0) = "text-align:" & cmbALabName.SelectedItem.ToString

                ' The emptiness test uses the untrimmed text, but the stored value is trimmed. A
                ' box holding only spaces therefore still adds "font-family:" or "font-size:pt"
                ' with no value.
                If txtNLabName.Text <> "" Then strLabName(1) = "font-family:" & txtNLabName.Text.Trim
                If txtSLabName.Text <> "" Then strLabName(2) = "font-size:" & txtSLabName.Text.Trim & "pt"
                If chkBLabName.Checked = True Then strLabName(3) = "font-weight:bold"
                If chkULabName.Checked = True Then strLabName(4) = "text-decoration:underline"
                If chkILabName.Checked = True Then strLabName(5) = "font-style:italic"
                ' Colour is always written. ToArgb gives the signed ARGB integer, "X8" prints it
                ' as eight hex digits, and Substring(2, 6) drops the alpha pair. Opaque red
                ' FFFF0000 becomes "color:#FF0000", and Color.Black becomes "color:#000000".
                strLabName(6) = "color:#" & txtCLabName.BackColor.ToArgb.ToString("X8").Substring(2, 6)

                strFinalString = ""

                ' Joins the non-blank slots in index order with "; ". For example, Center, Arial,
                ' 15, bold and black give "text-align:Center; font-family:Arial; font-size:15pt;
                ' font-weight:bold; color:#000000".
                For i = 0 To strLabName.Length - 1
                    If Not strLabName(i) Is Nothing Then
                        If strLabName(i).Trim <> "" Then
                            If strFinalString <> "" Then strFinalString = strFinalString & "; "
                            strFinalString = strFinalString & strLabName(i)
                        End If
                    End If
                Next

                ' Each style string, and its change flag below, is stored per report format
                ' through Val(cmbReportFormat.Text).
                Call Set_Setting("TestReport", "LabName", strFinalString, 1, Val(cmbReportFormat.Text))

                ' "C" is saved when any property differs from the lab-name baseline: default font,
                ' size text "15", bold, no underline, no italic, black, Center. The size is
                ' compared as text, so "15.0" counts as a change. No alignment selected also
                ' counts as a change.
                If txtNLabName.Text.Trim <> DefaultFontName OrElse _
                    txtSLabName.Text.Trim <> "15" OrElse _
                    chkBLabName.Checked = False OrElse _
                    chkULabName.Checked = True OrElse _
                    chkILabName.Checked = True OrElse _
                    txtCLabName.BackColor <> Color.Black OrElse _
                    CStr(cmbALabName.SelectedItem) <> "Center" Then
                    ' The colour test uses Color inequality, which also compares whether a colour
                    ' is a named colour. A black held as a plain ARGB value rather than
                    ' Color.Black therefore counts as a change here and in every section below.
                    Call Set_Setting("TestReport", "LabNameChange", "C", 1, Val(cmbReportFormat.Text))
                Else
                    Call Set_Setting("TestReport", "LabNameChange", "N", 1, Val(cmbReportFormat.Text))
                End If
                'Set Address Property
                ReDim strLabName(6)

                ' The ReDim above resets every slot to Nothing, so bold, underline or italic from
                ' the lab-name section cannot carry into the address string. The same reset comes
                ' before each later section.
                If cmbAAddress.SelectedItem <> "" Then strLabName(0) = "text-align:" & cmbAAddress.SelectedItem.ToString

                If txtNAddress.Text <> "" Then strLabName(1) = "font-family:" & txtNAddress.Text.Trim
                If txtSAddress.Text <> "" Then strLabName(2) = "font-size:" & txtSAddress.Text.Trim & "pt"
                If chkBAddress.Checked = True Then strLabName(3) = "font-weight:bold"
                If chkUAddress.Checked = True Then strLabName(4) = "text-decoration:underline"
                If chkIAddress.Checked = True Then strLabName(5) = "font-style:italic"
                strLabName(6) = "color:#" & txtCAddress.BackColor.ToArgb.ToString("X8").Substring(2, 6)

                strFinalString = ""

                For i = 0 To strLabName.Length - 1
                    If Not strLabName(i) Is Nothing Then
                        If strLabName(i).Trim <> "" Then
                            If strFinalString <> "" Then strFinalString = strFinalString & "; "
                            strFinalString = strFinalString & strLabName(i)
                        End If
                    End If
                Next

                Call Set_Setting("TestReport", "Address", strFinalString, 1, Val(cmbReportFormat.Text))

                ' Address baseline: default font, size text "8.25", not bold, no underline, no
                ' italic, black, Center. Any difference, or no alignment selected, saves "C".
                If txtNAddress.Text.Trim <> DefaultFontName OrElse _
                    txtSAddress.Text.Trim <> "8.25" OrElse _
                    chkBAddress.Checked = True OrElse _
                    chkUAddress.Checked = True OrElse _
                    chkIAddress.Checked = True OrElse _
                    txtCAddress.BackColor <> Color.Black OrElse _
                    CStr(cmbAAddress.SelectedItem) <> "Center" Then
                    Call Set_Setting("TestReport", "AddressChange", "C", 1, Val(cmbReportFormat.Text))
                Else
                    Call Set_Setting("TestReport", "AddressChange", "N", 1, Val(cmbReportFormat.Text))
                End If
                'Set Phone Property
                ReDim strLabName(6)

                ' Phone is built and compared exactly like the address: the same seven slots and
                ' the same 8.25, not-bold, Center baseline.
                If cmbAPhone.SelectedItem <> "" Then strLabName(0) = "text-align:" & cmbAPhone.SelectedItem.ToString

                If txtNPhone.Text <> "" Then strLabName(1) = "font-family:" & txtNPhone.Text.Trim
                If txtSPhone.Text <> "" Then strLabName(2) = "font-size:" & txtSPhone.Text.Trim & "pt"
                If chkBPhone.Checked = True Then strLabName(3) = "font-weight:bold"
                If chkUPhone.Checked = True Then strLabName(4) = "text-decoration:underline"
                If chkIPhone.Checked = True Then strLabName(5) = "font-style:italic"
                strLabName(6) = "color:#" & txtCPhone.BackColor.ToArgb.ToString("X8").Substring(2, 6)

                strFinalString = ""

                For i = 0 To strLabName.Length - 1
                    If Not strLabName(i) Is Nothing Then
                        If strLabName(i).Trim <> "" Then
                            If strFinalString <> "" Then strFinalString = strFinalString & "; "
                            strFinalString = strFinalString & strLabName(i)
                        End If
                    End If
                Next

                Call Set_Setting("TestReport", "Phone", strFinalString, 1, Val(cmbReportFormat.Text))

                ' As with the other sizes, "8.25" is compared as text, so "8.250" or " 8.25"
                ' entered differently before trimming is judged as written.
                If txtNPhone.Text.Trim <> DefaultFontName OrElse _
                    txtSPhone.Text.Trim <> "8.25" OrElse _
                    chkBPhone.Checked = True OrElse _
                    chkUPhone.Checked = True OrElse _
                    chkIPhone.Checked = True OrElse _
                    txtCPhone.BackColor <> Color.Black OrElse _
                    CStr(cmbAPhone.SelectedItem) <> "Center" Then
                    Call Set_Setting("TestReport", "PhoneChange", "C", 1, Val(cmbReportFormat.Text))
                Else
                    Call Set_Setting("TestReport", "PhoneChange", "N", 1, Val(cmbReportFormat.Text))
                End If
                'Set Profile Property
                ReDim strLabName(6)

                ' Profile-name style, built with the same seven slots.
                If cmbAProfileName.SelectedItem <> "" Then strLabName(0) = "text-align:" & cmbAProfileName.SelectedItem.ToString

                If txtNProfileName.Text <> "" Then strLabName(1) = "font-family:" & txtNProfileName.Text.Trim
                If txtSProfileName.Text <> "" Then strLabName(2) = "font-size:" & txtSProfileName.Text.Trim & "pt"
                If chkBProfileName.Checked = True Then strLabName(3) = "font-weight:bold"
                If chkUProfileName.Checked = True Then strLabName(4) = "text-decoration:underline"
                If chkIProfileName.Checked = True Then strLabName(5) = "font-style:italic"
                strLabName(6) = "color:#" & txtCProfileName.BackColor.ToArgb.ToString("X8").Substring(2, 6)

                strFinalString = ""

                For i = 0 To strLabName.Length - 1
                    If Not strLabName(i) Is Nothing Then
                        If strLabName(i).Trim <> "" Then
                            If strFinalString <> "" Then strFinalString = strFinalString & "; "
                            strFinalString = strFinalString & strLabName(i)
                        End If
                    End If
                Next

                Call Set_Setting("TestReport", "Profile", strFinalString, 1, Val(cmbReportFormat.Text))

                ' Profile baseline: default font, size "12", bold, no underline, no italic, black,
                ' Center. Unchecking bold alone is enough to save "C".
                If txtNProfileName.Text.Trim <> DefaultFontName OrElse _
                    txtSProfileName.Text.Trim <> "12" OrElse _
                    chkBProfileName.Checked = False OrElse _
                    chkUProfileName.Checked = True OrElse _
                    chkIProfileName.Checked = True OrElse _
                    txtCProfileName.BackColor <> Color.Black OrElse _
                    CStr(cmbAProfileName.SelectedItem) <> "Center" Then
                    Call Set_Setting("TestReport", "ProfileChange", "C", 1, Val(cmbReportFormat.Text))
                Else
                    Call Set_Setting("TestReport", "ProfileChange", "N", 1, Val(cmbReportFormat.Text))
                End If
                'Set TestGroup Property
                ReDim strLabName(6)

                ' Test group style. Its baseline below is the first that is left-aligned rather
                ' than centred.
                If cmbAGroupName.SelectedItem <> "" Then strLabName(0) = "text-align:" & cmbAGroupName.SelectedItem.ToString

                If txtNGroupname.Text <> "" Then strLabName(1) = "font-family:" & txtNGroupname.Text.Trim
                If txtSGroupName.Text <> "" Then strLabName(2) = "font-size:" & txtSGroupName.Text.Trim & "pt"
                If chkBGroupName.Checked = True Then strLabName(3) = "font-weight:bold"
                If chkUGroupName.Checked = True Then strLabName(4) = "text-decoration:underline"
                If chkIGroupName.Checked = True Then strLabName(5) = "font-style:italic"
                strLabName(6) = "color:#" & txtCGroupName.BackColor.ToArgb.ToString("X8").Substring(2, 6)

                strFinalString = ""

                For i = 0 To strLabName.Length - 1
                    If Not strLabName(i) Is Nothing Then
                        If strLabName(i).Trim <> "" Then
                            If strFinalString <> "" Then strFinalString = strFinalString & "; "
                            strFinalString = strFinalString & strLabName(i)
                        End If
                    End If
                Next

                Call Set_Setting("TestReport", "TestGroup", strFinalString, 1, Val(cmbReportFormat.Text))


                ' Test group baseline: default font, size "11.25", bold, no underline, no italic,
                ' black, Left. Choosing Center here counts as a change.
                If txtNGroupname.Text.Trim <> DefaultFontName OrElse _
                    txtSGroupName.Text.Trim <> "11.25" OrElse _
                    chkBGroupName.Checked = False OrElse _
                    chkUGroupName.Checked = True OrElse _
                    chkIGroupName.Checked = True OrElse _
                    txtCGroupName.BackColor <> Color.Black OrElse _
                    CStr(cmbAGroupName.SelectedItem) <> "Left" Then
                    Call Set_Setting("TestReport", "TestGroupChange", "C", 1, Val(cmbReportFormat.Text))
                Else
                    Call Set_Setting("TestReport", "TestGroupChange", "N", 1, Val(cmbReportFormat.Text))
                End If
                'Set TestSubGroup Property
                ReDim strLabName(6)

                ' Sub-group style, built with the same seven slots as the sections above.
                If cmbASubGroupName.SelectedItem <> "" Then strLabName(0) = "text-align:" & cmbASubGroupName.SelectedItem.ToString

                If txtNSubGroupName.Text <> "" Then strLabName(1) = "font-family:" & txtNSubGroupName.Text.Trim
                If txtSSubGroupName.Text <> "" Then strLabName(2) = "font-size:" & txtSSubGroupName.Text.Trim & "pt"
                If chkBSubGroupName.Checked = True Then strLabName(3) = "font-weight:bold"
                If chkUSubGroupName.Checked = True Then strLabName(4) = "text-decoration:underline"
                If chkISubGroupName.Checked = True Then strLabName(5) = "font-style:italic"

                ' The sub-group colour is always added, as in the other sections.
                strLabName(6) = "color:#" & txtCSubGroupName.BackColor.ToArgb.ToString("X8").Substring(2, 6)

                strFinalString = ""

                For i = 0 To strLabName.Length - 1
                    If Not strLabName(i) Is Nothing Then
                        If strLabName(i).Trim <> "" Then
                            If strFinalString <> "" Then strFinalString = strFinalString & "; "
                            strFinalString = strFinalString & strLabName(i)
                        End If
                    End If
                Next

                Call Set_Setting("TestReport", "TestSubGroup", strFinalString, 1, Val(cmbReportFormat.Text))

                ' Sub-group baseline: default font, size "9.75", bold and underlined, not italic,
                ' black, Left. Here an unchecked underline box counts as a change.
                If txtNSubGroupName.Text.Trim <> DefaultFontName OrElse _
                    txtSSubGroupName.Text.Trim <> "9.75" OrElse _
                    chkBSubGroupName.Checked = False OrElse _
                    chkUSubGroupName.Checked = False OrElse _
                    chkISubGroupName.Checked = True OrElse _
                    txtCSubGroupName.BackColor <> Color.Black OrElse _
                    CStr(cmbASubGroupName.SelectedItem) <> "Left" Then
                    Call Set_Setting("TestReport", "TestSubGroupChange", "C", 1, Val(cmbReportFormat.Text))
                Else
                    Call Set_Setting("TestReport", "TestSubGroupChange", "N", 1, Val(cmbReportFormat.Text))
                End If
                'Set TestHeading Property
                ReDim strLabName(6)

                ' Test heading style, built the same way.
                If cmbATestHeading.SelectedItem <> "" Then strLabName(0) = "text-align:" & cmbATestHeading.SelectedItem.ToString

                If txtNTestHeading.Text <> "" Then strLabName(1) = "font-family:" & txtNTestHeading.Text.Trim
                If txtSTestHeading.Text <> "" Then strLabName(2) = "font-size:" & txtSTestHeading.Text.Trim & "pt"
                If chkBTestHeading.Checked = True Then strLabName(3) = "font-weight:bold"
                If chkUTestHeading.Checked = True Then strLabName(4) = "text-decoration:underline"
                If chkITestHeading.Checked = True Then strLabName(5) = "font-style:italic"
                strLabName(6) = "color:#" & txtCTestHeading.BackColor.ToArgb.ToString("X8").Substring(2, 6)

                strFinalString = ""

                For i = 0 To strLabName.Length - 1
                    If Not strLabName(i) Is Nothing Then
                        If strLabName(i).Trim <> "" Then
                            If strFinalString <> "" Then strFinalString = strFinalString & "; "
                            strFinalString = strFinalString & strLabName(i)
                        End If
                    End If
                Next

                Call Set_Setting("TestReport", "TestHeading", strFinalString, 1, Val(cmbReportFormat.Text))

                ' Test heading baseline is the same as the sub-group's: "9.75", bold and
                ' underlined, not italic, black, Left.
                If txtNTestHeading.Text.Trim <> DefaultFontName OrElse _
                    txtSTestHeading.Text.Trim <> "9.75" OrElse _
                    chkBTestHeading.Checked = False OrElse _
                    chkUTestHeading.Checked = False OrElse _
                    chkITestHeading.Checked = True OrElse _
                    txtCTestHeading.BackColor <> Color.Black OrElse _
                    CStr(cmbATestHeading.SelectedItem) <> "Left" Then
                    Call Set_Setting("TestReport", "TestHeadingChange", "C", 1, Val(cmbReportFormat.Text))
                Else
                    Call Set_Setting("TestReport", "TestHeadingChange", "N", 1, Val(cmbReportFormat.Text))
                End If
                'Set Test Property
                ReDim strLabName(6)

                ' Test name style, built the same way.
                If cmbATestName.SelectedItem <> "" Then strLabName(0) = "text-align:" & cmbATestName.SelectedItem.ToString

                If txtNTestName.Text <> "" Then strLabName(1) = "font-family:" & txtNTestName.Text.Trim
                If txtSTestName.Text <> "" Then strLabName(2) = "font-size:" & txtSTestName.Text.Trim & "pt"
                If chkBTestName.Checked = True Then strLabName(3) = "font-weight:bold"
                If chkUTestName.Checked = True Then strLabName(4) = "text-decoration:underline"
                If chkITestName.Checked = True Then strLabName(5) = "font-style:italic"
                strLabName(6) = "color:#" & txtCTestName.BackColor.ToArgb.ToString("X8").Substring(2, 6)

                strFinalString = ""

                For i = 0 To strLabName.Length - 1
                    If Not strLabName(i) Is Nothing Then
                        If strLabName(i).Trim <> "" Then
                            If strFinalString <> "" Then strFinalString = strFinalString & "; "
                            strFinalString = strFinalString & strLabName(i)
                        End If
                    End If
                Next

                Call Set_Setting("TestReport", "TestName", strFinalString, 1, Val(cmbReportFormat.Text))

                ' Test name baseline: default font, "9.75", plain with no bold, underline or
                ' italic, black, Left. Here a checked bold box is a change.
                If txtNTestName.Text.Trim <> DefaultFontName OrElse _
                    txtSTestName.Text.Trim <> "9.75" OrElse _
                    chkBTestName.Checked = True OrElse _
                    chkUTestName.Checked = True OrElse _
                    chkITestName.Checked = True OrElse _
                    txtCTestName.BackColor <> Color.Black OrElse _
                    CStr(cmbATestName.SelectedItem) <> "Left" Then
                    Call Set_Setting("TestReport", "TestNameChange", "C", 1, Val(cmbReportFormat.Text))
                Else
                    Call Set_Setting("TestReport", "TestNameChange", "N", 1, Val(cmbReportFormat.Text))
                End If
                'Set Abnormal Value Property
                ReDim strLabName(6)

                ' Abnormal value style, built the same way.
                If cmbAAbnormalValue.SelectedItem <> "" Then strLabName(0) = "text-align:" & cmbAAbnormalValue.SelectedItem.ToString

                If txtNAbnormalValue.Text <> "" Then strLabName(1) = "font-family:" & txtNAbnormalValue.Text.Trim
                If txtSAbnormalValue.Text <> "" Then strLabName(2) = "font-size:" & txtSAbnormalValue.Text.Trim & "pt"
                If chkBAbnormalValue.Checked = True Then strLabName(3) = "font-weight:bold"
                If chkUAbnormalValue.Checked = True Then strLabName(4) = "text-decoration:underline"
                If chkIAbnormalValue.Checked = True Then strLabName(5) = "font-style:italic"
                strLabName(6) = "color:#" & txtCAbnormalValue.BackColor.ToArgb.ToString("X8").Substring(2, 6)

                strFinalString = ""

                For i = 0 To strLabName.Length - 1
                    If Not strLabName(i) Is Nothing Then
                        If strLabName(i).Trim <> "" Then
                            If strFinalString <> "" Then strFinalString = strFinalString & "; "
                            strFinalString = strFinalString & strLabName(i)
                        End If
                    End If
                Next

                Call Set_Setting("TestReport", "AbnormalValue", strFinalString, 1, Val(cmbReportFormat.Text))

                ' Abnormal value baseline: default font, "11.25", bold and underlined, not italic,
                ' black, Left.
                If txtNAbnormalValue.Text.Trim <> DefaultFontName OrElse _
                    txtSAbnormalValue.Text.Trim <> "11.25" OrElse _
                    chkBAbnormalValue.Checked = False OrElse _
                    chkUAbnormalValue.Checked = False OrElse _
                    chkIAbnormalValue.Checked = True OrElse _
                    txtCAbnormalValue.BackColor <> Color.Black OrElse _
                    CStr(cmbAAbnormalValue.SelectedItem) <> "Left" Then
                    Call Set_Setting("TestReport", "AbnormalValueChange", "C", 1, Val(cmbReportFormat.Text))
                Else
                    Call Set_Setting("TestReport", "AbnormalValueChange", "N", 1, Val(cmbReportFormat.Text))
                End If

                ' Upload mode: "A" for rdbAutomatic and "E" for rdbAsk, with the upload timer
                ' running in both. "N" is saved when rdbNo is checked or no radio button is, and
                ' the timer is stopped.
                Dim strUReport As String = "N"
                ' The notify icon on mdiParent1 is hidden on every Test Report save, whichever
                ' upload mode is chosen.
                mdiParent1.NotifyIcon1.Visible = False
                If rdbNo.Checked = True Then
                    strUReport = "N"
                    ' Clearing the upload-message box here means the UploadMessage key below
                    ' always saves "N" when uploads are off.
                    chkUploadMessage.Checked = False
                    mdiParent1.TimerUploadReport.Stop()
                ElseIf rdbAutomatic.Checked = True Then
                    strUReport = "A"
                    mdiParent1.TimerUploadReport.Start()
                ElseIf rdbAsk.Checked = True Then
                    strUReport = "E"
                    mdiParent1.TimerUploadReport.Start()
                Else
                    strUReport = "N"
                    mdiParent1.TimerUploadReport.Stop()
                End If
                ' UploadReport and UploadMessage are saved without the format argument, so they
                ' apply to every report format at once.
                Call Set_Setting("TestReport", "UploadReport", strUReport, 1)
                strUReport = "N"
                If chkUploadMessage.Checked = True Then
                    strUReport = "Y"
                Else
                    strUReport = "N"
                End If
                Call Set_Setting("TestReport", "UploadMessage", strUReport, 1)

                ' Report margins are stored as the raw box text, with no Val parsing and no
                ' scaling. This differs from the Patient Bill margins, which are multiplied by
                ' 100.
                Call Set_Setting("TestReport", "MarginLeft", txtLeft.Text, 1, Val(cmbReportFormat.Text))

                Call Set_Setting("TestReport", "MarginTop", txtTop.Text, 1, Val(cmbReportFormat.Text))

                Call Set_Setting("TestReport", "MarginHeight", txtHeight.Text, 1, Val(cmbReportFormat.Text))

                Call Set_Setting("TestReport", "Marginwidth", txtWidth.Text, 1, Val(cmbReportFormat.Text))

                'Header
                Call Set_Setting("TestReport", "Header1", rtbHeader1.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbReportFormat.Text))
                ' The report has seven headers against five footers. Every one is encoded with the
                ' same CHR(39)/CHR(34) quote tokens as the bill headers.
                Call Set_Setting("TestReport", "Header2", rtbHeader2.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Header3", rtbHeader3.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Header4", rtbHeader4.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Header5", rtbHeader5.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Header6", rtbHeader6.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Header7", rtbHeader7.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbReportFormat.Text))

                Call Set_Setting("TestReport", "Header1Enabled", chkHeader1.CheckState, 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Header2Enabled", chkHeader2.CheckState, 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Header3Enabled", chkHeader3.CheckState, 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Header4Enabled", chkHeader4.CheckState, 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Header5Enabled", chkHeader5.CheckState, 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Header6Enabled", chkHeader6.CheckState, 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Header7Enabled", chkHeader7.CheckState, 1, Val(cmbReportFormat.Text))

                Call Set_Setting("TestReport", "PrefixLabNo", txtPrefixLabNo.Text, 1, Val(cmbReportFormat.Text))
                ' These three flags decide whether each styled block is enabled, separately from
                ' the style strings saved above.
                Call Set_Setting("TestReport", "LabNameEnabled", chkLabName.CheckState, 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "AddressEnabled", chkAddress.CheckState, 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "PhoneEnabled", chkPhone.CheckState, 1, Val(cmbReportFormat.Text))


                'Footer
                Call Set_Setting("TestReport", "Footer1", rtbFooter1.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Footer2", rtbFooter2.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Footer3", rtbFooter3.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Footer4", rtbFooter4.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Footer5", rtbFooter5.Rtf.Replace("'", "CHR(39)").Replace("""", "CHR(34)"), 1, Val(cmbReportFormat.Text))

                ' PrintHighLow is stored as "Y"/"N", while BlankSpace and the enabled flags are
                ' stored as CheckState values. A reader must match each key's encoding.
                If chkPrintHighLow.Checked = True Then
                    Call Set_Setting("TestReport", "PrintHighLow", "Y", 1, Val(cmbReportFormat.Text))
                Else
                    Call Set_Setting("TestReport", "PrintHighLow", "N", 1, Val(cmbReportFormat.Text))
                End If
                Call Set_Setting("TestReport", "BlankSpace", chkBlankSpace.CheckState, 1, Val(cmbReportFormat.Text))

                Call Set_Setting("TestReport", "Footer1Enabled", chkFooter1.CheckState, 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Footer2Enabled", chkFooter2.CheckState, 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Footer3Enabled", chkFooter3.CheckState, 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Footer4Enabled", chkFooter4.CheckState, 1, Val(cmbReportFormat.Text))
                Call Set_Setting("TestReport", "Footer5Enabled", chkFooter5.CheckState, 1, Val(cmbReportFormat.Text))

                ' SetAsDefault is a single shared key holding the format number. The PageSetting
                ' key written next stores whatever the PageSetting variable holds, since this
                ' branch never assigns it. That may be the string built by an earlier Patient Bill
                ' save.
                Call Set_Setting("TestReport", "SetAsDefault", Val(cmbReportFormat.Text), 1)

                'Setting Page Orientation
                Call Set_Setting("TestReport", "PageSetting", PageSetting, 1, Val(cmbReportFormat.Text))

                Dim cmbValue As String = "B"

                ' Index 0 gives "B" and index 1 gives "L". Any other index, including -1 when
                ' nothing is selected, keeps the starting "B".
                Select Case cmbBoxLine.SelectedIndex
                    Case 0
                        cmbValue = "B"
                    Case 1
                        cmbValue = "L"
                End Select
                Call Set_Setting("TestReport", "BoxLine", cmbValue, 1, Val(cmbReportFormat.Text))

                ' ReportFormat is a variable outside this handler and is stored as it stands, not
                ' read from cmbReportFormat.
                Call Set_Setting("TestReport", "ReportFormat", ReportFormat, 1, Val(cmbReportFormat.Text))

                ' The printer is stored per format as the combo's displayed text.
                Call Set_Setting("TestReport", "DefaultPrinter", cmbPrinter.Text, 1, Val(cmbReportFormat.Text))

        End Select


        ' Reached after every branch and also when no option matched. The Patient Bill failure
        ' check exits before this line, and an exception in the other two branches, which have no
        ' error handler, also leaves before the message.
        MsgBox("Setting Successfully Saved for " & cmbOption.SelectedItem)

    End Sub


End Class
