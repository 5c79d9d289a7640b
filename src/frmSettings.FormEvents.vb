' Drives the settings form's lifecycle. Load records the starting size and fills the paper-size,
' serial-port and printer lists. Shown sets combo defaults, loads report formats from MstRegistry
' and selects an option based on the form's Tag. Resize rescales every child control, relying on
' CW and CH holding the size from the previous pass.
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
   
    Private Sub frmSettings_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Skipping the minimized state stops controls being scaled toward the minimized size and
        ' that size being stored.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' For example, CW 400 and width 500 give 0.25, so a 100-wide control grows to 125 and a
        ' Left of 40 moves to 50.
        Dim xRatio As Double = (Me.Width - CW) / CW

        Dim yRatio As Double = (Me.Height - CH) / CH
        Dim ctl As System.Windows.Forms.Control

        For Each ctl In Me.Controls
            ctl.Width += CInt(ctl.Width * xRatio)

            ctl.Height += CInt(ctl.Height * yRatio)

            ctl.Left += CInt(ctl.Left * xRatio)

            ctl.Top += CInt(ctl.Top * yRatio)

        Next

        ' Storing the new size makes the next resize scale by the change since this one, not since
        ' load.
        CW = Me.Width
        CH = Me.Height

    End Sub
   
    Private Sub frmSettings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim sPrinter As String
        IW = Me.Width
        IH = Me.Height
        ComboPaperSize.Items.Clear()
        ComboPaperSize.Items.Add("Existing Paper Size")
        ComboPaperSize.Items.Add("Custom Paper Size")
        ComboPaperSize.Text = "Select Paper Size"
        ' The margin button is shown only for these two ShortName values, compared
        ' case-insensitively.
        If UCase(ShortName) = "IXSAVIK" OrElse UCase(ShortName) = "BRIROLIN" Then
            btnMargin.Visible = True
        Else
            btnMargin.Visible = False
        End If
        myPort = IO.Ports.SerialPort.GetPortNames()
        ' When no ports exist, UBound returns -1 and the loop adds nothing to the three port
        ' combos.
        For i = 0 To UBound(myPort)
            cmbPort.Items.Add(myPort(i))
            cmbSendPort.Items.Add(myPort(i))
            cmbReadPort.Items.Add(myPort(i))
        Next

        cmbPrinter.Items.Add("Default")
        For Each sPrinter In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            cmbPrinter.Items.Add(sPrinter)
        Next
        ' Index 0 is always "Default", because it is added before the installed printers.
        cmbPrinter.SelectedIndex = 0

    End Sub

    Private Sub frmSettings_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        cmbOption.DropDownStyle = ComboBoxStyle.DropDownList
        cmbOption.AllowDrop = True
        cmbBillFmt.SelectedIndex = 0
        cmbOption.SelectedIndex = -1
        cmbFormat.SelectedIndex = 0
        cmbBoxLine.SelectedIndex = 0

        rd = ExecuteReader("Select Distinct ReportFormat from MstRegistry where [Section] = 'TestReport' And ReportFormat>0")
        cmbReportFormat.Items.Clear()
        While rd.Read
            cmbReportFormat.Items.Add(rd("ReportFormat"))
        End While
        If cmbReportFormat.Items.Count = 0 Then cmbReportFormat.Items.Add("1")
        cmbReportFormat.Text = Get_Setting("TestReport", "SetAsDefault", "", 1, 0, 0, 0, 0)
        If cmbReportFormat.Text = "" Then cmbReportFormat.Text = "1"

        cmbBillFormat.Items.Clear()
        ' cmbBillFormat gets the numbers 1 to N, one for each entry in cmbBillFmt.
        For i = 1 To cmbBillFmt.Items.Count
            cmbBillFormat.Items.Add(i)
        Next
        FormLoaded = True
        Select Case Me.Tag
            Case "A"
                cmbOption.SelectedItem = "Application"
            Case "P"
                cmbOption.SelectedItem = "Test Report"
            Case "B"
                cmbOption.SelectedItem = "Patient Bill"
        End Select

    End Sub

End Class
