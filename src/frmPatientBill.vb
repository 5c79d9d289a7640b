' Shows one patient's bill in a Crystal Reports viewer on a maximized form. Load adds a Close
' button to the viewer's toolbar and turns on key preview, so KeyDown can map shortcuts to viewer
' paging, printing and refresh. Shown fills one DataSet with three tables (the patient row, the
' company details and the distinct group names), binds it to the report file in the startup folder
' and hands the report to the viewer. crReport is created in Shown and disposed when the form
' closes.
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmPatientBill
    ''' <summary>
    ''' Stays Nothing until Shown runs.
    ''' </summary>
    Dim crReport As ReportDocument
    Dim ReportName As String
    ''' <summary>
    ''' Starts at 1 and is reset in Shown, where it is never left below 1.
    ''' </summary>
    Dim CrFormat As Integer = 1
    Dim LabNoSeries As String

    Private Sub frmPatientBill_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The empty Catch also covers the form closing before Shown has created the report.
            crReport.Dispose()
        Catch
        End Try
    End Sub

    Private Sub DoPrint(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim prtSet As New System.Drawing.Printing.PrinterSettings()
        Dim pgSet As New System.Drawing.Printing.PageSettings(prtSet)
        ' Copies the report's current print options into new settings, so the dialog opens with
        ' them preselected.
        crReport.PrintOptions.CopyTo(prtSet, pgSet)
        Dim pd As New PrintDialog()
        pd.PrinterSettings = prtSet
        pd.AllowSelection = False
        pd.AllowSomePages = True
        Dim PrintGood As Boolean = True
        ' OK or Cancel ends the loop. A Win32Exception whose message starts with the
        ' invalid-printer-name text leaves PrintGood True, so the dialog opens again. Any other
        ' Win32Exception is rethrown.
        Do While PrintGood
            Try
                If pd.ShowDialog = DialogResult.OK Then
                    Dim prtSet2 As System.Drawing.Printing.PrinterSettings = pd.PrinterSettings
                    crReport.PrintOptions.CopyFrom(pd.PrinterSettings, pgSet)
                    crReport.PrintOptions.PrinterName = prtSet2.PrinterName
                    crReport.PrintToPrinter(prtSet2.Copies, prtSet2.Collate, prtSet2.FromPage, prtSet2.ToPage)
                    PrintGood = False
                Else
                    PrintGood = False
                End If
            Catch ex As System.ComponentModel.Win32Exception
                If ex.Message.ToUpper.StartsWith("The printer name is invalid".ToUpper) Then
                    'Unable to print 
                Else
                    Throw
                End If
            End Try
        Loop
    End Sub

    Private Sub DoClose(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub frmPatientBill_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Alt AndAlso e.KeyCode = Keys.F4 Then
            e.Handled = True
            Me.Close()
        End If
        If e.KeyCode = Keys.PageDown Then
            e.Handled = True
            crvPatientBill.ShowNextPage()
        End If
        If e.KeyCode = Keys.PageUp Then
            e.Handled = True
            crvPatientBill.ShowPreviousPage()
        End If
        If e.Control AndAlso e.KeyCode = Keys.P Then
            e.Handled = True
            crvPatientBill.PrintReport()
        End If
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            crvPatientBill.Refresh()
        End If
        If e.Control AndAlso e.KeyCode = Keys.Home Then
            e.Handled = True
            crvPatientBill.ShowFirstPage()
        End If
        If e.Control AndAlso e.KeyCode = Keys.End Then
            e.Handled = True
            crvPatientBill.ShowLastPage()
        End If
    End Sub

    Private Sub frmPatientBill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Lets the form see keys before the focused viewer does, so KeyDown fires.
        Me.KeyPreview = True
        Me.WindowState = FormWindowState.Maximized
        ' The viewer's toolbar is found by type among its child controls, and every ToolStrip
        ' found gets its own Close button.
        For Each ctl As Control In crvPatientBill.Controls
            If TypeOf ctl Is ToolStrip Then
                Dim btnClose As New ToolStripButton
                btnClose.Text = "Close"
                CType(ctl, ToolStrip).Items.Add(btnClose)
                AddHandler btnClose.Click, AddressOf DoClose
            End If
        Next
    End Sub

    Private Sub frmPatientBill_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' IIf evaluates both Get_Setting calls. An empty setting gives 1; otherwise the string is
        ' converted to Integer on assignment. For example, "0" becomes 0, which the next line
        ' raises to 1.
        CrFormat = IIf(Get_Setting("TestReport", "SetAsDefault", "", 1, 0, 0, 0, 0) = "", 1, Get_Setting("TestReport", "SetAsDefault", "", 1, 0, 0, 0, 0))
        If CrFormat < 1 Then CrFormat = 1
        ' Val turns a non-numeric Tag into 0, so the query then filters on PatientId=0.
        sql = " Select A.PatientName,A.Address,A.Age,A.AgeType,SWITCH(A.Gender='M','Male',A.Gender='F','Female') As Gender,A.EntDate,A.CaseNo,A.PatientType,B.DoctorName,B.ReferenceType,B.Degree,C.LabName,B.OnlineDoctorId,A.PageBreak,A.Cost,A.Discount,A.DiscPer,A.PayableAmount,A.Advance,A.DueAmount From (MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId)  Left Outer Join MstLab C on A.LabId=C.LabId  Where A.PatientId=" & Val(Me.Tag)
        Dim ds As New DataSet
        AdpPatient = DataAdapter(sql)
        ' Patient, LabDetail and TestGroup are the table names the report sees once the whole
        ' DataSet is passed to SetDataSource.
        AdpPatient.Fill(ds, "Patient")
        sql = " Select CmpNme,Add1,Add2,Add2,Phone,Mobile,Email From MstCmp"
        AdpPatient = DataAdapter(sql)
        AdpPatient.Fill(ds, "LabDetail")

        ' Only "Test Profile" groups by category name. The other two branches are identical, so
        ' any other ChargeOn lists test group names.
        If ChargeOn = "Test Profile" Then
            sql = "Select Distinct B.CatagoryName As GroupName From TrnTestSub A Left Outer Join MstCatagory B On A.CatagoryId=B.CatagoryId Where A.PatientId=" & Val(Me.Tag) & " And TestId > 10"
        ElseIf ChargeOn = "Test Group" Then
            sql = "Select Distinct B.TestGroupName As GroupName From TrnTestSub A Left Outer Join MstTestGroup B On A.TestGroupId=B.TestGroupId Where A.PatientId=" & Val(Me.Tag) & " And TestId > 10"
        Else
            sql = "Select Distinct B.TestGroupName As GroupName From TrnTestSub A Left Outer Join MstTestGroup B On A.TestGroupId=B.TestGroupId Where A.PatientId=" & Val(Me.Tag) & " And TestId > 10"
        End If
        AdpPatient = DataAdapter(sql)
        AdpPatient.Fill(ds, "TestGroup")

        crReport = New CrPatientBill
        crReport.Load(Application.StartupPath & "\CrPatientBill.rpt")

        ' The single quotes make the formula a string literal. CrFormat selects which stored
        ' prefix is read.
        crReport.DataDefinition.FormulaFields.Item("LabNoSeries").Text = "'" & Get_Setting("TestReport", "PrefixLabNo", "", 1, CrFormat, 0, 0, 0) & "'"


        crReport.SetDataSource(ds)
        crvPatientBill.ReportSource = crReport
        crReport.Refresh()
        crvPatientBill.Refresh()

        ' Moves keyboard focus two controls forward once the report is displayed.
        System.Windows.Forms.SendKeys.Send("{Tab}")
        System.Windows.Forms.SendKeys.Send("{Tab}")

    End Sub
End Class
