' Event handlers for the settings form's report-appearance controls. Each report section (lab
' name, address, phone, profile, group, subgroup, test heading, test name, abnormal value) has a
' name box, a size box, a color box and bold/underline/italic checkboxes. Clicking any of them
' opens the shared dlgFont seeded from those controls and writes the choice back. Matching reset
' buttons restore fixed defaults. SetFont splits a stored style string into the shared f* fields.
' The page-setup handler reads and writes one delimited PageSetting string through Get_Setting and
' Set_Setting.
#Region "Imports"

Imports System.Drawing.Printing

#End Region

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region "Code"

#Region "Form Related"
#Region "Display Related"

#Region "Form Color"

    ''' <summary>
    ''' The radio button works as a one-shot button. When it becomes checked, dlgColor opens seeded
    ''' with the panel's current color. OK copies the choice to both the panel and the form.
    ''' </summary>
    Private Sub rdbBackColor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbBackColor.CheckedChanged
        If rdbBackColor.Checked = True Then
            dlgColor.Color = pnLSettings.BackColor
            If dlgColor.ShowDialog = Windows.Forms.DialogResult.OK Then
                pnLSettings.BackColor = dlgColor.Color
                Me.BackColor = pnLSettings.BackColor
            End If
            ' Unchecking raises CheckedChanged again, but with Checked False, so the dialog does
            ' not reopen. Without this the radio would stay checked, and a later click would raise
            ' no change event.
            rdbBackColor.Checked = False
        End If
    End Sub

#End Region

#Region "Font Selection"

    ''' <summary>
    ''' Wired to all six lab-name controls, so clicking any one of them opens the font dialog for
    ''' this section. The section's state lives only in the controls: face in txtN, size as text in
    ''' txtS, color as txtC's BackColor, and styles in the three checkboxes.
    ''' </summary>
    Private Sub txtNLabName_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNLabName.MouseClick, txtSLabName.MouseClick, txtCLabName.MouseClick, chkBLabName.MouseClick, chkILabName.MouseClick, chkULabName.MouseClick
        ' If the name is not a usable font or the size text is not numeric, the failing step is
        ' skipped. The dialog then opens with whatever font it last held.
        On Error Resume Next
        dlgFont.ShowColor = True
        ' The font is built in two steps: the name at a placeholder size of 8.75, then the same
        ' name at the size from the text box. The style starts out Regular.
        dlgFont.Font = New Font(txtNLabName.Text, 8.75)
        dlgFont.Font = New Font(dlgFont.Font.Name, CDbl(txtSLabName.Text))
        If chkBLabName.Checked = True Then
            ' Xor toggles the bit, and it acts as "add" because the style is Regular here. For
            ' example, Regular (0) Xor Bold (1) gives 1, and Xor Underline (4) then gives 5.
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Bold)
        End If
        If chkULabName.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Underline)
        End If
        If chkILabName.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Italic)
        End If
        ' The color is kept in the color box's BackColor, not its text, so it is copied from there
        ' into the dialog.
        dlgFont.Color = txtCLabName.BackColor
        ' Any result other than Cancel writes the chosen font back into the six controls.
        If dlgFont.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            txtNLabName.Text = dlgFont.Font.Name
            ' The Single size is converted to text implicitly, so 9.75 is shown as "9.75". The
            ' next click parses it back with CDbl.
            txtSLabName.Text = dlgFont.Font.Size
            chkBLabName.Checked = dlgFont.Font.Bold
            chkULabName.Checked = dlgFont.Font.Underline
            chkILabName.Checked = dlgFont.Font.Italic
            txtCLabName.BackColor = dlgFont.Color
        End If
    End Sub
    ''' <summary>
    ''' Same steps as the lab-name handler, applied to the address controls and shared by all six of
    ''' them.
    ''' </summary>
    Private Sub txtNAddress_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNAddress.MouseClick, txtSAddress.MouseClick, txtCAddress.MouseClick, chkBAddress.MouseClick, chkIAddress.MouseClick, chkUAddress.MouseClick
        On Error Resume Next
        dlgFont.ShowColor = True
        dlgFont.Font = New Font(txtNAddress.Text, 8.75)
        dlgFont.Font = New Font(dlgFont.Font.Name, CDbl(txtSAddress.Text))
        If chkBAddress.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Bold)
        End If
        If chkUAddress.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Underline)
        End If
        If chkIAddress.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Italic)
        End If
        dlgFont.Color = txtCAddress.BackColor
        If dlgFont.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            txtNAddress.Text = dlgFont.Font.Name
            txtSAddress.Text = dlgFont.Font.Size
            chkBAddress.Checked = dlgFont.Font.Bold
            chkUAddress.Checked = dlgFont.Font.Underline
            chkIAddress.Checked = dlgFont.Font.Italic
            txtCAddress.BackColor = dlgFont.Color
        End If
    End Sub
    ''' <summary>
    ''' Same steps as the lab-name handler, applied to the phone controls.
    ''' </summary>
    Private Sub txtNPhone_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNPhone.MouseClick, txtSPhone.MouseClick, txtCPhone.MouseClick, chkBPhone.MouseClick, chkIPhone.MouseClick, chkUPhone.MouseClick
        On Error Resume Next
        dlgFont.ShowColor = True
        dlgFont.Font = New Font(txtNPhone.Text, 8.75)
        dlgFont.Font = New Font(dlgFont.Font.Name, CDbl(txtSPhone.Text))
        If chkBPhone.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Bold)
        End If
        If chkUPhone.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Underline)
        End If
        If chkIPhone.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Italic)
        End If
        dlgFont.Color = txtCPhone.BackColor
        If dlgFont.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            txtNPhone.Text = dlgFont.Font.Name
            txtSPhone.Text = dlgFont.Font.Size
            chkBPhone.Checked = dlgFont.Font.Bold
            chkUPhone.Checked = dlgFont.Font.Underline
            chkIPhone.Checked = dlgFont.Font.Italic
            txtCPhone.BackColor = dlgFont.Color
        End If
    End Sub
    ''' <summary>
    ''' Same steps as the lab-name handler, applied to the profile-name controls.
    ''' </summary>
    Private Sub txtNProfileName_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNProfileName.MouseClick, txtSProfileName.MouseClick, txtCProfileName.MouseClick, chkBProfileName.MouseClick, chkIProfileName.MouseClick, chkUProfileName.MouseClick
        On Error Resume Next
        dlgFont.ShowColor = True
        dlgFont.Font = New Font(txtNProfileName.Text, 8.75)
        dlgFont.Font = New Font(dlgFont.Font.Name, CDbl(txtSProfileName.Text))
        If chkBProfileName.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Bold)
        End If
        If chkUProfileName.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Underline)
        End If
        If chkIProfileName.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Italic)
        End If
        dlgFont.Color = txtCProfileName.BackColor
        If dlgFont.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            txtNProfileName.Text = dlgFont.Font.Name
            txtSProfileName.Text = dlgFont.Font.Size
            chkBProfileName.Checked = dlgFont.Font.Bold
            chkUProfileName.Checked = dlgFont.Font.Underline
            chkIProfileName.Checked = dlgFont.Font.Italic
            txtCProfileName.BackColor = dlgFont.Color
        End If
    End Sub
    ''' <summary>
    ''' Same steps as the lab-name handler, applied to the group-name controls. Note that the name
    ''' box is spelled txtNGroupname.
    ''' </summary>
    Private Sub txtNGroupName_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNGroupname.MouseClick, txtCGroupName.MouseClick, chkIGroupName.MouseClick, chkUGroupName.MouseClick, chkBGroupName.MouseClick, txtSGroupName.MouseClick
        On Error Resume Next
        dlgFont.ShowColor = True
        dlgFont.Font = New Font(txtNGroupname.Text, 8.75)
        dlgFont.Font = New Font(dlgFont.Font.Name, CDbl(txtSGroupName.Text))
        If chkBGroupName.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Bold)
        End If
        If chkUGroupName.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Underline)
        End If
        If chkIGroupName.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Italic)
        End If
        dlgFont.Color = txtCGroupName.BackColor
        If dlgFont.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            txtNGroupname.Text = dlgFont.Font.Name
            txtSGroupName.Text = dlgFont.Font.Size
            chkBGroupName.Checked = dlgFont.Font.Bold
            chkUGroupName.Checked = dlgFont.Font.Underline
            chkIGroupName.Checked = dlgFont.Font.Italic
            txtCGroupName.BackColor = dlgFont.Color
        End If
    End Sub
    ''' <summary>
    ''' Same steps as the lab-name handler, applied to the subgroup-name controls.
    ''' </summary>
    Private Sub txtNSubGroupName_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNSubGroupName.MouseClick, txtSSubGroupName.MouseClick, txtCSubGroupName.MouseClick, chkBSubGroupName.MouseClick, chkISubGroupName.MouseClick, chkUSubGroupName.MouseClick
        On Error Resume Next
        dlgFont.ShowColor = True
        dlgFont.Font = New Font(txtNSubGroupName.Text, 8.75)
        dlgFont.Font = New Font(dlgFont.Font.Name, CDbl(txtSSubGroupName.Text))
        If chkBSubGroupName.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Bold)
        End If
        If chkUSubGroupName.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Underline)
        End If
        If chkISubGroupName.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Italic)
        End If
        dlgFont.Color = txtCSubGroupName.BackColor
        If dlgFont.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            txtNSubGroupName.Text = dlgFont.Font.Name
            txtSSubGroupName.Text = dlgFont.Font.Size
            chkBSubGroupName.Checked = dlgFont.Font.Bold
            chkUSubGroupName.Checked = dlgFont.Font.Underline
            chkISubGroupName.Checked = dlgFont.Font.Italic
            txtCSubGroupName.BackColor = dlgFont.Color
        End If
    End Sub
    ''' <summary>
    ''' Same steps as the lab-name handler, applied to the test-heading controls.
    ''' </summary>
    Private Sub txtNTestHeading_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNTestHeading.MouseClick, txtSTestHeading.MouseClick, txtCTestHeading.MouseClick, chkBTestHeading.MouseClick, chkITestHeading.MouseClick, chkUTestHeading.MouseClick
        On Error Resume Next
        dlgFont.ShowColor = True
        dlgFont.Font = New Font(txtNTestHeading.Text, 8.75)
        dlgFont.Font = New Font(dlgFont.Font.Name, CDbl(txtSTestHeading.Text))
        If chkBTestHeading.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Bold)
        End If
        If chkUTestHeading.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Underline)
        End If
        If chkITestHeading.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Italic)
        End If
        dlgFont.Color = txtCTestHeading.BackColor
        If dlgFont.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            txtNTestHeading.Text = dlgFont.Font.Name
            txtSTestHeading.Text = dlgFont.Font.Size
            chkBTestHeading.Checked = dlgFont.Font.Bold
            chkUTestHeading.Checked = dlgFont.Font.Underline
            chkITestHeading.Checked = dlgFont.Font.Italic
            txtCTestHeading.BackColor = dlgFont.Color
        End If
    End Sub
    ''' <summary>
    ''' Same steps as the lab-name handler, applied to the test-name controls.
    ''' </summary>
    Private Sub txtNTestName_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNTestName.MouseClick, txtSTestName.MouseClick, txtCTestName.MouseClick, chkBTestName.MouseClick, chkITestName.MouseClick, chkUTestName.MouseClick
        On Error Resume Next
        dlgFont.ShowColor = True
        dlgFont.Font = New Font(txtNTestName.Text, 8.75)
        dlgFont.Font = New Font(dlgFont.Font.Name, CDbl(txtSTestName.Text))
        If chkBTestName.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Bold)
        End If
        If chkUTestName.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Underline)
        End If
        If chkITestName.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Italic)
        End If
        dlgFont.Color = txtCTestName.BackColor
        If dlgFont.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            txtNTestName.Text = dlgFont.Font.Name
            txtSTestName.Text = dlgFont.Font.Size
            chkBTestName.Checked = dlgFont.Font.Bold
            chkUTestName.Checked = dlgFont.Font.Underline
            chkITestName.Checked = dlgFont.Font.Italic
            txtCTestName.BackColor = dlgFont.Color
        End If
    End Sub
    ''' <summary>
    ''' Same steps as the lab-name handler, applied to the abnormal-value controls.
    ''' </summary>
    Private Sub txtNAbnormalValue_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNAbnormalValue.MouseClick, txtSAbnormalValue.MouseClick, txtCAbnormalValue.MouseClick, chkBAbnormalValue.MouseClick, chkIAbnormalValue.MouseClick, chkUAbnormalValue.MouseClick
        On Error Resume Next
        dlgFont.ShowColor = True
        dlgFont.Font = New Font(txtNAbnormalValue.Text, 8.75)
        dlgFont.Font = New Font(dlgFont.Font.Name, CDbl(txtSAbnormalValue.Text))
        If chkBAbnormalValue.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Bold)
        End If
        If chkUAbnormalValue.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Underline)
        End If
        If chkIAbnormalValue.Checked = True Then
            dlgFont.Font = New Font(dlgFont.Font, dlgFont.Font.Style Xor FontStyle.Italic)
        End If
        dlgFont.Color = txtCAbnormalValue.BackColor
        If dlgFont.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            txtNAbnormalValue.Text = dlgFont.Font.Name
            txtSAbnormalValue.Text = dlgFont.Font.Size
            chkBAbnormalValue.Checked = dlgFont.Font.Bold
            chkUAbnormalValue.Checked = dlgFont.Font.Underline
            chkIAbnormalValue.Checked = dlgFont.Font.Italic
            txtCAbnormalValue.BackColor = dlgFont.Color
        End If
    End Sub

    ''' <summary>
    ''' Turns a color number into "#rrggbb" text by taking its low six hex digits and swapping the
    ''' outer byte pairs. For example, 255 gives Hex "FF", which is padded to "00000FF" and cut to
    ''' "0000FF", then reordered to "#FF0000". Zero gives "#000000".
    ''' </summary>
    Public Function ColorToHTML(ByVal color As Long) As String
        Dim s As String
        Dim sColor As String
        s = Hex(color)
        s = "00000" & s
        ' Padding with five zeros ensures at least six digits. Right keeps only the low three
        ' bytes, so any higher bytes of a larger or negative value are dropped.
        s = Strings.Right(s, 6)
        ' The bytes are now in this order: bb gg rr
        ' Reverse the order to get the HTML equivalent
        sColor = Strings.Right(s, 2) & Mid(s, 3, 2) & Strings.Left(s, 2)

        ColorToHTML = "#" & sColor
    End Function
    ''' <summary>
    ''' Parses a stored style string into the shared fields fAlgn, fname, fsize, fbold, fUlin, fItal
    ''' and fColr. All seven are cleared first, so any property missing from the string is left as
    ''' "" rather than the previous call's value. The string is read through Get_Setting, using
    ''' Section and Key1 with frmt passed through.
    ''' </summary>
    Private Sub SetFont(ByVal Section As String, ByVal Key1 As String, ByVal frmt As Integer)
        fAlgn = ""
        fname = ""
        fsize = ""
        fbold = ""
        fUlin = ""
        fItal = ""
        fColr = ""
        Dim STemp As String
        Dim SQry() As String
        Dim SPara() As String = New String(1) {}
        Dim n As Integer
        STemp = Get_Setting(Section, Key1, "", 1, frmt, 0, 0, 0)

        ' Properties are separated by ";" and each one must contain ":" to be used. For example,
        ' "text-align:center;font-family:Arial;font-size:9.75pt" gives fAlgn "CENTER", fname
        ' "Arial" and fsize "9.75".
        SQry = STemp.Split(";")
        For n = 0 To SQry.Length - 1
            ' Keywords are matched case-insensitively anywhere in the part, and the first match in
            ' this ElseIf order wins. So "text-decoration" is taken by DECORATION before STYLE is
            ' tried, and any part containing COLOR, including a background color, lands in fColr.
            ' If a property repeats, the later one overwrites the earlier.
            If SQry(n).ToUpper.Contains("ALIGN") = True And SQry(n).ToUpper.Contains(":") = True Then
                ' Only the piece after the first ":" is kept. A value that itself contains ":" is
                ' cut at its next colon.
                SPara = SQry(n).Split(":")
                fAlgn = SPara(1).Trim.ToUpper
            ElseIf SQry(n).ToUpper.Contains("FAMILY") = True And SQry(n).ToUpper.Contains(":") = True Then
                SPara = SQry(n).Split(":")
                fname = SPara(1).Trim
            ElseIf SQry(n).ToUpper.Contains("SIZE") = True And SQry(n).ToUpper.Contains(":") = True Then
                SPara = SQry(n).Split(":")
                ' Only alignment and size are upper-cased. Size also loses its "PT" suffix, so
                ' "10pt" becomes "10"; the other values keep their original case.
                fsize = Replace(SPara(1).Trim.ToUpper, "PT", "")
            ElseIf SQry(n).ToUpper.Contains("WEIGHT") = True And SQry(n).ToUpper.Contains(":") = True Then
                SPara = SQry(n).Split(":")
                fbold = SPara(1).Trim
            ElseIf SQry(n).ToUpper.Contains("DECORATION") = True And SQry(n).ToUpper.Contains(":") = True Then
                SPara = SQry(n).Split(":")
                fUlin = SPara(1).Trim
            ElseIf SQry(n).ToUpper.Contains("STYLE") = True And SQry(n).ToUpper.Contains(":") = True Then
                SPara = SQry(n).Split(":")
                fItal = SPara(1).Trim
            ElseIf SQry(n).ToUpper.Contains("COLOR") = True And SQry(n).ToUpper.Contains(":") = True Then
                SPara = SQry(n).Split(":")
                fColr = SPara(1).Trim
            End If
        Next
    End Sub

#End Region
#End Region
#Region "Reset to Default"

    ''' <summary>
    ''' The upload-message checkbox is disabled only while rdbNo is checked. The handler runs for
    ''' every change on all three radios, so the checkbox always follows whichever radio ends up
    ''' checked.
    ''' </summary>
    Private Sub rdb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbNo.CheckedChanged, rdbAutomatic.CheckedChanged, rdbAsk.CheckedChanged
        If rdbNo.Checked = True Then
            chkUploadMessage.Enabled = False
        Else
            chkUploadMessage.Enabled = True
        End If
    End Sub

#End Region

#End Region

#Region "Test Report"
#Region "Report - Header"
#Region "Laboratory Name"

    ''' <summary>
    ''' Restores the lab-name controls to their defaults: DefaultFontName at size 15, bold, black,
    ''' centered. The size is stored as text so the font handler can parse it with CDbl.
    ''' </summary>
    Private Sub btnDLabName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDLabName.Click
        txtNLabName.Text = DefaultFontName
        txtSLabName.Text = "15"
        chkBLabName.Checked = True
        chkULabName.Checked = False
        chkILabName.Checked = False
        txtCLabName.BackColor = Color.Black
        cmbALabName.SelectedItem = "Center"
    End Sub

#End Region

#Region "Address"

    ''' <summary>
    ''' Restores the address defaults: size 8.25, no styles, black, centered.
    ''' </summary>
    Private Sub btnDAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDAddress.Click
        txtNAddress.Text = DefaultFontName
        txtSAddress.Text = "8.25"
        chkBAddress.Checked = False
        chkUAddress.Checked = False
        chkIAddress.Checked = False
        txtCAddress.BackColor = Color.Black
        cmbAAddress.SelectedItem = "Center"
    End Sub

#End Region

#Region "Phone"
    ''' <summary>
    ''' Restores the phone defaults, which are the same as the address defaults: 8.25, no styles,
    ''' black, centered.
    ''' </summary>
    Private Sub btnDPhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDPhone.Click
        txtNPhone.Text = DefaultFontName
        txtSPhone.Text = "8.25"
        chkBPhone.Checked = False
        chkUPhone.Checked = False
        chkIPhone.Checked = False
        txtCPhone.BackColor = Color.Black
        cmbAPhone.SelectedItem = "Center"
    End Sub

#End Region
#End Region
#Region "Report - Profile"
#Region "ProfileName"

    ''' <summary>
    ''' Restores the profile-name defaults: size 12, bold, black, centered.
    ''' </summary>
    Private Sub btnDProfileName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDProfileName.Click
        txtNProfileName.Text = DefaultFontName
        txtSProfileName.Text = "12"
        chkBProfileName.Checked = True
        chkUProfileName.Checked = False
        chkIProfileName.Checked = False
        txtCProfileName.BackColor = Color.Black
        cmbAProfileName.SelectedItem = "Center"
    End Sub

#End Region
#End Region
#Region "Report - Test"
#Region "Test Group Name"

#Region "Button"

    ''' <summary>
    ''' Restores the group-name defaults: size 11.25, bold, black, left-aligned.
    ''' </summary>
    Private Sub btnDGroupName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDGroupName.Click
        txtNGroupname.Text = DefaultFontName
        txtSGroupName.Text = "11.25"
        chkBGroupName.Checked = True
        chkUGroupName.Checked = False
        chkIGroupName.Checked = False
        txtCGroupName.BackColor = Color.Black
        cmbAGroupName.SelectedItem = "Left"
    End Sub

#End Region

#Region "Subgroup Name"

    ''' <summary>
    ''' Restores the subgroup defaults: size 9.75, bold and underlined, black, left-aligned.
    ''' </summary>
    Private Sub btnDSubGroupName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSubGroupName.Click
        txtNSubGroupName.Text = DefaultFontName
        txtSSubGroupName.Text = "9.75"
        chkBSubGroupName.Checked = True
        chkUSubGroupName.Checked = True
        chkISubGroupName.Checked = False
        txtCSubGroupName.BackColor = Color.Black
        cmbASubGroupName.SelectedItem = "Left"
    End Sub

#End Region

#Region "Test Heading"

    ''' <summary>
    ''' Restores the test-heading defaults, which match the subgroup defaults: 9.75, bold and
    ''' underlined, left-aligned.
    ''' </summary>
    Private Sub btnDTestHeading_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDTestHeading.Click
        txtNTestHeading.Text = DefaultFontName
        txtSTestHeading.Text = "9.75"
        chkBTestHeading.Checked = True
        chkUTestHeading.Checked = True
        chkITestHeading.Checked = False
        txtCTestHeading.BackColor = Color.Black
        cmbATestHeading.SelectedItem = "Left"
    End Sub

#End Region

#Region "Test Name"

    ''' <summary>
    ''' Restores the test-name defaults: size 9.75, no styles, black, left-aligned.
    ''' </summary>
    Private Sub btnDTestName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDTestName.Click
        txtNTestName.Text = DefaultFontName
        txtSTestName.Text = "9.75"
        chkBTestName.Checked = False
        chkUTestName.Checked = False
        chkITestName.Checked = False
        txtCTestName.BackColor = Color.Black
        cmbATestName.SelectedItem = "Left"
    End Sub

#End Region

#Region "Abnormal Value"

    ''' <summary>
    ''' Although named for the abnormal-value section, this handler is wired to
    ''' btnDTestResultDiference. It restores 11.25, bold and underlined, black, left-aligned.
    ''' </summary>
    Private Sub btnDAbnormalValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDTestResultDiference.Click
        txtNAbnormalValue.Text = DefaultFontName
        txtSAbnormalValue.Text = "11.25"
        chkBAbnormalValue.Checked = True
        chkUAbnormalValue.Checked = True
        chkIAbnormalValue.Checked = False
        txtCAbnormalValue.BackColor = Color.Black
        cmbAAbnormalValue.SelectedItem = "Left"
    End Sub

#End Region
#End Region
#Region "Page Setup"

    ''' <summary>
    ''' The numbers are converted to text implicitly, so the boxes show "6.25", "1.4", "1.4" and
    ''' "9.4".
    ''' </summary>
    Private Sub btnDPageMargin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDPageMargin.Click
        txtHeight.Text = 6.25
        txtTop.Text = 1.4
        txtLeft.Text = 1.4
        txtWidth.Text = 9.4
    End Sub
    ''' <summary>
    ''' Loads the stored page setting into a PageSettings object and the margin text boxes, shows
    ''' the page-setup dialog, and on OK saves a rebuilt string. The string has the form
    ''' "Top|n:Left|n:Right|n:Bottom|n:Size|k:Orientation|Landscape", with ":" between entries and
    ''' "|" between key and value.
    ''' </summary>
    Private Sub btnPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPageSetup.Click
        ' An entry without "|" makes Para(1) fail, and an unknown key matches no Case. Either way
        ' that entry is skipped and the loop continues.
        On Error Resume Next
        Dim ps As New PageSettings
        Dim pz As New PaperSize
        ' The stored string goes into the shared PageSetting field, which is overwritten again
        ' when the dialog returns OK.
        PageSetting = Get_Setting("TestReport", "PageSetting", "", 1, Fmt, 0, 0, 0)
        Dim PageSet() As String
        Dim Para() As String
        Dim I As Integer
        PageSet = PageSetting.Split(":")
        For I = 0 To PageSet.Length - 1
            Para = PageSet(I).Split("|")
            Select Case Para(0)
                Case "Top"
                    ps.Margins.Top = CInt(Para(1))
                Case "Left"
                    ps.Margins.Left = CInt(Para(1))
                Case "Right"
                    ps.Margins.Right = CInt(Para(1))
                Case "Bottom"
                    ps.Margins.Bottom = CInt(Para(1))
                ' The paper kind is set on a fresh PaperSize and routed through PrintDocument1's
                ' default settings before being copied into ps.
                Case "Size"
                    pz.RawKind = CInt(Para(1))
                    PrintDocument1.DefaultPageSettings.PaperSize = pz
                    ps.PaperSize = PrintDocument1.DefaultPageSettings.PaperSize
                Case "Orientation"
                    If Para(1) = "Landscape" Then
                        ps.Landscape = True
                    Else
                        ps.Landscape = False
                    End If
            End Select
            ' PageSettings margins are in hundredths of an inch, so the text boxes show inches.
            ' For example, "Top|40" sets Margins.Top to 40 and shows "0.4".
            Select Case Para(0)
                Case "Top"
                    txtTopMargin.Text = Val(Para(1)) / (100)
                Case "Left"
                    txtLeftMargin.Text = Val(Para(1)) / (100)
                Case "Right"
                    txtRightMargin.Text = Val(Para(1)) / (100)
                Case "Bottom"
                    txtBottomMargin.Text = Val(Para(1)) / (100)
            End Select
        Next
        ' The dialog opens seeded with the parsed settings. If nothing was parsed, ps keeps the
        ' defaults it was created with.
        dlgPageSetup.PageSettings = ps
        If dlgPageSetup.ShowDialog = Windows.Forms.DialogResult.OK Then
            PageSetting = ""
            ' For these two ShortName values, the margins come from the text boxes multiplied by
            ' 100, so "0.4" is stored as 40. For all others they come from the dialog's margins.
            ' Size and orientation always come from the dialog.
            If UCase(ShortName) = "IXSAVIK" Or UCase(ShortName) = "BRIROLIN" Then
                PageSetting = PageSetting & "Top|" & Val(txtTopMargin.Text.Trim) * (100)
                PageSetting = PageSetting & ":Left|" & Val(txtLeftMargin.Text.Trim) * (100)
                PageSetting = PageSetting & ":Right|" & Val(txtRightMargin.Text.Trim) * (100)
                PageSetting = PageSetting & ":Bottom|" & Val(txtBottomMargin.Text.Trim) * (100)
            Else
                PageSetting = PageSetting & "Top|" & dlgPageSetup.PageSettings.Margins.Top
                PageSetting = PageSetting & ":Left|" & dlgPageSetup.PageSettings.Margins.Left
                PageSetting = PageSetting & ":Right|" & dlgPageSetup.PageSettings.Margins.Right
                PageSetting = PageSetting & ":Bottom|" & dlgPageSetup.PageSettings.Margins.Bottom
            End If
            PageSetting = PageSetting & ":Size|" & dlgPageSetup.PageSettings.PaperSize.RawKind
            If dlgPageSetup.PageSettings.Landscape = True Then
                PageSetting = PageSetting & ":Orientation|Landscape"
            Else
                PageSetting = PageSetting & ":Orientation|Portrait"
            End If
            ' The string is written under the format number parsed from cmbReportFormat. Val of
            ' non-numeric text gives 0.
            Set_Setting("TestReport", "PageSetting", PageSetting, 1, CInt(Val(cmbReportFormat.Text)), 0, 0)
        End If
    End Sub
    ''' <summary>
    ''' Any selection sets ReportFormat to 1 regardless of the chosen index. It also shows the
    ''' page-setup button and hides the margin panel.
    ''' </summary>
    Private Sub cmbformat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormat.SelectedIndexChanged
        ReportFormat = 1
        btnPageSetup.Visible = True
        pnlMargin.Visible = False
    End Sub

#End Region

#End Region
#End Region
#End Region


End Class
