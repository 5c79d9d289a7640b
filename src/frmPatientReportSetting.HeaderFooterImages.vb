' Provides the editing tools of the report settings form: font, color, italic and underline for
' the Rtb selection, a digits-only report format number, deletion of a format's TestReport
' settings, page margins, and header and footer images. Settings pass through Get_Setting and
' Set_Setting, keyed by section, key and a report format number; loads use Fmt, while saves and
' deletes use the number in cmbReportFormat. A header or footer load button reads the stored bytes
' and position into picImageH01 or picImageF01 and sets btnInsertImage.Tag to H or F; Insert,
' Remove and Save then act on the picture that tag names. Both pictures share the drag state
' (MoveMode, txtptX, txtptY) and one frame panel, pnlI, which the mouse handlers keep around
' whichever picture is being used.
Option Strict Off
Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing.Bitmap
Imports System.Drawing.Printing

Partial Public Class frmPatientReportSetting
    Inherits System.Windows.Forms.Form

    Private Sub tbrFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrFont.Click
        ' Does nothing until Rtb is set. When SelectionFont is Nothing, the dialog is reset to its
        ' default font. Only an OK result writes the chosen font back to the selection.
        If Rtb IsNot Nothing Then
            If Rtb.SelectionFont IsNot Nothing Then
                dlgFont.Font = Rtb.SelectionFont
            Else
                dlgFont.Font = Nothing
            End If
            dlgFont.ShowApply = True
            If dlgFont.ShowDialog = Windows.Forms.DialogResult.OK Then
                Rtb.SelectionFont = dlgFont.Font
            End If
        End If
    End Sub

    Private Sub tbrColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrColor.Click
        If Rtb IsNot Nothing Then
            ' The dialog starts from the box's ForeColor. The chosen color is applied only to the
            ' current selection, and a cancelled dialog leaves it unchanged.
            dlgColor.Color = Rtb.ForeColor
            If dlgColor.ShowDialog = Windows.Forms.DialogResult.OK Then
                Rtb.SelectionColor = dlgColor.Color
            End If
        End If
    End Sub

    Private Sub tbrItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrItalic.Click
        If Rtb IsNot Nothing Then
            If Rtb.SelectionFont IsNot Nothing Then
                ' A new Font is built because a Font's style cannot be changed in place. A
                ' selection with no single font (SelectionFont is Nothing) is left as it is.
                Dim CurrentFont As Font = Rtb.SelectionFont
                Dim NewFontStyle As FontStyle
                ' Only the italic flag is toggled, so other styles on the selection, such
                ' as bold, are kept.
                If Rtb.SelectionFont.Italic Then
                    ' Example: Bold|Italic And Not Italic gives Bold.
                    NewFontStyle = CurrentFont.Style And Not FontStyle.Italic
                Else
                    NewFontStyle = CurrentFont.Style Or FontStyle.Italic
                End If
                Rtb.SelectionFont = New Font(CurrentFont.FontFamily, CurrentFont.Size, NewFontStyle)
            End If
        End If
    End Sub

    Private Sub tbrUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrUnderline.Click
        If Rtb IsNot Nothing Then
            If Rtb.SelectionFont IsNot Nothing Then
                Dim CurrentFont As Font = Rtb.SelectionFont
                Dim NewFontStyle As FontStyle
                ' Works like the italic toggle: Bold|Underline becomes Bold, and Bold becomes
                ' Bold|Underline.
                If Rtb.SelectionFont.Underline Then
                    NewFontStyle = CurrentFont.Style And Not FontStyle.Underline
                Else
                    NewFontStyle = CurrentFont.Style Or FontStyle.Underline
                End If
                Rtb.SelectionFont = New Font(CurrentFont.FontFamily, CurrentFont.Size, NewFontStyle)
            End If
        End If
    End Sub
    Private Sub cmbREPORTformat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbReportFormat.KeyPress
        ' Backspace (8) and return (13) are let through. Any other key outside the digit codes 48
        ' to 57 is marked handled, so it never reaches the combo text.
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) = 13 Then Exit Sub 'backspace or return
        If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.Handled = True
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Removes every TestReport row stored for the format number in the combo. Val reads
        ' leading digits, so "12" deletes format 12 and an empty box gives 0. PatientReport image
        ' rows are not touched by this statement.
        If MsgBox("Are You Sure ! ! !  Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ExecuteNonQuery("Delete From MstRegistry Where [Section]='TestReport' And ReportFormat = " & Val(cmbReportFormat.Text))
            ' After the delete, the combo is set back to format 1.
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
        ' The fixed point places the margin panel over the form at the same spot every time it
        ' opens.
        pnlPageMargin.Location = New Point(152, 393)

        ' A failing statement, such as an entry with no "|" whose index 1 is missing, is skipped,
        ' and the loop carries on with the next entry.
        On Error Resume Next
        'Show the configured report settings for testReport
        Dim TopM As String
        TopM = Get_Setting("TestReport", "PageSetting", "", 1, Fmt, 0, 0, 0)
        Dim arrMargin() As String
        ' Entries are parsed from the form-level PageSetting string, shaped as Name|value pairs
        ' joined by colons. Example: "Top|50:Left|75" fills the top box with 0.5 and the left box
        ' with 0.75. Names other than the four margins, such as Size, are ignored here.
        arrMargin = PageSetting.Split(":")
        Dim i As Integer
        For i = 0 To arrMargin.Length - 1
            Dim arrMargin2() As String
            arrMargin2 = arrMargin(i).Split("|")
            Select Case arrMargin2(0)
                Case "Top"
                    txtTopMargin.Text = Val(arrMargin2(1)) / 100
                Case "Left"
                    txtLeftMargin.Text = Val(arrMargin2(1)) / 100
                Case "Right"
                    txtRightMargin.Text = Val(arrMargin2(1)) / 100
                Case "Bottom"
                    txtBottomMargin.Text = Val(arrMargin2(1)) / 100
            End Select
        Next i

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        PageSetting = ""

        If UCase(ShortName) = "IXSAVIK" OrElse UCase(ShortName) = "BRIROLIN" Then
            ' Margins are written back multiplied by 100, so 0.5 typed in the box is stored as 50.
            ' Only the two short names that are shown the Margin button get margin entries; for any
            ' other name the string starts empty.
            PageSetting = PageSetting & "Top|" & Val(txtTopMargin.Text.Trim) * 100
            ' Example: boxes of 0.5, 0.75, 0.5 and 1 give "Top|50:Left|75:Right|50:Bottom|100".
            PageSetting = PageSetting & ":Left|" & Val(txtLeftMargin.Text.Trim) * 100
            PageSetting = PageSetting & ":Right|" & Val(txtRightMargin.Text.Trim) * 100
            PageSetting = PageSetting & ":Bottom|" & Val(txtBottomMargin.Text.Trim) * 100
        End If

        ' From here on, errors are skipped statement by statement, so the panel is still hidden at
        ' the end even if the read or save fails.
        On Error Resume Next
        'Save report page setting
        Dim PS As New System.Drawing.Printing.PageSettings
        Dim PageSett As String
        ' The stored setting of the format being saved is read again so that its Size and
        ' Orientation entries are kept; a new format with none yet takes those of the format shown
        ' (Fmt). Without this, saving margins would drop them. A SizeHeight entry is written back
        ' under the name Size.
        PageSett = Get_Setting("TestReport", "PageSetting", Get_Setting("TestReport", "PageSetting", "", 1, Fmt, 0, 0, 0), 1, CInt(Val(cmbReportFormat.Text)), 0, 0, 0)
        Dim arrMargin() As String
        arrMargin = PageSett.Split(":")
        Dim i As Integer
        ' Example: with margins "Top|50" and a stored "Size|A4:Orientation|1", the saved string is
        ' "Top|50:Size|A4:Orientation|1". Without margins it starts with a colon. The parse loops
        ' split that into an empty first entry, which matches no case.
        For i = 0 To arrMargin.Length - 1
            Dim arrMargin2() As String
            arrMargin2 = arrMargin(i).Split("|")
            Select Case arrMargin2(0)
                Case "SizeHeight"
                    PageSetting = PageSetting & ":Size|" & arrMargin2(1)
                Case "Size"
                    PageSetting = PageSetting & ":Size|" & arrMargin2(1)
                Case "Orientation"
                    PageSetting = PageSetting & ":Orientation|" & arrMargin2(1)
            End Select
        Next i
        ' Saved under the number in cmbReportFormat, the format read above.
        Set_Setting("TestReport", "PageSetting", PageSetting, 1, CInt(Val(cmbReportFormat.Text)), 0, 0)
        pnlPageMargin.Visible = False

    End Sub

    Private Sub btnImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImage.Click
    End Sub

    Private Sub btnImageClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageClose.Click
        pnlImage.Hide()
    End Sub

    ''' <summary>
    ''' Loads what is stored for Fmt, the format shown, not the number typed in the combo.
    ''' </summary>
    Private Sub btnInsertHeaderImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHeaderImage.Click
        Dim byt As Byte()
        byt = Nothing
        sql = "select Image From MstRegistry Where [Section]='PatientReport' and Key1='ImageH01' And Host ='-\NoHost/-' and ReportFormat=" & Fmt
        rd = ExecuteReader(sql)
        ' No row, a Null column or zero bytes all leave the picture box empty.
        If rd.Read Then
            If IsDBNull(rd.Item("Image")) Then
            Else
                byt = rd.Item("Image")
            End If
        End If
        rd.Close()
        If byt IsNot Nothing AndAlso byt.Length > 0 Then
            ' The MemoryStream is left open because the Bitmap reads its data from that stream for
            ' as long as the image is used.
            Dim ms As New MemoryStream(byt)
            Dim img As New Bitmap(ms)
            picImageH01.Image = CType(img, Image)
        Else
            picImageH01.Image = Nothing
        End If
        ' The position is stored as "Top|Left|Height|Width". Example: "10|20|80|300" sets Top 10,
        ' Left 20, Height 80, Width 300. With fewer than four parts, the picture keeps its current
        ' place and size.
        Dim ImageH01 As String = Get_Setting("PatientReport", "ImageH01", "", 1, Fmt, 0, 0, 0)
        Dim arr() As String = ImageH01.Split("|")
        If arr.Length > 3 Then
            picImageH01.Top = Val(arr(0))
            picImageH01.Left = Val(arr(1))
            picImageH01.Height = Val(arr(2))
            picImageH01.Width = Val(arr(3))
        End If
        ' The tag records which picture the shared Insert, Remove and Save buttons act on. The
        ' footer picture is hidden so that only the header is edited.
        btnInsertImage.Tag = "H"
        picImageF01.Visible = False
        picImageH01.Visible = True
        pnlImage.Show()
        pnlImage.Width = pnlTestReport.Width
        ' The image panel takes the report panel's width and sits 4 pixels left of it, at a fixed
        ' height of 80.
        pnlImage.Location = New Point(pnlTestReport.Left - 4, 80)
        pnlImage.BringToFront()
    End Sub


    Private Sub picImageH01_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles picImageH01.LocationChanged
        ' pnlI is the frame drawn around the picture: 2 pixels out on each side, and 4 pixels
        ' wider and taller. Example: a picture at (50,30) sized 100x40 gets a frame at (48,28)
        ' sized 104x44.
        pnlI.Location = New Point(picImageH01.Location.X - 2, picImageH01.Location.Y - 2)
    End Sub

    Private Sub picImageF01_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles picImageF01.LocationChanged
        pnlI.Location = New Point(picImageF01.Location.X - 2, picImageF01.Location.Y - 2)
    End Sub

    Private Sub txth01_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picImageH01.MouseLeave
        ' Leaving the picture resets the cursor and hides the frame. The second border assignment
        ' is late-bound on sender, which Option Strict Off allows.
        Cursor = Cursors.Default
        picImageH01.BorderStyle = BorderStyle.None
        sender.BORDERSTYLE = BorderStyle.None
        pnlI.Visible = False
    End Sub

    Private Sub txtF01_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picImageF01.MouseLeave
        ' Does the same for the footer picture as the header MouseLeave handler.
        Cursor = Cursors.Default
        picImageF01.BorderStyle = BorderStyle.None
        sender.BORDERSTYLE = BorderStyle.None
        pnlI.Visible = False
    End Sub

    Private Sub txtH01_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picImageH01.MouseDown
        ' MoveMode is set before the button test, so any button starts the drag state. The picture
        ' and grab point are recorded only for the left button.
        MoveMode = True
        If (e.Button = Windows.Forms.MouseButtons.Left) Then
            txtH01 = CType(sender, PictureBox)
            ' The grab point is kept in the picture's own coordinates, so later moves can be
            ' measured from it.
            txtptX = e.X
            txtptY = e.Y
            ' Pressing within the last 10 pixels of the right or bottom edge selects resize (Cross
            ' cursor); anywhere else selects move (IBeam). The second test runs last and checks
            ' both edges.
            If (e.X >= txtH01.Width - 10) Then
                txtH01.Cursor = Cursors.Cross
            Else
                txtH01.Cursor = Cursors.IBeam
            End If

            If (e.X >= txtH01.Width - 10) OrElse (e.Y >= txtH01.Height - 10) Then
                txtH01.Cursor = Cursors.Cross
            Else
                txtH01.Cursor = Cursors.IBeam
            End If
        End If

    End Sub

    Private Sub txtF01_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picImageF01.MouseDown
        ' Does the same for the footer picture as the header MouseDown handler, with txtF01 as the
        ' picture being dragged.
        MoveMode = True
        If (e.Button = Windows.Forms.MouseButtons.Left) Then
            txtF01 = CType(sender, PictureBox)
            txtptX = e.X
            txtptY = e.Y
            If (e.X >= txtF01.Width - 10) Then
                txtF01.Cursor = Cursors.Cross
            Else
                txtF01.Cursor = Cursors.IBeam
            End If

            If (e.X >= txtF01.Width - 10) OrElse (e.Y >= txtF01.Height - 10) Then
                txtF01.Cursor = Cursors.Cross
            Else
                txtF01.Cursor = Cursors.IBeam
            End If
        End If
    End Sub

    Private Sub txtH01_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picImageH01.MouseMove
        ' Any pointer movement over a picture that has an image shows the frame around it, whether
        ' or not a drag is under way.
        If picImageH01.Image IsNot Nothing Then
            pnlI.Width = picImageH01.Width + 4
            pnlI.Height = picImageH01.Height + 4
            pnlI.Location = New Point(picImageH01.Location.X - 2, picImageH01.Location.Y - 2)
            pnlI.Visible = True
        End If

        If (MoveMode) Then
            ' The cursor chosen on MouseDown acts as the mode flag: Cross resizes and IBeam moves.
            If (txtH01.Cursor = Cursors.Cross) Then
                ' e.X and e.Y are relative to the picture, so this puts its bottom-right corner
                ' under the pointer. Example: a pointer at (120,60) makes it 120x60.
                txtH01.Width = e.X
                txtH01.Height = e.Y
            Else
                ' The picture shifts by the pointer's distance from the grab point, so that point
                ' stays under the pointer. Example: grab at (10,5) and pointer at (14,5) moves it
                ' 4 pixels right.
                txtH01.Location = New Point(txtH01.Location.X + e.X - txtptX, txtH01.Location.Y + e.Y - txtptY)
                Me.Refresh()

            End If
        End If
    End Sub

    Private Sub txtF01_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picImageF01.MouseMove
        ' Does the same for the footer picture as the header MouseMove handler.
        If picImageF01.Image IsNot Nothing Then
            pnlI.Width = picImageF01.Width + 4
            pnlI.Height = picImageF01.Height + 4
            pnlI.Location = New Point(picImageF01.Location.X - 2, picImageF01.Location.Y - 2)
            pnlI.Visible = True
        End If

        If (MoveMode) Then
            If (txtF01.Cursor = Cursors.Cross) Then
                txtF01.Width = e.X
                txtF01.Height = e.Y
            Else
                txtF01.Location = New Point(txtF01.Location.X + e.X - txtptX, txtF01.Location.Y + e.Y - txtptY)
                Me.Refresh()
            End If
        End If
    End Sub

    Private Sub txtH01_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picImageH01.MouseUp
        txtH01 = CType(sender, PictureBox)
        ' Ends the drag. A Cross cursor is set back to IBeam, so the next press chooses between
        ' move and resize afresh.
        If (txtH01.Cursor = Cursors.Cross) Then
            txtH01.Cursor = Cursors.IBeam
        End If
        MoveMode = False
    End Sub

    Private Sub txtF01_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picImageF01.MouseUp
        txtF01 = CType(sender, PictureBox)
        If (txtF01.Cursor = Cursors.Cross) Then
            txtF01.Cursor = Cursors.IBeam
        End If
        ' Ends the footer drag in the same way as the header MouseUp handler.
        MoveMode = False
    End Sub

    Private Sub picImageH01_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles picImageH01.Resize
        ' Keeps the frame 4 pixels larger than the picture after any size change, including one
        ' made by the resize drag.
        pnlI.Width = picImageH01.Width + 4
        pnlI.Height = picImageH01.Height + 4
    End Sub

    Private Sub picImageF01_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles picImageF01.Resize
        pnlI.Width = picImageF01.Width + 4
        pnlI.Height = picImageF01.Height + 4
    End Sub


    Private Sub btnImageSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageSave.Click
        ' The tag set by the last header or footer load decides what is saved. If neither was
        ' loaded, nothing is written, but the confirmation below still appears.
        If btnInsertImage.Tag = "H" Then
            ' The position is saved in the same Top|Left|Height|Width order that the load button
            ' parses. Example: "10|20|80|300".
            Dim ImageH01 As String = picImageH01.Top & "|" & picImageH01.Left & "|" & picImageH01.Height & "|" & picImageH01.Width
            Set_Setting("PatientReport", "ImageH01", ImageH01, 1, CInt(Val(cmbReportFormat.Text)), 0, 0)
            Dim dbCmd As New OleDbCommand
            Dim ms As New MemoryStream
            Dim byt As Byte()
            Dim Pict As String
            If Not IsNothing(picImageH01.Image) Then
                ' The picture is stored as PNG, whatever format the file had, so the bytes can be
                ' read back into a Bitmap on the next load.
                picImageH01.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                byt = ms.ToArray()
                ms.Read(byt, 0, ms.Length)
                Pict = "?"
                ms.Close()
            Else
                byt = Nothing
                Pict = "NULL"
            End If
            Dim CN As OleDbConnection
            CN = New OleDbConnection
            CN.ConnectionString = OledbConnectionString
            ' A connection is opened for this single statement and closed once it has run.
            CN.Open()
            If byt Is Nothing Then
                ' This is an Update only, so it changes only an existing row. The WHERE uses the
                ' combo's number, the same one the position above is saved under.
                dbCmd.CommandText = "Update MstRegistry set [Image] = Null Where [Section]='PatientReport' and Key1='ImageH01' And Host ='-\NoHost/-' and ReportFormat=" & CInt(Val(cmbReportFormat.Text))
            Else
                dbCmd.CommandText = "Update MstRegistry set [Image]=@ImageH  Where [Section]='PatientReport' and Key1='ImageH01' And Host ='-\NoHost/-' and ReportFormat=" & CInt(Val(cmbReportFormat.Text))
                ' OleDb binds parameters by position, so this single value fills the one
                ' placeholder in the statement.
                dbCmd.Parameters.Add("@ImageH", OleDbType.LongVarBinary).Value = byt
            End If
            dbCmd.Connection = CN
            dbCmd.ExecuteNonQuery()
            CN.Close()
        End If
        If btnInsertImage.Tag = "F" Then
            ' Saves the footer position and picture under Key1 ImageF01, in the same way as the
            ' header.
            Dim ImageF01 As String = picImageF01.Top & "|" & picImageF01.Left & "|" & picImageF01.Height & "|" & picImageF01.Width
            Set_Setting("PatientReport", "ImageF01", ImageF01, 1, CInt(Val(cmbReportFormat.Text)), 0, 0)
            Dim dbCmd As New OleDbCommand
            Dim ms As New MemoryStream
            Dim byt As Byte()
            Dim Pict As String
            If Not IsNothing(picImageF01.Image) Then
                picImageF01.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                byt = ms.ToArray()
                ms.Read(byt, 0, ms.Length)
                Pict = "?"
                ms.Close()
            Else
                byt = Nothing
                Pict = "NULL"
            End If
            Dim CN As OleDbConnection
            CN = New OleDbConnection
            CN.ConnectionString = OledbConnectionString
            CN.Open()
            If byt Is Nothing Then
                ' A removed footer image is written as Null, which the footer load shows as an
                ' empty picture box.
                dbCmd.CommandText = "Update MstRegistry set [Image] = Null Where [Section]='PatientReport' and Key1='ImageF01' And Host ='-\NoHost/-' and ReportFormat=" & CInt(Val(cmbReportFormat.Text))
            Else
                dbCmd.CommandText = "Update MstRegistry set [Image]=@ImageF  Where [Section]='PatientReport' and Key1='ImageF01' And Host ='-\NoHost/-' and ReportFormat=" & CInt(Val(cmbReportFormat.Text))
                dbCmd.Parameters.Add("@ImageF", OleDbType.LongVarBinary).Value = byt
            End If
            dbCmd.Connection = CN
            dbCmd.ExecuteNonQuery()
            CN.Close()
        End If
        MsgBox("Image Saved . . .")

    End Sub

    Private Sub btnRemoveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveImage.Click
        ' Only the on-screen picture is cleared. The stored image stays until Save writes Null
        ' over it.
        If btnInsertImage.Tag = "H" Then
            picImageH01.Image = Nothing
        ElseIf btnInsertImage.Tag = "F" Then
            picImageF01.Image = Nothing
        End If
    End Sub

    Private Sub btnInsertFooterImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFooterImage.Click
        ' Loads the footer image and position for Fmt, in the same way as the header load.
        Dim byt As Byte()
        byt = Nothing
        sql = "select Image From MstRegistry Where [Section]='PatientReport' and Key1='ImageF01' And Host ='-\NoHost/-' and ReportFormat=" & Fmt
        rd = ExecuteReader(sql)
        If rd.Read Then
            If IsDBNull(rd.Item("Image")) Then
            Else
                byt = rd.Item("Image")
            End If
        End If
        rd.Close()
        If byt IsNot Nothing AndAlso byt.Length > 0 Then
            Dim ms As New MemoryStream(byt)
            Dim img As New Bitmap(ms)
            picImageF01.Image = CType(img, Image)
        Else
            picImageF01.Image = Nothing
        End If
        Dim ImageF01 As String = Get_Setting("PatientReport", "ImageF01", "", 1, Fmt, 0, 0, 0)
        Dim arr() As String = ImageF01.Split("|")
        If arr.Length > 3 Then
            picImageF01.Top = Val(arr(0))
            picImageF01.Left = Val(arr(1))
            picImageF01.Height = Val(arr(2))
            picImageF01.Width = Val(arr(3))
        End If
        ' The tag marks the footer as the target of the shared buttons. The header picture is
        ' hidden while the footer is edited.
        btnInsertImage.Tag = "F"
        picImageF01.Visible = True
        picImageH01.Visible = False
        pnlImage.Show()
        pnlImage.Width = pnlTestReport.Width
        pnlImage.Location = New Point(pnlTestReport.Left - 4, 80)
        pnlImage.BringToFront()
    End Sub

    Private Sub btnInsertImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsertImage.Click
        ' Uses the tag set by the header or footer load button, read late-bound from sender.
        ' Cancelling the dialog leaves the picture as it was.
        If sender.tag = "H" Then
            Dim lImgPath As String = Nothing
            ofdImage.Filter = "Image files (*.jpg)|*.jpg|Image files (*.bmp)|*.bmp|All files (*.*)|*.*"
            If ofdImage.ShowDialog() = Windows.Forms.DialogResult.OK Then
                lImgPath = ofdImage.FileName
                ' The file is copied into a new Bitmap so that it is not held open.
                Dim img As Bitmap
                Using src As New Bitmap(lImgPath)
                    img = New Bitmap(src)
                End Using
                ' The old image is disposed only after the new one is in place, so the picture box
                ' is never left holding a disposed image.
                Dim oldImg As Image = picImageH01.Image
                picImageH01.Image = img
                If oldImg IsNot Nothing Then oldImg.Dispose()
                ' The frame is refitted to the picture box's current size and place.
                pnlI.Width = picImageH01.Width + 4
                pnlI.Height = picImageH01.Height + 4
                pnlI.Location = New Point(picImageH01.Location.X - 2, picImageH01.Location.Y - 2)
            End If
        End If
        If sender.tag = "F" Then
            ' Does the same for the footer picture as the header branch above.
            Dim lImgPath As String = Nothing
            ofdImage.Filter = "Image files (*.jpg)|*.jpg|Image files (*.bmp)|*.bmp|All files (*.*)|*.*"
            If ofdImage.ShowDialog() = Windows.Forms.DialogResult.OK Then
                lImgPath = ofdImage.FileName
                Dim img As Bitmap
                Using src As New Bitmap(lImgPath)
                    img = New Bitmap(src)
                End Using
                Dim oldImg As Image = picImageF01.Image
                picImageF01.Image = img
                If oldImg IsNot Nothing Then oldImg.Dispose()
                pnlI.Width = picImageF01.Width + 4
                pnlI.Height = picImageF01.Height + 4
                pnlI.Location = New Point(picImageF01.Location.X - 2, picImageF01.Location.Y - 2)
            End If
        End If
    End Sub


End Class
