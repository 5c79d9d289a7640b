' Builds a commission or counter-collection report for patients in a date range, optionally for
' one referring doctor, and shows it in the report viewer form. The mode comes from lblTitle.Tag,
' which must be "Commission" or "Collection" before the form is shown, because the Shown handler
' reads it to set the title and which options are visible. Clicking Show builds an SQL string in
' one of two dialects chosen by SqlData, fills a DataSet, and adjusts its Commission column row by
' row. It then describes header lines, grouping and columns to clsRDLC and passes the data and
' layout to frmRDLC.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.IO
Public Class frmComCol

    Private Total As Double

    Private dgvRow As Integer
    Dim LoadingData As Boolean = True
    ''' <summary>
    ''' KeyPreview, set in Load, sends Escape here before the focused control sees it, so Escape
    ''' closes the form from any field.
    ''' </summary>
    Private Sub frmComCol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.btnClose_Click(Me, EventArgs.Empty)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub frmDoctorReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        LoadingData = True
        ' Source for the doctor picker; only active doctors are offered, and the chosen name is
        ' what later queries match on.
        Me.grdDoctorName.DbQuery = "Select DoctorId,DoctorName From MstDoctor Where IsActive=True"
    End Sub
    Private Sub frmDoctorReport_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.grdDoctorName.TextBox1.Focus()
        ' Default range is the whole previous month. DateSerial with day 1 gives the first of the
        ' current month, and DateAdd steps back one month. On the next line, day 0 rolls back to
        ' the last day of the previous month. So a run in month M covers day 1 through the last
        ' day of M-1.
        Me.dtpFrom.Value = DateAdd("m", -1, DateSerial(Year(Date.Today), Month(Date.Today), 1))
        Me.dtpTo.Value = DateAdd("m", 0, DateSerial(Year(Date.Today), Month(Date.Today), 0))
        ' Tag selects the mode. Commission hides the due-only filter; Collection hides the
        ' percentage and the charge/profit choices, since no commission is computed.
        Select Case lblTitle.Tag
            Case "Commission"
                lblTitle.Text = "Commission Calculation"
                chkDueAmount.Visible = False
                chkPrintDueAmount.Visible = True
                chkDoctorCharge.Visible = True
            Case "Collection"
                lblTitle.Text = "Counter Collection"
                chkDueAmount.Visible = True
                chkPrintDueAmount.Visible = False
                rdbTotalCharge.Visible = False
                rdbTotalProfit.Visible = False
                txtPercentage.Visible = False
                lblPercentage.Visible = False
                chkDoctorCharge.Visible = False
        End Select
        ' Total charge is the default basis, so the percentage applies to the whole amount unless
        ' profit is chosen.
        rdbTotalCharge.Checked = True
        LoadingData = False
    End Sub

    ''' <summary>
    ''' Enter moves focus along doctor, From, To, Show, so the report can be run from the keyboard.
    ''' </summary>
    Private Sub dtpFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpFrom.KeyPress
        If e.KeyChar = Chr(13) Then
            dtpTo.Focus()
        End If
    End Sub
    Private Sub dtpTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpTo.KeyPress
        If e.KeyChar = Chr(13) Then
            btnShow.Focus()
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub grdDoctorName_TKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdDoctorName.TKeyPress
        If e.KeyChar = Chr(13) Then
            dtpFrom.Focus()
        End If
    End Sub


    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' Percentage holds the typed rate as SQL text; Str always writes a period as the decimal
        ' separator, so the number stays valid inside the query.
        Dim Percentage As String = Str(Dbl(Me.txtPercentage.Text))

        Dim Prof As String = "A.PayableAmount"
        Dim Filter As String = " Where 1=1 "
        ' With a doctor chosen, the typed percentage applies to every row. With none, each row
        ' uses its own doctor's B.Commission column. Single quotes are doubled so the name can sit
        ' inside a quoted literal.
        If Me.grdDoctorName.TextBox1.Text.Length > 0 Then
            Filter &= " And B.DoctorName = '" & Me.grdDoctorName.TextBox1.Text.Replace("'", "''") & "' "
            Percentage = Percentage
        Else
            Percentage = "B.Commission"
        End If
        If Me.chkDueAmount.Checked = True Then Filter &= " And A.DueAmount<>0 "
        ' Both date bounds are inclusive. Dates are quoted strings when SqlData is set and
        ' #-delimited otherwise.
        If SqlData Then
            Filter &= " And A.EntDate >='" & OurDateFormat(Me.dtpFrom.Value, "yyyy/MM/dd") & "' AND A.ENTDATE<='" & OurDateFormat(Me.dtpTo.Value, "yyyy/MM/dd") & "' "
        Else
            Filter &= " And A.EntDate >=#" & OurDateFormat(Me.dtpFrom.Value, "yyyy/MM/dd") & "# AND A.ENTDATE<=#" & OurDateFormat(Me.dtpTo.Value, "yyyy/MM/dd") & "# "
        End If

        ' Collection mode keeps this constant zero column. The computed expression is only spliced
        ' into the non-SqlData queries; the SqlData query reads the stored A.Commission column
        ' instead.
        Dim TmpCommission As String = "0 As Commission "
        If Me.lblTitle.Tag = "Commission" Then
            ' Prof is the amount commission is based on: PayableAmount by default, DoctorCharge
            ' when that box is ticked.
            If chkDoctorCharge.Checked = True Then Prof = "A.DoctorCharge"
            Dim NoCommission As String = Get_Setting("NoCommission", "IsEnabled", "", 1, 0, 0, 0, 0)
            ' With the NoCommission setting on, SWITCH takes the first true branch. A discounted
            ' row gets Prof minus Expenses when Expenses exceed Prof, and 0 otherwise; only
            ' undiscounted rows earn the percentage. Example: Prof 1000, Discount 0, Percentage 20
            ' gives 1000*20/100 = 200 on total charge. With Expenses 300 on profit it gives
            ' (1000-300)*20/100 = 140.
            If NoCommission = "1" Then
                If Me.rdbTotalCharge.Checked = True Then
                    TmpCommission = " SWITCH(A.Discount>0,(Switch(A.Expenses>" & Prof & "," & Prof & "-A.Expenses,A.Expenses<=" & Prof & ",0)),A.Discount<=0," & Prof & "*" & Percentage & "/100) As Commission"
                Else
                    TmpCommission = " SWITCH(A.Discount>0,(Switch(A.Expenses>" & Prof & "," & Prof & "-A.Expenses,A.Expenses<=" & Prof & ",0)),A.Discount<=0,(" & Prof & "-A.Expenses)*" & Percentage & "/100) As Commission"
                End If
            Else
                ' Without that setting the discount is ignored: every row earns the percentage of
                ' Prof, or of Prof minus Expenses on the profit basis.
                If Me.rdbTotalCharge.Checked = True Then
                    TmpCommission = "" & Prof & "*" & Percentage & "/100 As Commission"
                Else
                    TmpCommission = "(" & Prof & "-A.Expenses)*" & Percentage & "/100 As Commission"
                End If
            End If
        End If
        If SqlData Then
            ' The SqlData query returns DoctorName without a prefix and Commission from the stored
            ' column.
            sql = "Select A.PatientId,A.EntDate,A.CaseNo,A.PatientName,A.Cost As [TotalCharges],A.DiscPer,A.Discount," & _
                    "" & Prof & " As Charges,A.Advance,A.DueAmount,A.Expenses,A.Commission,B.NoCommission,B.DoctorName From MstPatient A " & _
                    " Left Outer Join MstDoctor B on A.DoctorId=B.DoctorId " & Filter & " Order By A.EntDate,A.CaseNo"
        Else
            ' Both queries here prefix "Dr." to names whose ReferenceType is D. They differ only
            ' in TotalCharges, which is DoctorCharge in doctor-charge commission mode and Cost
            ' otherwise.
            If Me.lblTitle.Tag = "Commission" AndAlso Me.chkDoctorCharge.Checked = True Then
                Prof = "A.DoctorCharge"
                sql = "Select A.PatientId,A.EntDate,A.CaseNo,A.PatientName,A.DoctorCharge As [TotalCharges],A.DiscPer,A.Discount," & _
                        "" & Prof & " As Charges,A.Advance,A.DueAmount,A.Expenses,SWITCH(B.ReferenceType='D','Dr.' & B.DoctorName,B.ReferenceType<>'D',B.DoctorName) As DoctorName," & TmpCommission & ",B.NoCommission From MstPatient A " & _
                        " Left Outer Join MstDoctor B on A.DoctorId=B.DoctorId " & Filter & " Order By A.EntDate,A.CaseNo"
            Else
                sql = "Select A.PatientId,A.EntDate,A.CaseNo,A.PatientName,A.Cost As [TotalCharges],A.DiscPer,A.Discount," & _
                        "" & Prof & " As Charges,A.Advance,A.DueAmount,A.Expenses,SWITCH(B.ReferenceType='D','Dr.' & B.DoctorName,B.ReferenceType<>'D',B.DoctorName) As DoctorName," & TmpCommission & ",B.NoCommission From MstPatient A " & _
                        " Left Outer Join MstDoctor B on A.DoctorId=B.DoctorId " & Filter & " Order By A.EntDate,A.CaseNo"
            End If

        End If
        ' The table name dtComCol and DataSet name dsComCol are passed to the report builder and
        ' viewer below, so the report binds to them by name.
        adp = DataAdapter(sql)
        Dim DsTmp As New DataSet("dsComCol")
        DsTmp.Clear()
        adp.Fill(DsTmp, "dtComCol")
        Dim CheckNegative As String = Get_Setting("NoNegativeCommission", "IsEnabled", "", 1, 0, 0, 0, 0)
        ' Because of the Left Outer Join, doctor columns are empty for patients with no doctor.
        ' Val of an empty string is 0, so those rows skip the NoCommission check.
        For i As Integer = 0 To DsTmp.Tables("dtComCol").Rows.Count - 1
            With DsTmp.Tables("dtComCol").Rows(i)
                ' The doctor's NoCommission value is a discount-percentage limit: if the discount
                ' reaches that share of total charges, the row earns nothing. Example:
                ' TotalCharges 1000 and Discount 150 is 15 percent. A limit of 10 zeroes the
                ' commission; a limit of 20 keeps it.
                If Val(.Item("NoCommission").ToString) > 0 Then
                    If Val(.Item("Discount").ToString) / Val(.Item("TotalCharges").ToString) * 100 >= Val(.Item("NoCommission").ToString) Then
                        DsTmp.Tables("dtComCol").Rows(i)("Commission") = 0
                    End If
                End If
                ' This runs after the limit check. With the NoNegativeCommission setting on, any
                ' commission still below zero becomes 0, such as Prof minus larger Expenses from
                ' the query.
                If Val(.Item("Commission").ToString) < 0 And CheckNegative = "1" Then
                    DsTmp.Tables("dtComCol").Rows(i)("Commission") = 0
                End If
            End With
        Next
        Dim CRCom As New clsRDLC
        Dim TableName As String = DsTmp.Tables(0).TableName, DataSetName As String = DsTmp.DataSetName
        ' Report files go in a Commission or Collection subfolder under the startup folder,
        ' created on first use so ReportPath points into an existing directory.
        Dim ReportFile As String = Application.StartupPath & "\Reports"
        Dim ReportName As String = "Generate.rdlc"
        If Me.lblTitle.Tag = "Commission" Then
            ReportName = "Commission.rdlc"
            ReportFile &= "\Commission"
        Else
            ReportName = "Collection.rdlc"
            ReportFile &= "\Collection"
        End If
        If Not Directory.Exists(ReportFile) Then
            Directory.CreateDirectory(ReportFile)
        End If
        Dim ReportPath As String = ReportFile & "\" & ReportName

        Dim Font_Family As String = "Verdana", Font_Size As String = "10"
        Dim dtRDLC As New DataTable
        Dim dtRDLCParameter As New DataTable
        Dim dtRDLCGroup As New DataTable
        Dim dtRDLCField As New DataTable

        CRCom.Create_Report_DataTable(dtRDLC)

        Dim Textbox_Font_Size As String = "11", Font_Size_Footer As String = "8"
        ' Profit basis with due amount printed adds both the Expenses and Due Amount columns. Body
        ' text then shrinks from 11 to 8, and the other size grows from 8 to 11.
        If chkPrintDueAmount.Checked = True AndAlso rdbTotalProfit.Checked = True Then
            Textbox_Font_Size = "8"
            Font_Size_Footer = "11"
        End If
        Dim Margin_Left As String = "0.14"
        Dim Margin_Right As String = "0.14"
        Dim Margin_Top As String = "0.14"
        Dim Margin_Bottom As String = "0.14"

        Dim Report_Title As String = ""
        If Me.lblTitle.Tag = "Commission" Then
            Report_Title = "Commission Report"
        Else
            Report_Title = "Collection Report"
        End If
        ' With a doctor chosen, the title names the reference, with Dr. prepended when
        ' ReferenceType is D. This matches the prefix the query puts on DoctorName.
        If Me.grdDoctorName.TextBox1.Text.Trim.Length > 0 Then
            Dim ReferenceType As String = ExecuteScalar("Select ReferenceType from MstDoctor Where DoctorName='" & Me.grdDoctorName.TextBox1.Text.Replace("'", "''") & "'")
            If ReferenceType = "D" Then
                ReferenceType = "Dr."
            Else
                ReferenceType = ""
            End If
            Report_Title &= "  Reference By : " & ReferenceType & Me.grdDoctorName.TextBox1.Text & ""
        Else
        End If
        ' Date-wise grouping wins if both boxes are ticked, and reference-wise groups by
        ' DoctorName. With neither, the report is ungrouped and has no page break.
        If Me.chkDateWise.Checked = True Then
            Dim PageBreak As String = ""
            If Me.chkPageBreak.Checked = True Then PageBreak = "Y"
            CRCom.InsertData_Report(dtRDLC, ReportPath, DataSetName, TableName, "EntDate", PageBreak, Textbox_Font_Size, Font_Size_Footer, Margin_Left, Margin_Right, Margin_Top, Margin_Bottom)
        ElseIf Me.chkReferencewise.Checked = True Then
            Dim PageBreak As String = ""
            If Me.chkPageBreak.Checked = True Then PageBreak = "Y"
            CRCom.InsertData_Report(dtRDLC, ReportPath, DataSetName, TableName, "DoctorName", PageBreak, Textbox_Font_Size, Font_Size_Footer, Margin_Left, Margin_Right, Margin_Top, Margin_Bottom)
        Else
            CRCom.InsertData_Report(dtRDLC, ReportPath, DataSetName, TableName, "", "", Textbox_Font_Size, Font_Size_Footer, Margin_Left, Margin_Right, Margin_Top, Margin_Bottom)
        End If
        CRCom.Create_Group_DataTable(dtRDLCGroup)
        CRCom.Create_Parameter_DataTable(dtRDLCParameter)
        ' Header rows stack downward: lab name at 0.2, report title at 0.45, date range at 0.7,
        ' and a rule at 0.95. The offset then resets to 0 for the footer rule.
        Dim Margin_Top_Inc As Decimal = 0.2
        CRCom.insertData_Parameter(dtRDLCParameter, "Title1", Lab_Name, Margin_Top_Inc, "0", "", Font_Size_Footer, Font_Family, "16", "700", "C", clsRDLC.ParameterOrTextbox.Parameter, clsRDLC.HeaderOrFooter.Header)
        Margin_Top_Inc += 0.25
        CRCom.insertData_Parameter(dtRDLCParameter, "Title2", "Report  : - " & Report_Title & "", Margin_Top_Inc, "0.625", "", Font_Size_Footer, Font_Family, "10", Nothing, "L", clsRDLC.ParameterOrTextbox.Parameter, clsRDLC.HeaderOrFooter.Header)
        Margin_Top_Inc += 0.25
        CRCom.insertData_Parameter(dtRDLCParameter, "Title3", "From Dt.: - " & OurDateFormat(Me.dtpFrom.Value, "dd/MM/yyyy") & " To " & OurDateFormat(Me.dtpTo.Value, "dd/MM/yyyy"), Margin_Top_Inc, "0.625", "", Font_Size_Footer, Font_Family, "10", Nothing, "L", clsRDLC.ParameterOrTextbox.Parameter, clsRDLC.HeaderOrFooter.Header)
        ' PageNo is an expression, not a parameter. The ampersand is written as &amp; because the
        ' text ends up inside the RDLC XML.
        CRCom.insertData_Parameter(dtRDLCParameter, "PageNo", """Page No :"" &amp; Globals!PageNumber", Margin_Top_Inc, "6", "", Font_Size_Footer, Font_Family, "10", Nothing, "L", clsRDLC.ParameterOrTextbox.TextBox, clsRDLC.HeaderOrFooter.Header)
        ' The page number shares the date-range row at left offset 6, so the offset is only
        ' advanced after it.
        Margin_Top_Inc += 0.25
        CRCom.insertData_Parameter(dtRDLCParameter, "Line11", "", Margin_Top_Inc, "0", "", Font_Size_Footer, Font_Family, "", Nothing, "", clsRDLC.ParameterOrTextbox.Line, clsRDLC.HeaderOrFooter.Header)
        Margin_Top_Inc = 0
        CRCom.insertData_Parameter(dtRDLCParameter, "Line1", "", Margin_Top_Inc, "0", "", Font_Size_Footer, Font_Family, "", Nothing, "", clsRDLC.ParameterOrTextbox.Line, clsRDLC.HeaderOrFooter.Footer)

        CRCom.Create_Field_DataTable(dtRDLCField)
        ' The Reference By column is added only in reference-wise mode, with width 0.
        If Me.chkReferencewise.Checked = True Then _
                           CRCom.insertData_Field(dtRDLCField, "DoctorName", "Reference By", Font_Family, Font_Size, "0", "T", Nothing, clsRDLC.Text_Align.Right, clsRDLC.SumOrCount.Sum, clsRDLC.SumOrCount.None, "", "Y")
        CRCom.insertData_Field(dtRDLCField, "SrNo", "Sr.", Font_Family, Font_Size, "0.4", "T", "", clsRDLC.Text_Align.Right, clsRDLC.SumOrCount.None, clsRDLC.SumOrCount.None, "", "Y")
        CRCom.insertData_Field(dtRDLCField, "EntDate", "Date", Font_Family, Font_Size, "0.8", "D", "dd/MM/yy", clsRDLC.Text_Align.Left, clsRDLC.SumOrCount.None, clsRDLC.SumOrCount.None, "", "Y")
        CRCom.insertData_Field(dtRDLCField, "CaseNo", "Lab No", Font_Family, Font_Size, "0.5", "T", "", clsRDLC.Text_Align.Right, clsRDLC.SumOrCount.None, clsRDLC.SumOrCount.None, "", "Y")
        CRCom.insertData_Field(dtRDLCField, "PatientName", "Name", Font_Family, Font_Size, "2.5", "T", "", clsRDLC.Text_Align.Left, clsRDLC.SumOrCount.None, clsRDLC.SumOrCount.None, "", "Y")
        ' Amount columns are numeric with format 0 and pass Sum for both SumOrCount arguments;
        ' text and date columns pass None.
        CRCom.insertData_Field(dtRDLCField, "TotalCharges", "Total Charges", Font_Family, Font_Size, "0.7", "N", "0", clsRDLC.Text_Align.Right, clsRDLC.SumOrCount.Sum, clsRDLC.SumOrCount.Sum, "", "Y")
        CRCom.insertData_Field(dtRDLCField, "Discount", "Discount", Font_Family, Font_Size, "0.7", "N", "0", clsRDLC.Text_Align.Right, clsRDLC.SumOrCount.Sum, clsRDLC.SumOrCount.Sum, "", "Y")
        CRCom.insertData_Field(dtRDLCField, "Charges", "Payable Amount", Font_Family, Font_Size, "0.7", "N", "0", clsRDLC.Text_Align.Right, clsRDLC.SumOrCount.Sum, clsRDLC.SumOrCount.Sum, "", "Y")
        ' Commission mode shows Expenses only on the profit basis, where it changes the result,
        ' and Due Amount only when requested. Collection mode always shows Paid (the Advance
        ' column) and Due Amount.
        If Me.lblTitle.Tag = "Commission" Then
            If Me.rdbTotalProfit.Checked = True Then CRCom.insertData_Field(dtRDLCField, "Expenses", "Expenses", Font_Family, Font_Size, "0.7", "N", "0", clsRDLC.Text_Align.Right, clsRDLC.SumOrCount.Sum, clsRDLC.SumOrCount.Sum, "", "Y")
            CRCom.insertData_Field(dtRDLCField, "Commission", "Commission", Font_Family, Font_Size, "0.7", "N", "0", clsRDLC.Text_Align.Right, clsRDLC.SumOrCount.Sum, clsRDLC.SumOrCount.Sum, "", "Y")
            If chkPrintDueAmount.Checked = True Then CRCom.insertData_Field(dtRDLCField, "DueAmount", "Due Amount", Font_Family, Font_Size, "0.7", "N", "0", clsRDLC.Text_Align.Right, clsRDLC.SumOrCount.Sum, clsRDLC.SumOrCount.Sum, "", "Y")
        Else
            CRCom.insertData_Field(dtRDLCField, "Advance", "Paid", Font_Family, Font_Size, "0.7", "N", "0", clsRDLC.Text_Align.Right, clsRDLC.SumOrCount.Sum, clsRDLC.SumOrCount.Sum, "", "Y")
            CRCom.insertData_Field(dtRDLCField, "DueAmount", "Due Amount", Font_Family, Font_Size, "0.7", "N", "0", clsRDLC.Text_Align.Right, clsRDLC.SumOrCount.Sum, clsRDLC.SumOrCount.Sum, "", "Y")
        End If

        ' The layout tables are filled before this call. The same DataSet, names and ReportPath
        ' then go to the viewer.
        CRCom.Generate_Old_RDLC_File(dtRDLC, dtRDLCParameter, dtRDLCField)
        My.Forms.frmRDLC.Show_Form(DsTmp, dtRDLCParameter, DataSetName, TableName, ReportName, ReportPath)
        ' The viewer opens centered, as an MDI child of the main window.
        My.Forms.frmRDLC.MdiParent = My.Forms.mdiParent1
        My.Forms.frmRDLC.StartPosition = FormStartPosition.CenterScreen
        My.Forms.frmRDLC.Show()
    End Sub

    Private Sub grdDoctorName_TTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdDoctorName.TTextChanged
        ' Each edit of the doctor name looks up that doctor's stored commission and copies it into
        ' the percentage box. When the lookup returns Nothing, the box keeps its previous value.
        sql = "Select Top 1 Commission From MstDoctor Where DoctorName='" & Me.grdDoctorName.TextBox1.Text.Replace("'", "''") & "'"
        If Not ExecuteScalar(sql) Is Nothing Then
            txtPercentage.Text = ExecuteScalar(sql)
        End If
    End Sub

    Private Sub chkReferencewise_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReferencewise.CheckedChanged
        ' Page break is only offered while reference-wise grouping is on. Unticking that box also
        ' clears page break, so a disabled tick is not carried into the next report.
        If chkReferencewise.Checked = True Then
            chkPageBreak.Enabled = True
        Else
            chkPageBreak.Enabled = False
            chkPageBreak.Checked = False
        End If
    End Sub
End Class
