' Lets the user set font name, size, bold, underline, italic and colour for nine report elements,
' each shown as a row of form controls, and set margins, paper size and orientation for the test
' report. Each element's MouseClick handler loads its row into the shared dlgFont dialog and
' copies the choice back unless the dialog is cancelled; the matching default button writes fixed
' values into the same row. SetFont splits a setting string returned by Get_Setting into the
' fields fAlgn through fColr. btnPageSetup_Click reads a "Key|Value" page string, shows
' dlgPageSetup and saves a rebuilt string through Set_Setting. rtb_GotFocus records the last
' focused header or footer box in Rtb, and tbrBold_Click then edits that box.
Imports System.Data.SqlClient
Partial Public Class frmPatientReportSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wired to all six controls of the lab name row, so a click on the name, size or colour box or
    ''' on any style check box opens the same dialog. On Error Resume Next skips any statement that
    ''' throws. For example, a size box that CDbl cannot read, such as an empty one, makes the size
    ''' step fail, and the dialog opens with the 8.75 point font built first.
    ''' </summary>
    Private Sub txtNLabName_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSLabName.MouseClick, txtCLabName.MouseClick, chkULabName.MouseClick, chkILabName.MouseClick, chkBLabName.MouseClick, txtNLabName.MouseClick
        On Error Resume Next
        Me.dlgFont.ShowColor = True
        ' The 8.75 size is replaced in the next step, which rebuilds the font at the typed size
        ' and keeps the name this font resolved to.
        Me.dlgFont.Font = New Font(Me.txtNLabName.Text, 8.75)
        Me.dlgFont.Font = New Font(Me.dlgFont.Font.Name, CDbl(Me.txtSLabName.Text))
        ' A font built from only a name and a size has Regular style, so Xor here just sets the
        ' bit. With Bold and Italic checked, the style goes 0 Xor 1 = 1, underline is skipped,
        ' then 1 Xor 2 = 3, which is Bold plus Italic.
        If Me.chkBLabName.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Bold)
        If Me.chkULabName.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Underline)
        If Me.chkILabName.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Italic)
        ' The row's colour is stored in the BackColor of txtCLabName, which works as a swatch
        ' rather than holding text.
        Me.dlgFont.Color = Me.txtCLabName.BackColor
        ' Any result other than Cancel writes the choice back. Size is a Single and becomes text
        ' by implicit conversion, so 9.75 is shown as "9.75" under a culture that uses a decimal
        ' point.
        If Not Me.dlgFont.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Me.txtNLabName.Text = Me.dlgFont.Font.Name
            Me.txtSLabName.Text = Me.dlgFont.Font.Size
            Me.chkBLabName.Checked = Me.dlgFont.Font.Bold
            Me.chkULabName.Checked = Me.dlgFont.Font.Underline
            Me.chkILabName.Checked = Me.dlgFont.Font.Italic
            Me.txtCLabName.BackColor = Me.dlgFont.Color
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the lab name handler, applied to the address row. dlgFont is shared by every
    ''' row, but its font and colour are overwritten before it opens, so nothing from another row
    ''' carries over unless the font-building steps fail.
    ''' </summary>
    Private Sub txtNAddress_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSAddress.MouseClick, txtCAddress.MouseClick, chkUAddress.MouseClick, chkIAddress.MouseClick, chkBAddress.MouseClick, txtNAddress.MouseClick
        On Error Resume Next
        Me.dlgFont.ShowColor = True
        Me.dlgFont.Font = New Font(Me.txtNAddress.Text, 8.75)
        Me.dlgFont.Font = New Font(Me.dlgFont.Font.Name, CDbl(Me.txtSAddress.Text))
        If Me.chkBAddress.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Bold)
        If Me.chkUAddress.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Underline)
        If Me.chkIAddress.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Italic)
        Me.dlgFont.Color = Me.txtCAddress.BackColor
        If Not Me.dlgFont.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Me.txtNAddress.Text = Me.dlgFont.Font.Name
            Me.txtSAddress.Text = Me.dlgFont.Font.Size
            Me.chkBAddress.Checked = Me.dlgFont.Font.Bold
            Me.chkUAddress.Checked = Me.dlgFont.Font.Underline
            Me.chkIAddress.Checked = Me.dlgFont.Font.Italic
            Me.txtCAddress.BackColor = Me.dlgFont.Color
        End If
    End Sub

    ''' <summary>
    ''' Phone row version of the routine. Only bold, underline and italic are read back from the
    ''' chosen font, so a strikeout picked in the dialog is not kept in any control.
    ''' </summary>
    Private Sub txtNPhone_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSPhone.MouseClick, txtCPhone.MouseClick, chkUPhone.MouseClick, chkIPhone.MouseClick, chkBPhone.MouseClick, txtNPhone.MouseClick
        On Error Resume Next
        Me.dlgFont.ShowColor = True
        Me.dlgFont.Font = New Font(Me.txtNPhone.Text, 8.75)
        Me.dlgFont.Font = New Font(Me.dlgFont.Font.Name, CDbl(Me.txtSPhone.Text))
        If Me.chkBPhone.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Bold)
        If Me.chkUPhone.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Underline)
        If Me.chkIPhone.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Italic)
        Me.dlgFont.Color = Me.txtCPhone.BackColor
        If Not Me.dlgFont.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Me.txtNPhone.Text = Me.dlgFont.Font.Name
            Me.txtSPhone.Text = Me.dlgFont.Font.Size
            Me.chkBPhone.Checked = Me.dlgFont.Font.Bold
            Me.chkUPhone.Checked = Me.dlgFont.Font.Underline
            Me.chkIPhone.Checked = Me.dlgFont.Font.Italic
            Me.txtCPhone.BackColor = Me.dlgFont.Color
        End If
    End Sub

    ''' <summary>
    ''' Profile name row. Because clicks in txtSProfileName also run this handler, clicking into the
    ''' size box always opens the dialog instead of just placing the caret.
    ''' </summary>
    Private Sub txtNProfileName_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSProfileName.MouseClick, txtCProfileName.MouseClick, chkUProfileName.MouseClick, chkIProfileName.MouseClick, chkBProfileName.MouseClick, txtNProfileName.MouseClick
        On Error Resume Next
        Me.dlgFont.ShowColor = True
        Me.dlgFont.Font = New Font(Me.txtNProfileName.Text, 8.75)
        Me.dlgFont.Font = New Font(Me.dlgFont.Font.Name, CDbl(Me.txtSProfileName.Text))
        If Me.chkBProfileName.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Bold)
        If Me.chkUProfileName.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Underline)
        If Me.chkIProfileName.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Italic)
        Me.dlgFont.Color = Me.txtCProfileName.BackColor
        If Not Me.dlgFont.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Me.txtNProfileName.Text = Me.dlgFont.Font.Name
            Me.txtSProfileName.Text = Me.dlgFont.Font.Size
            Me.chkBProfileName.Checked = Me.dlgFont.Font.Bold
            Me.chkUProfileName.Checked = Me.dlgFont.Font.Underline
            Me.chkIProfileName.Checked = Me.dlgFont.Font.Italic
            Me.txtCProfileName.BackColor = Me.dlgFont.Color
        End If
    End Sub

    ''' <summary>
    ''' Group name row. txtNGroupname and txtNGroupName are the same identifier, because Visual
    ''' Basic names are not case-sensitive.
    ''' </summary>
    Private Sub txtNGroupName_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSGroupName.MouseClick, txtCGroupName.MouseClick, chkUGroupName.MouseClick, chkIGroupName.MouseClick, chkBGroupName.MouseClick, txtNGroupname.MouseClick
        On Error Resume Next
        Me.dlgFont.ShowColor = True
        Me.dlgFont.Font = New Font(Me.txtNGroupname.Text, 8.75)
        Me.dlgFont.Font = New Font(Me.dlgFont.Font.Name, CDbl(Me.txtSGroupName.Text))
        If Me.chkBGroupName.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Bold)
        If Me.chkUGroupName.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Underline)
        If Me.chkIGroupName.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Italic)
        Me.dlgFont.Color = Me.txtCGroupName.BackColor
        If Not Me.dlgFont.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Me.txtNGroupname.Text = Me.dlgFont.Font.Name
            Me.txtSGroupName.Text = Me.dlgFont.Font.Size
            Me.chkBGroupName.Checked = Me.dlgFont.Font.Bold
            Me.chkUGroupName.Checked = Me.dlgFont.Font.Underline
            Me.chkIGroupName.Checked = Me.dlgFont.Font.Italic
            Me.txtCGroupName.BackColor = Me.dlgFont.Color
        End If
    End Sub

    ''' <summary>
    ''' Subgroup name row. The colour swatch txtCSubGroupName is both the dialog's starting colour
    ''' and where the chosen colour is stored.
    ''' </summary>
    Private Sub txtNSubGroupName_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSSubGroupName.MouseClick, txtCSubGroupName.MouseClick, chkUSubGroupName.MouseClick, chkISubGroupName.MouseClick, chkBSubGroupName.MouseClick, txtNSubGroupName.MouseClick
        On Error Resume Next
        Me.dlgFont.ShowColor = True
        Me.dlgFont.Font = New Font(Me.txtNSubGroupName.Text, 8.75)
        Me.dlgFont.Font = New Font(Me.dlgFont.Font.Name, CDbl(Me.txtSSubGroupName.Text))
        If Me.chkBSubGroupName.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Bold)
        If Me.chkUSubGroupName.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Underline)
        If Me.chkISubGroupName.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Italic)
        Me.dlgFont.Color = Me.txtCSubGroupName.BackColor
        If Not Me.dlgFont.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Me.txtNSubGroupName.Text = Me.dlgFont.Font.Name
            Me.txtSSubGroupName.Text = Me.dlgFont.Font.Size
            Me.chkBSubGroupName.Checked = Me.dlgFont.Font.Bold
            Me.chkUSubGroupName.Checked = Me.dlgFont.Font.Underline
            Me.chkISubGroupName.Checked = Me.dlgFont.Font.Italic
            Me.txtCSubGroupName.BackColor = Me.dlgFont.Color
        End If
    End Sub

    ''' <summary>
    ''' Test heading row, following the same load, show and write-back order; the style check boxes
    ''' must be read before ShowDialog, because afterwards they are overwritten from the chosen
    ''' font.
    ''' </summary>
    Private Sub txtNTestHeading_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSTestHeading.MouseClick, txtCTestHeading.MouseClick, chkUTestHeading.MouseClick, chkITestHeading.MouseClick, chkBTestHeading.MouseClick, txtNTestHeading.MouseClick
        On Error Resume Next
        Me.dlgFont.ShowColor = True
        Me.dlgFont.Font = New Font(Me.txtNTestHeading.Text, 8.75)
        Me.dlgFont.Font = New Font(Me.dlgFont.Font.Name, CDbl(Me.txtSTestHeading.Text))
        If Me.chkBTestHeading.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Bold)
        If Me.chkUTestHeading.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Underline)
        If Me.chkITestHeading.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Italic)
        Me.dlgFont.Color = Me.txtCTestHeading.BackColor
        If Not Me.dlgFont.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Me.txtNTestHeading.Text = Me.dlgFont.Font.Name
            Me.txtSTestHeading.Text = Me.dlgFont.Font.Size
            Me.chkBTestHeading.Checked = Me.dlgFont.Font.Bold
            Me.chkUTestHeading.Checked = Me.dlgFont.Font.Underline
            Me.chkITestHeading.Checked = Me.dlgFont.Font.Italic
            Me.txtCTestHeading.BackColor = Me.dlgFont.Color
        End If
    End Sub

    ''' <summary>
    ''' Test name row. Cancel leaves all six controls of the row untouched.
    ''' </summary>
    Private Sub txtNTestName_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSTestName.MouseClick, txtCTestName.MouseClick, chkUTestName.MouseClick, chkITestName.MouseClick, chkBTestName.MouseClick, txtNTestName.MouseClick
        On Error Resume Next
        Me.dlgFont.ShowColor = True
        Me.dlgFont.Font = New Font(Me.txtNTestName.Text, 8.75)
        Me.dlgFont.Font = New Font(Me.dlgFont.Font.Name, CDbl(Me.txtSTestName.Text))
        If Me.chkBTestName.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Bold)
        If Me.chkUTestName.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Underline)
        If Me.chkITestName.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Italic)
        Me.dlgFont.Color = Me.txtCTestName.BackColor
        If Not Me.dlgFont.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Me.txtNTestName.Text = Me.dlgFont.Font.Name
            Me.txtSTestName.Text = Me.dlgFont.Font.Size
            Me.chkBTestName.Checked = Me.dlgFont.Font.Bold
            Me.chkUTestName.Checked = Me.dlgFont.Font.Underline
            Me.chkITestName.Checked = Me.dlgFont.Font.Italic
            Me.txtCTestName.BackColor = Me.dlgFont.Color
        End If
    End Sub

    ''' <summary>
    ''' Abnormal value row, the last of the nine per-element font handlers.
    ''' </summary>
    Private Sub txtNAbnormalValue_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSAbnormalValue.MouseClick, txtCAbnormalValue.MouseClick, chkUAbnormalValue.MouseClick, chkIAbnormalValue.MouseClick, chkBAbnormalValue.MouseClick, txtNAbnormalValue.MouseClick
        On Error Resume Next
        Me.dlgFont.ShowColor = True
        Me.dlgFont.Font = New Font(Me.txtNAbnormalValue.Text, 8.75)
        Me.dlgFont.Font = New Font(Me.dlgFont.Font.Name, CDbl(Me.txtSAbnormalValue.Text))
        If Me.chkBAbnormalValue.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Bold)
        If Me.chkUAbnormalValue.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Underline)
        If Me.chkIAbnormalValue.Checked = True Then Me.dlgFont.Font = New Font(Me.dlgFont.Font, Me.dlgFont.Font.Style Xor FontStyle.Italic)
        Me.dlgFont.Color = Me.txtCAbnormalValue.BackColor
        If Not Me.dlgFont.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Me.txtNAbnormalValue.Text = Me.dlgFont.Font.Name
            Me.txtSAbnormalValue.Text = Me.dlgFont.Font.Size
            Me.chkBAbnormalValue.Checked = Me.dlgFont.Font.Bold
            Me.chkUAbnormalValue.Checked = Me.dlgFont.Font.Underline
            Me.chkIAbnormalValue.Checked = Me.dlgFont.Font.Italic
            Me.txtCAbnormalValue.BackColor = Me.dlgFont.Color
        End If
    End Sub

    ''' <summary>
    ''' Builds HTML colour text by taking the six-digit hex form of the number and swapping its
    ''' outer byte pairs. Example: 255 gives Hex "FF", padded to "00000FF", cut to "0000FF", then
    ''' reordered to "#FF0000". The padding ensures at least six digits, and Right keeps only the
    ''' low 24 bits, so any higher bits are dropped.
    ''' </summary>
    Public Function ColorToHTML(ByVal color As Long) As String
        Dim Str As String = ("00000" + Hex(color))
        Str = Microsoft.VisualBasic.Right(Str, 6)
        Return "#" & Microsoft.VisualBasic.Right(Str, 2) & Mid(Str, 3, 2) & Microsoft.VisualBasic.Left(Str, 2)
    End Function

    ''' <summary>
    ''' Reads the string returned by Get_Setting for Section, Key1 and format frmt, splits it on
    ''' semicolons and matches each entry by the first keyword it contains, in the order ALIGN,
    ''' FAMILY, SIZE, WEIGHT, DECORATION, STYLE, COLOR. An entry counts only if it also has a colon;
    ''' entries without one, or without a keyword, are ignored. If several entries match the same
    ''' keyword, the last one wins.
    ''' </summary>
    Private Sub SetFont(ByVal Section As String, ByVal Key1 As String, frmt As Integer)
        Dim arrColor(1) As String
        Dim fValues, Values() As String
        Dim cnt As Integer
        ' The seven fields are cleared first, so a property missing from the stored string reads
        ' as empty instead of keeping the value from an earlier call.
        fAlgn = ""
        fname = ""
        fsize = ""
        fbold = ""
        fUlin = ""
        fItal = ""
        fColr = ""
        fValues = Get_Setting(Section, Key1, "", 1, frmt, 0, 0, 0)
        Values = fValues.Split(";")
        For cnt = 0 To Values.Length - 1
            ' Because of the ElseIf order, an entry containing two keywords is assigned only to
            ' the first one tested. For example, an entry containing both SIZE and COLOR is stored
            ' only as the size.
            If Values(cnt).ToUpper.Contains("ALIGN") = True And Values(cnt).ToUpper.Contains(":") = True Then
                ' Only the text between the first and second colon is kept, so a value that itself
                ' contains a colon is cut short.
                arrColor = Values(cnt).Split(":")
                fAlgn = arrColor(1).Trim.ToUpper
            ElseIf Values(cnt).ToUpper.Contains("FAMILY") = True And Values(cnt).ToUpper.Contains(":") = True Then
                arrColor = Values(cnt).Split(":")
                ' The family name keeps its case; only the alignment and size values are
                ' upper-cased.
                fname = arrColor(1).Trim
            ElseIf Values(cnt).ToUpper.Contains("SIZE") = True And Values(cnt).ToUpper.Contains(":") = True Then
                arrColor = Values(cnt).Split(":")
                ' An entry such as "font-size: 10pt" gives " 10pt", which is trimmed, upper-cased
                ' to "10PT" and stripped of PT, leaving "10".
                fsize = Replace(arrColor(1).Trim.ToUpper, "PT", "")
            ElseIf Values(cnt).ToUpper.Contains("WEIGHT") = True And Values(cnt).ToUpper.Contains(":") = True Then
                arrColor = Values(cnt).Split(":")
                fbold = arrColor(1).Trim
            ElseIf Values(cnt).ToUpper.Contains("DECORATION") = True And Values(cnt).ToUpper.Contains(":") = True Then
                arrColor = Values(cnt).Split(":")
                fUlin = arrColor(1).Trim
            ElseIf Values(cnt).ToUpper.Contains("STYLE") = True And Values(cnt).ToUpper.Contains(":") = True Then
                arrColor = Values(cnt).Split(":")
                fItal = arrColor(1).Trim
            ElseIf Values(cnt).ToUpper.Contains("COLOR") = True And Values(cnt).ToUpper.Contains(":") = True Then
                arrColor = Values(cnt).Split(":")
                fColr = arrColor(1).Trim
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs for each of the three radio buttons, both when one becomes checked and when another is
    ''' unchecked. The enabled state depends on rdbNo alone, so the upload message check box is
    ''' disabled exactly while rdbNo is checked.
    ''' </summary>
    Private Sub rdb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbAsk.CheckedChanged, rdbAutomatic.CheckedChanged, rdbNo.CheckedChanged
        If rdbNo.Checked = True Then
            chkUploadMessage.Enabled = False
        Else
            chkUploadMessage.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Resets the lab name row to fixed defaults: DefaultFontName at 15 point, bold, black and
    ''' centred.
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

    ''' <summary>
    ''' Address defaults: 8.25 point, no styles, black and centred, the same values the phone row
    ''' uses.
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

    Private Sub btnDPhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDPhone.Click
        txtNPhone.Text = DefaultFontName
        txtSPhone.Text = "8.25"
        chkBPhone.Checked = False
        chkUPhone.Checked = False
        chkIPhone.Checked = False
        txtCPhone.BackColor = Color.Black
        cmbAPhone.SelectedItem = "Center"
    End Sub

    ''' <summary>
    ''' Profile name defaults: 12 point, bold and centred.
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

    ''' <summary>
    ''' Group name defaults: 11.25 point, bold and left-aligned.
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

    ''' <summary>
    ''' Subgroup name defaults: 9.75 point, bold and underlined, left-aligned; the test heading row
    ''' uses the same values.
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

    Private Sub btnDTestHeading_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDTestHeading.Click
        txtNTestHeading.Text = DefaultFontName
        txtSTestHeading.Text = "9.75"
        chkBTestHeading.Checked = True
        chkUTestHeading.Checked = True
        chkITestHeading.Checked = False
        txtCTestHeading.BackColor = Color.Black
        cmbATestHeading.SelectedItem = "Left"
    End Sub

    ''' <summary>
    ''' Test name defaults: 9.75 point, no styles and left-aligned.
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

    ''' <summary>
    ''' Runs on clicks of btnDTestResultDiference and resets the abnormal value row to 11.25 point,
    ''' bold and underlined, left-aligned.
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

    ''' <summary>
    ''' These numbers become text by implicit conversion under the current culture, so 6.25 appears
    ''' as "6,25" where a comma is the decimal separator.
    ''' </summary>
    Private Sub btnDPageMargin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDPageMargin.Click
        txtHeight.Text = 6.25
        txtTop.Text = 1.4
        txtLeft.Text = 1.4
        txtWidth.Text = 9.4
    End Sub

    ''' <summary>
    ''' Fills a new PageSettings and the four margin boxes from the saved page string, shows
    ''' dlgPageSetup and, on OK, saves a rebuilt string. The string holds "Key|Value" pairs joined
    ''' by colons, such as "Top|140:Left|100:Right|100:Bottom|100:Size|n:Orientation|Portrait".
    ''' Margins are in hundredths of an inch, the unit PageSettings.Margins uses.
    ''' </summary>
    Private Sub btnPageSetup_Click(sender As Object, e As EventArgs) Handles btnPageSetup.Click
        ' A pair without "|" makes every read of arrSettings(1) throw; On Error Resume Next skips
        ' those statements, so that key keeps the value it has in the new PageSettings.
        On Error Resume Next
        Dim PageSettings As New Printing.PageSettings
        Dim PaperSize As Printing.PaperSize = New Printing.PaperSize
        Dim arrReportSetting() As String
        Dim arrSettings() As String
        Dim cnt As Integer
        ' PageSetting is declared outside this method, so the loaded text stays in it until the OK
        ' branch replaces it.
        PageSetting = Get_Setting("TestReport", "PageSetting", "", 1, Fmt, 0, 0, 0)
        arrReportSetting = PageSetting.Split(":")
        For cnt = 0 To arrReportSetting.Length - 1
            arrSettings = arrReportSetting(cnt).Split("|")
            ' Keys are compared case-sensitively, and keys that match no case are passed over by
            ' both Select blocks.
            Select Case arrSettings(0)
                Case "Top"
                    PageSettings.Margins.Top = arrSettings(1)
                Case "Left"
                    PageSettings.Margins.Left = arrSettings(1)
                Case "Right"
                    PageSettings.Margins.Right = arrSettings(1)
                Case "Bottom"
                    PageSettings.Margins.Bottom = arrSettings(1)
                Case "Size"
                    ' The paper size goes through PrintDocument1's default page settings before it
                    ' is copied into PageSettings.
                    PaperSize.RawKind = arrSettings(1)
                    PrintDocument1.DefaultPageSettings.PaperSize = PaperSize
                    PageSettings.PaperSize = PrintDocument1.DefaultPageSettings.PaperSize
                Case "Orientation"
                    ' Any value other than "Landscape" sets portrait.
                    If arrSettings(1) = "Landscape" Then PageSettings.Landscape = True Else PageSettings.Landscape = False
            End Select

            Select Case arrSettings(0)
                Case "Top"
                    ' Shows the margin in inches: "Top|140" gives 140 / 100 = 1.4.
                    txtTopMargin.Text = Val(arrSettings(1)) / 100
                Case "Left"
                    txtLeftMargin.Text = Val(arrSettings(1)) / 100
                Case "Right"
                    txtRightMargin.Text = Val(arrSettings(1)) / 100
                Case "Bottom"
                    txtBottomMargin.Text = Val(arrSettings(1)) / 100
            End Select
        Next
        dlgPageSetup.PageSettings = PageSettings
        If dlgPageSetup.ShowDialog = DialogResult.OK Then
            PageSetting = ""
            ' For the two ShortName values tested here, the margins come from the four text boxes,
            ' scaled by 100 (0.5 becomes 50). For every other value they come from the margins
            ' picked in the dialog.
            If UCase(ShortName) = "IXSAVIK" Or UCase(ShortName) = "BRIROLIN" Then
                PageSetting &= "Top|" & Val(txtTopMargin.Text.Trim) * 100
                PageSetting &= ":Left|" & Val(txtLeftMargin.Text.Trim) * 100
                PageSetting &= ":Right|" & Val(txtRightMargin.Text.Trim) * 100
                PageSetting &= ":Bottom|" & Val(txtBottomMargin.Text.Trim) * 100
            Else
                PageSetting &= "Top|" & dlgPageSetup.PageSettings.Margins.Top
                PageSetting &= ":Left|" & dlgPageSetup.PageSettings.Margins.Left
                PageSetting &= ":Right|" & dlgPageSetup.PageSettings.Margins.Right
                PageSetting &= ":Bottom|" & dlgPageSetup.PageSettings.Margins.Bottom
            End If
            ' Paper size and orientation come from the dialog in both branches.
            PageSetting &= ":Size|" & dlgPageSetup.PageSettings.PaperSize.RawKind
            If dlgPageSetup.PageSettings.Landscape = True Then PageSetting &= ":Orientation|Landscape" Else PageSetting &= ":Orientation|Portrait"
            ' The format number is Val of cmbReportFormat.Text: "2 Page" gives 2 and an empty box
            ' gives 0. The load above used Fmt instead.
            Set_Setting("TestReport", "PageSetting", PageSetting, 1, CInt(Val(cmbReportFormat.Text)), 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Sets ReportFormat to 1 whichever item is chosen, shows the page setup button and hides the
    ''' margin panel.
    ''' </summary>
    Private Sub cmbformat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFormat.SelectedIndexChanged
        ReportFormat = 1
        btnPageSetup.Visible = True
        pnlMargin.Visible = False
    End Sub

    Private Sub tbrBold_Click(sender As Object, e As EventArgs) Handles tbrBold.Click
        ' Toggle the bold style for the current selection.
        If Not (Rtb Is Nothing) Then
            Dim Font As Font
            Dim newFontStyle As FontStyle
            ' SelectionFont is Nothing when the selection spans more than one font, so the toggle
            ' does nothing on a mixed selection.
            If Not (Rtb.SelectionFont Is Nothing) Then
                Font = Rtb.SelectionFont
                If Rtb.SelectionFont.Bold Then
                    ' Only the bold bit changes, so underline and italic on the selection are
                    ' kept by this toggle.
                    newFontStyle = Font.Style And Not FontStyle.Bold
                Else
                    newFontStyle = Font.Style Or FontStyle.Bold
                End If
                ' Family and size are copied from the selection's current font, so only the style
                ' changes.
                Rtb.SelectionFont = New Font(Font.FontFamily, Font.Size, newFontStyle)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Covers the seven header boxes and the five footer boxes. This handler only sets Rtb, so
    ''' tbrBold_Click acts on whichever of these boxes last had focus.
    ''' </summary>
    Private Sub rtb_GotFocus(sender As Object, e As EventArgs) Handles rtbHeader6.GotFocus, rtbHeader5.GotFocus, rtbHeader4.GotFocus, rtbHeader3.GotFocus, rtbHeader2.GotFocus, rtbHeader1.GotFocus, rtbFooter5.GotFocus, rtbFooter4.GotFocus, rtbFooter3.GotFocus, rtbFooter2.GotFocus, rtbFooter1.GotFocus, rtbHeader7.GotFocus
        Rtb = sender
    End Sub

End Class
