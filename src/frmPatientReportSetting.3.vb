Partial Public Class frmPatientReportSetting
    Inherits System.Windows.Forms.Form

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim sglScaleX As Double
        Dim sglScaleY As Double
        Dim ctl As Control

        ' Scale factors are the relative change since the previous resize, not since load.
        ' Example: width going from 800 to 1000 gives 0.25, so a control 100 wide at left 40
        ' becomes 125 wide at left 50.
        sglScaleX = (Me.Width - CW) / CW
        sglScaleY = (Me.Height - CH) / CH
        ' Only the form's direct children are scaled; controls inside panels and group boxes keep
        ' their own size and position. Each CInt rounds, so many small resizes can drift from
        ' exact proportions.
        For Each ctl In Me.Controls
            With ctl
                .Width += CInt(ctl.Width * sglScaleX)
                .Height += CInt(ctl.Height * sglScaleY)
                .Left += CInt(ctl.Left * sglScaleX)
                .Top += CInt(ctl.Top * sglScaleY)
            End With
        Next
        ' Storing the new size makes the next resize scale only by the further change, not by the
        ' total change again.
        CW = Me.Width
        CH = Me.Height
    End Sub

    Private Sub frmPatientReportSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objP As String
        Dim count As Integer
        IW = Me.Width
        IH = Me.Height
        ' The margin button is shown only for these two client short names; UCase makes the match
        ' ignore case.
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

        ' "Default" is added first and selected, so index 0 always means the default printer, even
        ' when no printers are installed.
        Me.cmbPrinter.Items.Add("Default")
        For Each objP In Drawing.Printing.PrinterSettings.InstalledPrinters
            Me.cmbPrinter.Items.Add(objP)
        Next
        Me.cmbPrinter.SelectedIndex = 0
    End Sub
End Class
