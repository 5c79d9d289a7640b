' Fills the settings form's option panels from stored settings whenever the option combo or the
' report-format combo changes. The single handler first hides every top-level Panel and stacks
' them at one spot with one size. It then checks the rights letters kept in AccessibleDescription,
' and finally shows and fills only the panel for the chosen option. Values come from Get_Setting
' by section and key, and Test Report values are read for the format number held in Fmt. Each font
' block calls SetFont and then reads its results back from shared fields straight after the call.
' Fmt, LastView, PageSetting, RateDisplay and InvoiceNoOnEveryBill live outside this method, and
' the handler writes them for the rest of the form to use.
Imports CrystalDecisions.CrystalReports.Engine
'Imports Interop
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms


Partial Public Class frmSettings
    Inherits Form


    ''' <summary>
    ''' Both events run the same body, so typing a new report format re-runs the whole handler. That
    ''' re-hides every panel and reloads whichever option is selected, not only the Test Report
    ''' fields.
    ''' </summary>
    Private Sub cmbOption_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOption.SelectedIndexChanged, cmbReportFormat.TextChanged
        Dim Cntrl As Control

        ' Only controls placed directly on the form are visited, so panels nested inside other
        ' containers keep their own layout. Every matched panel gets the same left edge and width
        ' as cmbOption, a top of 63 and a height of 488. Only the branch chosen below makes one of
        ' them visible again.
        For Each Cntrl In Me.Controls
            If TypeOf (Cntrl) Is Panel Then
                Cntrl.Visible = False
                Cntrl.Location = New Point(cmbOption.Left, 63)
                Cntrl.Width = cmbOption.Width
                Cntrl.Height = 488
            End If
        Next

        ' pnlHeader follows the width of pnlTestReport and sits 4 pixels to its left and 19 pixels
        ' lower than the stacked panels (82 against 63). Because it runs after the loop, this
        ' sizing overrides what the loop gave it.
        pnlHeader.Width = pnlTestReport.Width
        pnlHeader.Location = New Point(pnlTestReport.Left - 4, 82)
        ' Before FormLoaded is set, the handler only lays out the panels. No rights check runs and
        ' no setting is read, so events raised while the form initialises cannot close it or query
        ' storage.
        If FormLoaded = False Then Exit Sub

        ' AccessibleDescription is read as a string of rights letters. V is needed to stay on the
        ' form at all, E enables Save and D enables Delete. For example, "VE" leaves Save on and
        ' Delete off, while "ED" closes the form with a message.
        If Me.AccessibleDescription.Contains("V") = False Then
            MsgBox("Access Denied")
            Close()
            Exit Sub
        End If
        If Me.AccessibleDescription.Contains("E") Then
            btnSave.Enabled = True
        Else
            btnSave.Enabled = False
        End If
        If Me.AccessibleDescription.Contains("D") Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If

        ' Val takes the leading number of the combo text: "3" gives 3, "2 A4" gives 2, and text
        ' with no leading digits gives 0. The Test Report branch may replace this value with
        ' LastView when no stored rows exist for it.
        Fmt = Val(cmbReportFormat.Text)
        Select Case cmbOption.SelectedItem
            Case "Patient Bill"
                pnlPatientBill.Visible = True
                ' From here to the end of this call, runtime errors are skipped and execution
                ' continues at the next statement. The statement only runs in the Patient Bill
                ' branch, so other options still raise errors normally.
                On Error Resume Next
                ' The stored default bill format fills cmbBillFormat, and an empty value falls
                ' back to "1". cmbBillFmt is then given the same text for the Test Report branch
                ' to use.
                cmbBillFormat.Text = Get_Setting("PatientBill", "SetAsDefault", "", 1, 0, 0, 0, 0)
                If cmbBillFormat.Text = "" Then cmbBillFormat.Text = "1"
                cmbBillFmt.Text = cmbBillFormat.Text
            Case "Application"
                Dim tempString As String
                ' rdbBackColor is cleared on every load of this panel, whatever was chosen before.
                pnLSettings.Visible = True
                rdbBackColor.Checked = False
                ' Assigning SelectedItem chooses the list entry equal to the stored text, so these
                ' combos only show values that already exist in their lists.
                cmbChargeOn.SelectedItem = Get_Setting("Application", "ChargeOn", "", 1, 0, 0, 0, 0)
                cmbLabNo.SelectedItem = Get_Setting("Application", "LabNo", "", 1, 0, 0, 0, 0)

                ' For InvoiceNo, InvoiceOnEveryBill and NewProfile, an empty setting counts the
                ' same as "1". A missing row therefore turns the option on. Most of the flags
                ' further down need exactly "1" instead.
                tempString = Get_Setting("Application", "InvoiceNo", "", 1, 0, 0, 0, 0)
                If tempString = "" OrElse tempString = "1" Then
                    chkInvoiceNoRequire.CheckState = CheckState.Checked
                Else
                    chkInvoiceNoRequire.CheckState = CheckState.Unchecked
                End If

                ' Besides choosing one of the two radio buttons, this stores the result in
                ' InvoiceNoOnEveryBill, so the shared flag matches storage as soon as the panel is
                ' loaded.
                tempString = Get_Setting("Application", "InvoiceOnEveryBill", "", 1, 0, 0, 0, 0)
                If tempString = "" OrElse tempString = "1" Then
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

                tempString = Get_Setting("NewProfile", "YesNo", "", 1, 0, 0, 0, 0)
                If tempString = "" OrElse tempString = "1" Then
                    chkNewProfile.CheckState = CheckState.Checked
                Else
                    chkNewProfile.CheckState = CheckState.Unchecked
                End If


                ' Only "S" selects the save-only button. Any other value, including empty, selects
                ' save-and-print.
                tempString = Get_Setting("ReportSaveButton", "SavePrint", "", 1, 0, 0, 0, 0)
                If tempString = "S" Then
                    rdbSave.Checked = True
                Else
                    rdbSavePrint.Checked = True
                End If

                ' From here on, each IsEnabled flag is checked only when the stored value is
                ' exactly "1". Empty, "0" or any other text leaves the box unchecked.
                tempString = Get_Setting("ShowPreview", "IsEnabled", "", 1, 0, 0, 0, 0)
                If tempString = "1" Then
                    chkShowPreview.CheckState = CheckState.Checked
                Else
                    chkShowPreview.CheckState = CheckState.Unchecked
                End If

                tempString = Get_Setting("ShowPrintDialog", "IsEnabled", "", 1, 0, 0, 0, 0)
                If tempString = "1" Then
                    chkShowPrintDialog.CheckState = CheckState.Checked
                Else
                    chkShowPrintDialog.CheckState = CheckState.Unchecked
                End If

                tempString = Get_Setting("Hematology", "IsEnabled", "", 1, 0, 0, 0, 0)
                If tempString = "1" Then
                    chkHematology.CheckState = CheckState.Checked
                Else
                    chkHematology.CheckState = CheckState.Unchecked
                End If

                ' Port names go into the combo Text rather than SelectedItem, so a stored port
                ' that is not in the list is still shown as typed.
                cmbPort.Text = Get_Setting("Hematology", "PortName", "", 1, 0, 0, 0, 0)
                cmbSendPort.Text = Get_Setting("SMSSendPort", "PortName", "", 1, 0, 0, 0, 0)
                cmbReadPort.Text = Get_Setting("SMSReadPort", "PortName", "", 1, 0, 0, 0, 0)


                tempString = Get_Setting("NoCommission", "IsEnabled", "", 1, 0, 0, 0, 0)
                If tempString = "1" Then
                    chkNoCommission.CheckState = CheckState.Checked
                Else
                    chkNoCommission.CheckState = CheckState.Unchecked
                End If

                tempString = Get_Setting("NoNegativeCommission", "IsEnabled", "", 1, 0, 0, 0, 0)
                If tempString = "1" Then
                    chkNoNegativeCommission.CheckState = CheckState.Checked
                Else
                    chkNoNegativeCommission.CheckState = CheckState.Unchecked
                End If

                tempString = Get_Setting("AskDuePrint", "IsEnabled", "", 1, 0, 0, 0, 0)
                If tempString = "1" Then
                    chkAskDuePrint.CheckState = CheckState.Checked
                Else
                    chkAskDuePrint.CheckState = CheckState.Unchecked
                End If

                tempString = Get_Setting("Collection", "IsEnabled", "", 1, 0, 0, 0, 0)
                If tempString = "1" Then
                    chkCollection.CheckState = CheckState.Checked
                Else
                    chkCollection.CheckState = CheckState.Unchecked
                End If

                tempString = Get_Setting("PatientHistory", "IsEnabled", "", 1, 0, 0, 0, 0)
                If tempString = "1" Then
                    chkPatientHistory.CheckState = CheckState.Checked
                Else
                    chkPatientHistory.CheckState = CheckState.Unchecked
                End If

                tempString = Get_Setting("PaidAmount", "IsEnabled", "", 1, 0, 0, 0, 0)
                If tempString = "1" Then
                    chkPaidAmount.CheckState = CheckState.Checked
                Else
                    chkPaidAmount.CheckState = CheckState.Unchecked
                End If

                ' The raw stored string is kept in RateDisplay before the checkbox is set from it,
                ' so the shared field holds whatever text was stored, not just "1" or "0".
                RateDisplay = Get_Setting("RateDisplay", "IsEnabled", "", 1, 0, 0, 0, 0)
                If RateDisplay = "1" Then
                    chkRateDisplay.CheckState = CheckState.Checked
                Else
                    chkRateDisplay.CheckState = CheckState.Unchecked
                End If

                tempString = Get_Setting("SaveMessage", "IsEnabled", "", 1, 0, 0, 0, 0)
                If tempString = "1" Then
                    chkSaveMessage.CheckState = CheckState.Checked
                Else
                    chkSaveMessage.CheckState = CheckState.Unchecked
                End If

                tempString = Get_Setting("HighlightLine", "IsEnabled", "", 1, 0, 0, 0, 0)
                If tempString = "1" Then
                    chkHighlight.CheckState = CheckState.Checked
                Else
                    chkHighlight.CheckState = CheckState.Unchecked
                End If

                ' Both notes are loaded into plain text boxes as stored, with no default applied
                ' when they are empty.
                txtCellCounter.Text = Get_Setting("ProfileNote", "CellCounter", "", 1, 0, 0, 0, 0)
                txtAnalyzer.Text = Get_Setting("ProfileNote", "Analyzer", "", 1, 0, 0, 0, 0)
                ' Delete is hidden because this panel has no per-item record to remove.
                btnDelete.Visible = False

            Case "Test Report"
                ' Selecting Test Report writes a setting before anything is read. Val of
                ' cmbBillFmt is stored in PatientReport/Image1, but only when the Patient Bill
                ' branch has filled cmbBillFmt and the E right is held.
                If cmbBillFmt.Text <> "" AndAlso Me.AccessibleDescription.Contains("E") Then Set_Setting("PatientReport", "Image1", "", 1, Val(cmbBillFmt.Text), 0, 0)
                ' A missing MstRegistry row for this format marks it as new. lblNew appears and
                ' Fmt falls back to LastView, so every field below loads from the last format that
                ' did exist and can serve as a starting point. For example, with LastView 2 and
                ' the user typing 5 with no rows for 5, Fmt becomes 2 and format 2's values are
                ' shown. When rows exist, LastView is moved to this format.
                If ExecuteScalar("Select Data1 from MstRegistry where [Section] = 'TestReport' and ReportFormat = " & Fmt) Is Nothing Then
                    lblNew.Visible = True
                    Fmt = LastView
                Else
                    lblNew.Visible = False
                    LastView = Fmt
                End If
                ' Delete appears only for a format that already has stored rows and is above 1.
                ' Format 1, or a newly typed format, never shows the button here.
                If Fmt > 1 AndAlso lblNew.Visible = False Then
                    btnDelete.Visible = True
                Else
                    btnDelete.Visible = False
                End If
                pnlTestReport.Visible = True
                ' PageSetting is read for the current format into a field outside this method.
                PageSetting = Get_Setting("TestReport", "PageSetting", "", 1, Fmt, 0, 0, 0)
                ' A stored value containing the substring "rtf" is loaded as rich text, and any
                ' other value as plain text. Before assigning Rtf, the placeholders CHR(39) and
                ' CHR(34) are turned back into a single and a double quote. Each header is fetched
                ' up to three times by the same key, so the test and the assignment read the same
                ' stored text.
                If Get_Setting("TestReport", "Header1", "", 1, Fmt, 0, 0, 0).Contains("rtf") Then
                    rtbHeader1.Rtf = Get_Setting("TestReport", "Header1", "", 1, Fmt, 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
                Else
                    rtbHeader1.Text = Get_Setting("TestReport", "Header1", "", 1, Fmt, 0, 0, 0)
                End If
                If Get_Setting("TestReport", "Header2", "", 1, Fmt, 0, 0, 0).Contains("rtf") Then
                    rtbHeader2.Rtf = Get_Setting("TestReport", "Header2", "", 1, Fmt, 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
                Else
                    rtbHeader2.Text = Get_Setting("TestReport", "Header2", "", 1, Fmt, 0, 0, 0)
                End If
                If Get_Setting("TestReport", "Header3", "", 1, Fmt, 0, 0, 0).Contains("rtf") Then
                    rtbHeader3.Rtf = Get_Setting("TestReport", "Header3", "", 1, Fmt, 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
                Else
                    rtbHeader3.Text = Get_Setting("TestReport", "Header3", "", 1, Fmt, 0, 0, 0)
                End If
                If Get_Setting("TestReport", "Header4", "", 1, Fmt, 0, 0, 0).Contains("rtf") Then
                    rtbHeader4.Rtf = Get_Setting("TestReport", "Header4", "", 1, Fmt, 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
                Else
                    rtbHeader4.Text = Get_Setting("TestReport", "Header4", "", 1, Fmt, 0, 0, 0)
                End If
                If Get_Setting("TestReport", "Header5", "", 1, Fmt, 0, 0, 0).Contains("rtf") Then
                    rtbHeader5.Rtf = Get_Setting("TestReport", "Header5", "", 1, Fmt, 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
                Else
                    rtbHeader5.Text = Get_Setting("TestReport", "Header5", "", 1, Fmt, 0, 0, 0)
                End If
                If Get_Setting("TestReport", "Header6", "", 1, Fmt, 0, 0, 0).Contains("rtf") Then
                    rtbHeader6.Rtf = Get_Setting("TestReport", "Header6", "", 1, Fmt, 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
                Else
                    rtbHeader6.Text = Get_Setting("TestReport", "Header6", "", 1, Fmt, 0, 0, 0)
                End If
                If Get_Setting("TestReport", "Header7", "", 1, Fmt, 0, 0, 0).Contains("rtf") Then
                    rtbHeader7.Rtf = Get_Setting("TestReport", "Header7", "", 1, Fmt, 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
                Else
                    rtbHeader7.Text = Get_Setting("TestReport", "Header7", "", 1, Fmt, 0, 0, 0)
                End If
                'LabName
                SetFont("TestReport", "LabName", Fmt)
                ' SetFont fills the shared fields fAlgn, fname, fsize, fbold, fUlin, fItal and
                ' fColr, which are read straight after the call, so the call must stay first in
                ' each block. The match here ignores case, so "center" and "CENTER" both pick
                ' Center. Values other than the three leave the combo as it was.
                Select Case fAlgn.ToUpper
                    Case "LEFT"
                        cmbALabName.SelectedItem = "Left"
                    Case "RIGHT"
                        cmbALabName.SelectedItem = "Right"
                    Case "CENTER"
                        cmbALabName.SelectedItem = "Center"
                End Select
                ' The font name and size go into text boxes unchanged, so the size stays text
                ' here.
                txtNLabName.Text = fname
                txtSLabName.Text = fsize
                ' Any non-empty style string checks its box, whatever it contains; even "0" counts
                ' as set. The same test applies to underline and italic.
                If Not String.IsNullOrEmpty(fbold) Then
                    chkBLabName.Checked = True
                Else
                    chkBLabName.Checked = False
                End If
                If Not String.IsNullOrEmpty(fUlin) Then
                    chkULabName.Checked = True
                Else
                    chkULabName.Checked = False
                End If
                If Not String.IsNullOrEmpty(fItal) Then
                    chkILabName.Checked = True
                Else
                    chkILabName.Checked = False
                End If
                ' The colour string is parsed by ColorTranslator.FromHtml, which accepts forms
                ' such as "#FF0000" or a named colour like "Red". The text box background then
                ' shows the colour as a swatch.
                txtCLabName.BackColor = ColorTranslator.FromHtml(fColr)
                ' This second assignment picks the same entry as the Select Case above for left,
                ' right and center. StrConv proper case turns "center" into "Center".
                cmbALabName.SelectedItem = StrConv(fAlgn, VbStrConv.ProperCase)

                'Address
                SetFont("TestReport", "Address", Fmt)
                Select Case fAlgn.ToUpper
                    Case "LEFT"
                        cmbAAddress.SelectedItem = "Left"
                    Case "RIGHT"
                        cmbAAddress.SelectedItem = "Right"
                    Case "CENTER"
                        cmbAAddress.SelectedItem = "Center"
                End Select
                txtNAddress.Text = fname
                txtSAddress.Text = fsize
                If Not String.IsNullOrEmpty(fbold) Then
                    chkBAddress.Checked = True
                Else
                    chkBAddress.Checked = False
                End If
                If Not String.IsNullOrEmpty(fUlin) Then
                    chkUAddress.Checked = True
                Else
                    chkUAddress.Checked = False
                End If
                If Not String.IsNullOrEmpty(fItal) Then
                    chkIAddress.Checked = True
                Else
                    chkIAddress.Checked = False
                End If
                txtCAddress.BackColor = ColorTranslator.FromHtml(fColr)
                cmbAAddress.SelectedItem = StrConv(fAlgn, VbStrConv.ProperCase)

                'Phone
                SetFont("TestReport", "Phone", Fmt)
                Select Case fAlgn.ToUpper
                    Case "LEFT"
                        cmbAPhone.SelectedItem = "Left"
                    Case "RIGHT"
                        cmbAPhone.SelectedItem = "Right"
                    Case "CENTER"
                        cmbAPhone.SelectedItem = "Center"
                End Select
                txtNPhone.Text = fname
                txtSPhone.Text = fsize
                If Not String.IsNullOrEmpty(fbold) Then
                    chkBPhone.Checked = True
                Else
                    chkBPhone.Checked = False
                End If
                If Not String.IsNullOrEmpty(fUlin) Then
                    chkUPhone.Checked = True
                Else
                    chkUPhone.Checked = False
                End If
                If Not String.IsNullOrEmpty(fItal) Then
                    chkIPhone.Checked = True
                Else
                    chkIPhone.Checked = False
                End If
                txtCPhone.BackColor = ColorTranslator.FromHtml(fColr)
                cmbAPhone.SelectedItem = StrConv(fAlgn, VbStrConv.ProperCase)

                'ProfileName
                SetFont("TestReport", "Profile", Fmt)
                Select Case fAlgn.ToUpper
                    Case "LEFT"
                        cmbAProfileName.SelectedItem = "Left"
                    Case "RIGHT"
                        cmbAProfileName.SelectedItem = "Right"
                    Case "CENTER"
                        cmbAProfileName.SelectedItem = "Center"
                End Select
                txtNProfileName.Text = fname
                txtSProfileName.Text = fsize
                If Not String.IsNullOrEmpty(fbold) Then
                    chkBProfileName.Checked = True
                Else
                    chkBProfileName.Checked = False
                End If
                If Not String.IsNullOrEmpty(fUlin) Then
                    chkUProfileName.Checked = True
                Else
                    chkUProfileName.Checked = False
                End If
                If Not String.IsNullOrEmpty(fItal) Then
                    chkIProfileName.Checked = True
                Else
                    chkIProfileName.Checked = False
                End If
                txtCProfileName.BackColor = ColorTranslator.FromHtml(fColr)
                cmbAProfileName.SelectedItem = StrConv(fAlgn, VbStrConv.ProperCase)

                'TestGroupName
                SetFont("TestReport", "TestGroup", Fmt)
                Select Case fAlgn.ToUpper
                    Case "LEFT"
                        cmbAGroupName.SelectedItem = "Left"
                    Case "RIGHT"
                        cmbAGroupName.SelectedItem = "Right"
                    Case "CENTER"
                        cmbAGroupName.SelectedItem = "Center"
                End Select
                txtNGroupname.Text = fname
                txtSGroupName.Text = fsize
                If Not String.IsNullOrEmpty(fbold) Then
                    chkBGroupName.Checked = True
                Else
                    chkBGroupName.Checked = False
                End If
                If Not String.IsNullOrEmpty(fUlin) Then
                    chkUGroupName.Checked = True
                Else
                    chkUGroupName.Checked = False
                End If
                If Not String.IsNullOrEmpty(fItal) Then
                    chkIGroupName.Checked = True
                Else
                    chkIGroupName.Checked = False
                End If
                txtCGroupName.BackColor = ColorTranslator.FromHtml(fColr)
                cmbAGroupName.SelectedItem = StrConv(fAlgn, VbStrConv.ProperCase)

                'TestGroupSubName
                SetFont("TestReport", "TestSubGroup", Fmt)
                Select Case fAlgn.ToUpper
                    Case "LEFT"
                        cmbASubGroupName.SelectedItem = "Left"
                    Case "RIGHT"
                        cmbASubGroupName.SelectedItem = "Right"
                    Case "CENTER"
                        cmbASubGroupName.SelectedItem = "Center"
                End Select
                txtNSubGroupName.Text = fname
                txtSSubGroupName.Text = fsize
                If Not String.IsNullOrEmpty(fbold) Then
                    chkBSubGroupName.Checked = True
                Else
                    chkBSubGroupName.Checked = False
                End If
                If Not String.IsNullOrEmpty(fUlin) Then
                    chkUSubGroupName.Checked = True
                Else
                    chkUSubGroupName.Checked = False
                End If
                If Not String.IsNullOrEmpty(fItal) Then
                    chkISubGroupName.Checked = True
                Else
                    chkISubGroupName.Checked = False
                End If
                txtCSubGroupName.BackColor = ColorTranslator.FromHtml(fColr)
                cmbASubGroupName.SelectedItem = StrConv(fAlgn, VbStrConv.ProperCase)

                'TestHeading
                SetFont("TestReport", "TestHeading", Fmt)
                Select Case fAlgn.ToUpper
                    Case "LEFT"
                        cmbATestHeading.SelectedItem = "Left"
                    Case "RIGHT"
                        cmbATestHeading.SelectedItem = "Right"
                    Case "CENTER"
                        cmbATestHeading.SelectedItem = "Center"
                End Select
                txtNTestHeading.Text = fname
                txtSTestHeading.Text = fsize
                If Not String.IsNullOrEmpty(fbold) Then
                    chkBTestHeading.Checked = True
                Else
                    chkBTestHeading.Checked = False
                End If
                If Not String.IsNullOrEmpty(fUlin) Then
                    chkUTestHeading.Checked = True
                Else
                    chkUTestHeading.Checked = False
                End If
                If Not String.IsNullOrEmpty(fItal) Then
                    chkITestHeading.Checked = True
                Else
                    chkITestHeading.Checked = False
                End If
                txtCTestHeading.BackColor = ColorTranslator.FromHtml(fColr)
                cmbATestHeading.SelectedItem = StrConv(fAlgn, VbStrConv.ProperCase)

                'TestName
                SetFont("TestReport", "TestName", Fmt)
                Select Case fAlgn.ToUpper
                    Case "LEFT"
                        cmbATestName.SelectedItem = "Left"
                    Case "RIGHT"
                        cmbATestName.SelectedItem = "Right"
                    Case "CENTER"
                        cmbATestName.SelectedItem = "Center"
                End Select
                txtNTestName.Text = fname
                txtSTestName.Text = fsize
                If Not String.IsNullOrEmpty(fbold) Then
                    chkBTestName.Checked = True
                Else
                    chkBTestName.Checked = False
                End If
                If Not String.IsNullOrEmpty(fUlin) Then
                    chkUTestName.Checked = True
                Else
                    chkUTestName.Checked = False
                End If
                If Not String.IsNullOrEmpty(fItal) Then
                    chkITestName.Checked = True
                Else
                    chkITestName.Checked = False
                End If
                txtCTestName.BackColor = ColorTranslator.FromHtml(fColr)
                cmbATestName.SelectedItem = StrConv(fAlgn, VbStrConv.ProperCase)

                'AbnormalValue
                SetFont("TestReport", "AbnormalValue", Fmt)
                Select Case fAlgn.ToUpper
                    Case "LEFT"
                        cmbAAbnormalValue.SelectedItem = "Left"
                    Case "RIGHT"
                        cmbAAbnormalValue.SelectedItem = "Right"
                    Case "CENTER"
                        cmbAAbnormalValue.SelectedItem = "Center"
                End Select
                txtNAbnormalValue.Text = fname
                txtSAbnormalValue.Text = fsize
                If Not String.IsNullOrEmpty(fbold) Then
                    chkBAbnormalValue.Checked = True
                Else
                    chkBAbnormalValue.Checked = False
                End If
                If Not String.IsNullOrEmpty(fUlin) Then
                    chkUAbnormalValue.Checked = True
                Else
                    chkUAbnormalValue.Checked = False
                End If
                If Not String.IsNullOrEmpty(fItal) Then
                    chkIAbnormalValue.Checked = True
                Else
                    chkIAbnormalValue.Checked = False
                End If
                txtCAbnormalValue.BackColor = ColorTranslator.FromHtml(fColr)
                cmbAAbnormalValue.SelectedItem = StrConv(fAlgn, VbStrConv.ProperCase)
                ' UploadReport is read with 0 in place of Fmt, as is UploadMessage below, so these
                ' two values do not change when another report format is chosen.
                Dim AskBeforeUploading As String = Get_Setting("TestReport", "UploadReport", "", 1, 0, 0, 0, 0)



                ' The message checkbox starts disabled and is enabled only for the A (automatic)
                ' and E (ask) modes. N, empty or unknown values select No and keep it disabled.
                chkUploadMessage.Enabled = False
                Select Case AskBeforeUploading
                    Case "N"
                        rdbNo.Checked = True
                    Case "A"
                        chkUploadMessage.Enabled = True
                        rdbAutomatic.Checked = True
                    Case "E"
                        chkUploadMessage.Enabled = True
                        rdbAsk.Checked = True
                    Case Else
                        rdbNo.Checked = True
                End Select
                Dim ShowUploadedMessage As String = Get_Setting("TestReport", "UploadMessage", "", 1, 0, 0, 0, 0)
                ' Only "Y" checks the uploaded-message box. Its checked state is restored even
                ' when the box stays disabled.
                If ShowUploadedMessage = "Y" Then
                    chkUploadMessage.Checked = True
                Else
                    chkUploadMessage.Checked = False
                End If
                ' Margins are per format and shown as stored text, with no numeric check at load
                ' time. The width key is spelled Marginwidth as it stands.
                txtLeft.Text = Get_Setting("TestReport", "MarginLeft", "", 1, Fmt, 0, 0, 0)
                txtTop.Text = Get_Setting("TestReport", "MarginTop", "", 1, Fmt, 0, 0, 0)
                txtHeight.Text = Get_Setting("TestReport", "MarginHeight", "", 1, Fmt, 0, 0, 0)
                txtWidth.Text = Get_Setting("TestReport", "Marginwidth", "", 1, Fmt, 0, 0, 0)
                ' Footers follow the same rich-text rule as the headers: values containing "rtf"
                ' get their quote placeholders restored and load as RTF.
                If Get_Setting("TestReport", "Footer1", "", 1, Fmt, 0, 0, 0).Contains("rtf") Then
                    rtbFooter1.Rtf = Get_Setting("TestReport", "Footer1", "", 1, Fmt, 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
                Else
                    rtbFooter1.Text = Get_Setting("TestReport", "Footer1", "", 1, Fmt, 0, 0, 0)
                End If
                If Get_Setting("TestReport", "Footer2", "", 1, Fmt, 0, 0, 0).Contains("rtf") Then
                    rtbFooter2.Rtf = Get_Setting("TestReport", "Footer2", "", 1, Fmt, 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
                Else
                    rtbFooter2.Text = Get_Setting("TestReport", "Footer2", "", 1, Fmt, 0, 0, 0)
                End If
                If Get_Setting("TestReport", "Footer3", "", 1, Fmt, 0, 0, 0).Contains("rtf") Then
                    rtbFooter3.Rtf = Get_Setting("TestReport", "Footer3", "", 1, Fmt, 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
                Else
                    rtbFooter3.Text = Get_Setting("TestReport", "Footer3", "", 1, Fmt, 0, 0, 0)
                End If
                If Get_Setting("TestReport", "Footer4", "", 1, Fmt, 0, 0, 0).Contains("rtf") Then
                    rtbFooter4.Rtf = Get_Setting("TestReport", "Footer4", "", 1, Fmt, 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
                Else
                    rtbFooter4.Text = Get_Setting("TestReport", "Footer4", "", 1, Fmt, 0, 0, 0)
                End If
                If Get_Setting("TestReport", "Footer5", "", 1, Fmt, 0, 0, 0).Contains("rtf") Then
                    rtbFooter5.Rtf = Get_Setting("TestReport", "Footer5", "", 1, Fmt, 0, 0, 0).Replace("CHR(39)", "'").Replace("CHR(34)", """")
                Else
                    rtbFooter5.Text = Get_Setting("TestReport", "Footer5", "", 1, Fmt, 0, 0, 0)
                End If
                ' The lab number prefix is kept per format.
                txtPrefixLabNo.Text = Get_Setting("TestReport", "PrefixLabNo", "", 1, Fmt, 0, 0, 0)

                ' These flags are all read before any checkbox is set. The headers, Set As Default
                ' and Print High/Low are checked by matching a value, while the other flags are
                ' checked unless the value is "0".
                Dim Header1 As String = Get_Setting("TestReport", "Header1Enabled", "", 1, Fmt, 0, 0, 0)
                Dim Header2 As String = Get_Setting("TestReport", "Header2Enabled", "", 1, Fmt, 0, 0, 0)
                Dim Header3 As String = Get_Setting("TestReport", "Header3Enabled", "", 1, Fmt, 0, 0, 0)
                Dim Header4 As String = Get_Setting("TestReport", "Header4Enabled", "", 1, Fmt, 0, 0, 0)
                Dim Header5 As String = Get_Setting("TestReport", "Header5Enabled", "", 1, Fmt, 0, 0, 0)
                Dim Header6 As String = Get_Setting("TestReport", "Header6Enabled", "", 1, Fmt, 0, 0, 0)
                Dim Header7 As String = Get_Setting("TestReport", "Header7Enabled", "", 1, Fmt, 0, 0, 0)
                Dim LabName As String = Get_Setting("TestReport", "LabNameEnabled", "", 1, Fmt, 0, 0, 0)
                Dim Address As String = Get_Setting("TestReport", "AddressEnabled", "", 1, Fmt, 0, 0, 0)
                Dim Phone As String = Get_Setting("TestReport", "PhoneEnabled", "", 1, Fmt, 0, 0, 0)
                Dim RptPr As String = Get_Setting("TestReport", "PrintHighLow", "", 1, Fmt, 0, 0, 0)
                Dim BlankSpace As String = Get_Setting("TestReport", "BlankSpace", "", 1, Fmt, 0, 0, 0)
                Dim Footer1 As String = Get_Setting("TestReport", "Footer1Enabled", "", 1, Fmt, 0, 0, 0)
                Dim Footer2 As String = Get_Setting("TestReport", "Footer2Enabled", "", 1, Fmt, 0, 0, 0)
                Dim Footer3 As String = Get_Setting("TestReport", "Footer3Enabled", "", 1, Fmt, 0, 0, 0)
                Dim Footer4 As String = Get_Setting("TestReport", "Footer4Enabled", "", 1, Fmt, 0, 0, 0)
                Dim Footer5 As String = Get_Setting("TestReport", "Footer5Enabled", "", 1, Fmt, 0, 0, 0)
                Dim SetASDefault As String = Get_Setting("TestReport", "SetAsDefault", "", 1, 0, 0, 0, 0)

                ' A header box is checked only when its value is exactly "1", so a missing row
                ' leaves it unchecked.
                If Header1 = "1" Then chkHeader1.CheckState = CheckState.Checked Else chkHeader1.CheckState = CheckState.Unchecked
                If Header2 = "1" Then chkHeader2.CheckState = CheckState.Checked Else chkHeader2.CheckState = CheckState.Unchecked
                If Header3 = "1" Then chkHeader3.CheckState = CheckState.Checked Else chkHeader3.CheckState = CheckState.Unchecked
                If Header4 = "1" Then chkHeader4.CheckState = CheckState.Checked Else chkHeader4.CheckState = CheckState.Unchecked
                If Header5 = "1" Then chkHeader5.CheckState = CheckState.Checked Else chkHeader5.CheckState = CheckState.Unchecked
                If Header6 = "1" Then chkHeader6.CheckState = CheckState.Checked Else chkHeader6.CheckState = CheckState.Unchecked
                If Header7 = "1" Then chkHeader7.CheckState = CheckState.Checked Else chkHeader7.CheckState = CheckState.Unchecked


                ' The default format is stored once, with 0 in place of Fmt, and is compared
                ' numerically with the current format. A stored "3" checks the box only while Fmt
                ' is 3. An empty value gives Val 0, which matches only when Fmt is 0.
                If Val(SetASDefault) = Fmt Then chkSetAsDefault.CheckState = CheckState.Checked Else chkSetAsDefault.CheckState = CheckState.Unchecked

                ' These boxes are checked unless the value is exactly "0", so an empty or missing
                ' value shows them checked. This is the opposite of the header rule above.
                If LabName <> "0" Then chkLabName.CheckState = CheckState.Checked Else chkLabName.CheckState = CheckState.Unchecked
                If Address <> "0" Then chkAddress.CheckState = CheckState.Checked Else chkAddress.CheckState = CheckState.Unchecked
                If Phone <> "0" Then chkPhone.CheckState = CheckState.Checked Else chkPhone.CheckState = CheckState.Unchecked
                ' High/low printing is checked only for "Y".
                If RptPr <> "Y" Then chkPrintHighLow.CheckState = CheckState.Unchecked Else chkPrintHighLow.CheckState = CheckState.Checked
                If BlankSpace <> "0" Then chkBlankSpace.CheckState = CheckState.Checked Else chkBlankSpace.CheckState = CheckState.Unchecked

                ' The footers use the same rule as the lab name, address and phone: anything but
                ' "0" checks them.
                If Footer1 <> "0" Then chkFooter1.CheckState = CheckState.Checked Else chkFooter1.CheckState = CheckState.Unchecked
                If Footer2 <> "0" Then chkFooter2.CheckState = CheckState.Checked Else chkFooter2.CheckState = CheckState.Unchecked
                If Footer3 <> "0" Then chkFooter3.CheckState = CheckState.Checked Else chkFooter3.CheckState = CheckState.Unchecked
                If Footer4 <> "0" Then chkFooter4.CheckState = CheckState.Checked Else chkFooter4.CheckState = CheckState.Unchecked
                If Footer5 <> "0" Then chkFooter5.CheckState = CheckState.Checked Else chkFooter5.CheckState = CheckState.Unchecked


                ' B selects the first entry and L the second. Any other value leaves the combo at
                ' whatever index it already had, which may come from a format loaded earlier.
                Dim tempString As String = Get_Setting("TestReport", "BoxLine", "", 1, Fmt, 0, 0, 0)
                Select Case tempString
                    Case "B"
                        cmbBoxLine.SelectedIndex = 0
                    Case "L"
                        cmbBoxLine.SelectedIndex = 1
                End Select
                ' The printer is chosen by matching the stored name against the combo's list
                ' entries for the current format.
                cmbPrinter.SelectedItem = Get_Setting("TestReport", "DefaultPrinter", "", 1, Fmt, 0, 0, 0)

        End Select
    End Sub

End Class
