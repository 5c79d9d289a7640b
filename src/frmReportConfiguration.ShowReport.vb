' Builds and shows a configurable report when the Show button is clicked. The handler first reads
' the selected configuration's page settings, group columns and detail columns. From those rows
' and the form's date, doctor and commission options it assembles an SQL select, with its columns,
' aggregates, joins and filters. After filling a DataSet from that query, it adjusts commission
' values and zeroes amounts on repeated rows. It then describes the page, header, fields and
' groups to clsRDLC, which writes an .rdlc layout only when none exists for that report yet. The
' DataSet and header parameters go to frmRDLC, which is shown as an MDI child.
Partial Public Class frmReportConfiguration
    Inherits Form

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        Dim strMstColInTbl As String, strMstCol, strCol As String
        Dim strWhere, strDoc As String
        Dim ds As DataSet
        Dim dt1, dt2 As DataTable
        Dim pHt As String
        Dim rFontSize As String, rTitle As String, rMTop As String, rMLeft As String, rMRight As String, rMBottom As String
        Dim rGroupcol As Integer, SearchString As String, rTotal As Boolean
        Dim strCommCol, strWhereComm As String
        Dim n As Integer

        ' Both checks stop the handler before any query runs, because the configuration id is read
        ' from the current row of dgvTitle.
        If dgvTitle.Rows.Count <= 0 Then
            MsgBox("Report Not Found ! ! ! ")
            Exit Sub
        End If
        If dgvTitle.CurrentCell Is Nothing Then
            MsgBox("Report Not Selected")
            dgvTitle.Focus()
            Exit Sub
        End If
        SearchString = ""
        rGroupcol = 0
        rTitle = ""
        ' Only the configuration key comes from the grid. The report type read here becomes
        ' SearchString, which later picks the FROM clause, the folder and the name of the layout
        ' file.
        sql = "Select * from MstReportConfiguration Where CdReportConfiguration = " & dgvTitle.CurrentRow.Cells("CdReportConfiguration").Value
        rd = ExecuteReader(sql)
        If rd.HasRows = False Then
            MsgBox("Report Detail Not Found ! ! ! ")
            Exit Sub
        End If

        ' Page size and margin defaults, which the values of the configuration row replace. If
        ' several rows are read, the last one wins.
        pHt = "11" : rFontSize = "8" : rMTop = "0.14" : rMLeft = "0.14" : rMRight = "0.14" : rMBottom = "0.14"
        Do While rd.Read
            SearchString = rd!ReportType
            rGroupcol = rd!CdReportConfiguration
            rTitle = rd!ReportTitle
            ' For orientation P the height and width are taken as stored; otherwise they are
            ' swapped. rFontSize ends up holding the page width, and the header code below
            ' subtracts from it to size items across the page. For example, width 8 gives Title1 a
            ' width of 7.9.
            If rd!Orientation.ToString = "P" Then
                pHt = rd!Height : rFontSize = rd!Width
            Else
                pHt = rd!Width : rFontSize = rd!Height
            End If
            rMTop = rd!MTop : rMLeft = rd!MLeft : rMRight = rd!MRight : rMBottom = rd!MBottom
        Loop
        rd.Close()

        strMstCol = ""
        strCol = ""
        ' Group rows (GroupOrder above zero) come first in dt1, and the detail rows loaded after
        ' them are appended. dt1 therefore lists group columns and then detail columns in Sr
        ' order, and both the select list and the report fields follow that order.
        sql = "Select * from MstReportConfigurationGroup Where CdReportConfiguration = " & dgvTitle.CurrentRow.Cells("CdReportConfiguration").Value & " And GroupOrder > 0 Order By GroupOrder,AutoNo"
        rd = ExecuteReader(sql)
        dt1 = New DataTable
        dt1.Load(rd)
        rd.Close()

        ' dt2 loads the same group query separately, so it holds only the group rows used for
        ' group headers and footers.
        dt2 = New DataTable
        rd = ExecuteReader(sql)
        dt2.Load(rd)   'for title and group header
        rd.Close()

        sql = "Select * from MstReportConfigurationSub Where CdReportConfiguration = " & dgvTitle.CurrentRow.Cells("CdReportConfiguration").Value & " Order By Sr,AutoNo"
        rd = ExecuteReader(sql)
        dt1.Load(rd)
        rd.Close()


        Dim IsCharge As Boolean, IsCommission As Boolean     'check charges table exists
        Dim IsCh As Boolean

        IsCharge = False : IsCommission = False : IsCh = False
        ' IsCharge becomes true only when one row belongs to table TrnCharges and another row has
        ' table name Commission. It then switches the commission to the per-charge columns of
        ' TChg1.
        For i As Integer = 0 To dt1.Rows.Count - 1
            If dt1.Rows(i).Item("TableName") = "TrnCharges" Then
                IsCommission = True
            End If
            If dt1.Rows(i).Item("TableName") = "Commission" Then
                IsCh = True
            End If

            If IsCommission = True AndAlso IsCh = True Then
                IsCharge = True
                Exit For
            End If
        Next

        Dim strPayable, strCommission, strCommissionAmt, strCommPercent As String
        Dim tStaffExp As Integer

        ' The typed percentage becomes a numeric literal inside the SQL text. It stays in use only
        ' when a doctor name is given.
        strCommPercent = Str(Dbl(txtPercentage.Text))
        strPayable = "MPat1.PayableAmount" : strCommission = "0" : tStaffExp = 0

        ' Starting with 1=1 lets every later filter be appended with a leading And.
        strDoc = " Where 1=1 "
        ' For form tags PRF and REF, no date, doctor or due filter is added, and the payable and
        ' commission expressions keep their defaults.
        If Me.Tag = "PRF" Or Me.Tag = "REF" Then
        Else

            If grdDoctorName.TextBox1.Text.Length > 0 Then
                strDoc = strDoc & " And MDoc1.DoctorName = '" & grdDoctorName.TextBox1.Text.Replace("'", "''") & "' "
                strCommPercent = strCommPercent
            Else
                ' With no doctor chosen, the percentage comes from each row. It is the charge's
                ' own percent when that is above zero, otherwise the doctor's, picked by the
                ' Access SWITCH function.
                If IsCharge = True Then
                    strPayable = "TChg1.Cost"
                    strCommPercent = " SWITCH(TChg1.CommissionPercent>0,TChg1.CommissionPercent,TChg1.CommissionPercent is Null Or TChg1.CommissionPercent<=0,MDoc1.Commission)"
                Else
                    strCommPercent = "MDoc1.Commission"
                End If
            End If

            If chkDueAmount.Checked = True Then strDoc = strDoc & " And MPat1.DueAmount<>0 "

            ' SqlData picks the style of the date literals: quoted strings when it is set,
            ' #-delimited Access literals otherwise. Both use yyyy/MM/dd.
            If SqlData = True Then
                strDoc = strDoc & " And MPat1.EntDate >='" & OurDateFormat(dtpFrom.Value, "yyyy/MM/dd") & "' " & _
                                  "AND MPat1.ENTDATE<='" & OurDateFormat(dtpTo.Value, "yyyy/MM/dd") & "' "
            Else
                strDoc = strDoc & " And MPat1.EntDate >=#" & OurDateFormat(dtpFrom.Value, "yyyy/MM/dd") & "# " & _
                                  "AND MPat1.ENTDATE<=#" & OurDateFormat(dtpTo.Value, "yyyy/MM/dd") & "# "
            End If

            Dim ExpensesAmt As Integer
            ' Expenses are looked up only for the calendar month of the To date, matched on the
            ' month name and year as text.
            ExpensesAmt = ExecuteScalar("Select Expenses from MstStaffExpenses Where Format(MonthName,'MMMM yyyy')='" & Format(dtpTo.Value, "MMMM yyyy") & "'")
            If Me.Tag = "CMR" Then
                If chkStaffExpenses.Checked = True Then
                    If SqlData = True Then
                        ' The staff expense share is the month's expenses divided by the number of
                        ' patients entered in the range. Stored in an Integer it is rounded, so
                        ' 10000 over 3 patients gives 3333. It is 0 when either the count or the
                        ' expenses are zero.
                        tStaffExp = ExecuteScalar(" Select Count(PatientId) From MstPatient Where  EntDate >='" & OurDateFormat(dtpFrom.Value, "yyyy/MM/dd") & "' " & _
                                                  "AND ENTDATE<='" & OurDateFormat(dtpTo.Value, "yyyy/MM/dd") & "' ")
                    Else
                        tStaffExp = ExecuteScalar(" Select Count(PatientId) From MstPatient Where EntDate >=#" & OurDateFormat(dtpFrom.Value, "yyyy/MM/dd") & "# " & _
                                                  "AND ENTDATE<=#" & OurDateFormat(dtpTo.Value, "yyyy/MM/dd") & "# ")
                    End If
                    If tStaffExp > 0 AndAlso ExpensesAmt > 0 Then tStaffExp = ExpensesAmt / tStaffExp Else tStaffExp = 0
                Else
                    tStaffExp = 0
                End If
                If chkDoctorCharge.Checked = True Then strPayable = "MPat1.DoctorCharge"

                ' With the NoCommission setting on, a discounted patient gets no percentage. Their
                ' commission is payable less expenses and staff share when those exceed the
                ' payable (a negative amount), else 0. Undiscounted patients get the percentage on
                ' the total or on the net amount. For example, payable 1000, expenses 200, share
                ' 50 and percent 10 give 100 on total or 75 on net.
                Dim No_Commission = Get_Setting("NoCommission", "IsEnabled", "", 1, 0, 0, 0, 0)
                If No_Commission = "1" Then
                    If rdbTotalCharge.Checked = True Then
                        strCommission = " SWITCH(MPat1.Discount>0,(Switch(MPat1.Expenses+" & tStaffExp & ">" & strPayable & "," & strPayable & "-MPat1.Expenses-" & tStaffExp & ",MPat1.Expenses+" & tStaffExp & "<=" & strPayable & ",0)),Mpat1.Discount<=0," & strPayable & "*" & strCommPercent & "/100)"
                    Else
                        strCommission = " SWITCH(MPat1.Discount>0,(Switch(MPat1.Expenses+" & tStaffExp & ">" & strPayable & "," & strPayable & "-MPat1.Expenses-" & tStaffExp & ",MPat1.Expenses+" & tStaffExp & "<=" & strPayable & ",0)),MPat1.Discount<=0,(" & strPayable & "-Mpat1.Expenses-" & tStaffExp & ")*" & strCommPercent & "/100)"
                    End If
                Else
                    ' Without that setting the discount is ignored: the commission is the percent
                    ' of payable, or of payable less expenses and staff share.
                    If rdbTotalCharge.Checked = True Then
                        strCommission = "" & strPayable & "*" & strCommPercent & "/100"
                    Else
                        strCommission = "(" & strPayable & "-MPat1.Expenses-" & tStaffExp & ")*" & strCommPercent & "/100"
                    End If
                End If
                ' A commission amount above zero on the charge row overrides the expression built
                ' above. A null or zero amount falls back to that expression.
                If IsCharge = True Then
                    strCommission = " SWITCH(TChg1.CommissionAmount>0,TChg1.CommissionAmount,TChg1.CommissionAmount is Null Or TChg1.CommissionAmount=0," & strCommission & ")"
                End If
            End If
        End If

        ' AyColInTbl gathers the aliases of numeric, non-repeating amount columns, and k counts
        ' them. After the query runs, these columns are zeroed on rows that repeat the previous
        ' row's CommonCol value.
        Dim AyColInTbl() As String, k As Integer
        Dim tName As String, ColType As Object
        Dim IsPosNeg As Boolean

        '-------------- for repeat ( like patient id,dcode in patient table) --------
        '-------------- for other reports (like detailList,billing,prf,ref)
        '-------------- bcz we want this repeat columns into commision,collecton reports)
        k = 0                         'for repeat 
        ' Starts with one empty slot. k, not the array length, bounds the later loop, so an unused
        ' slot is never read.
        ReDim AyColInTbl(k)           'for repeat 
        tName = "" : strMstColInTbl = ""
        IsPosNeg = False
        ' Each configured column adds one select expression to strMstCol. For summaries it may
        ' also add one group-by expression to strMstColInTbl. IsPosNeg marks a column that is
        ' aggregated rather than grouped.
        For icol As Integer = 0 To dt1.Rows.Count - 1
            tName = dt1.Rows(icol).Item("TableShortName")
            ColType = dt1.Rows(icol).Item("DataType")
            If ColType = "Integer" OrElse ColType = "Double" OrElse ColType = "Single" OrElse ColType = "Decimal" Then
                IsPosNeg = True  'for aggregate function
                If dt1.Rows(icol).Item("Repeat") = "N" Then   'for repeat
                    ' The first four characters of TableShortName decide the table, so every short
                    ' name needs at least four characters or Substring throws.
                    If tName.Substring(0, 4) = "MPat" OrElse tName.Substring(0, 4) = "MDoc" OrElse tName.Substring(0, 4) = "MUsr" Then
                        ReDim Preserve AyColInTbl(k)           'for repeat
                        AyColInTbl(k) = dt1.Rows(icol).Item("AsFieldName")
                        k = k + 1
                    Else
                        If dt1.Rows(icol).Item("FieldName") = "Commission" OrElse dt1.Rows(icol).Item("FieldName") = "PayableAmount" _
                        OrElse dt1.Rows(icol).Item("FieldName") = "StaffExpenses" Then
                            ReDim Preserve AyColInTbl(k)           'for repeat
                            AyColInTbl(k) = dt1.Rows(icol).Item("AsFieldName")
                            k = k + 1
                        End If
                    End If
                End If
                If dt1.Rows(icol).Item("FieldName") = "CaseNo" AndAlso DetailSummary = "SMR" Then
                    If dt1.Rows(icol).Item("DataType") = "Text" Then
                        If strMstColInTbl = "" Then
                            strMstColInTbl = "Right(" & "0000000000" & tName & "." & dt1.Rows(icol).Item("FieldName") & ",10)"
                        Else
                            strMstColInTbl = strMstColInTbl & "," & "Right(" & "0000000000" & tName & "." & dt1.Rows(icol).Item("FieldName") & ",10)"
                        End If
                    Else
                        ' In a summary, a numeric CaseNo with no Format is grouped on rather than
                        ' summed.
                        If dt1.Rows(icol).Item("Format").ToString.Trim = "" Then
                            If strMstColInTbl = "" Then
                                strMstColInTbl = tName & "." & dt1.Rows(icol).Item("FieldName")
                            Else
                                strMstColInTbl = strMstColInTbl & "," & tName & "." & dt1.Rows(icol).Item("FieldName")
                            End If
                        End If
                    End If
                End If
            Else
                IsPosNeg = False
                ' A Space column produces only an empty literal and never joins the group-by list.
                If dt1.Rows(icol).Item("FieldName") = "Space" Then
                Else

                    If dt1.Rows(icol).Item("DataType") = "DateTime" And dt1.Rows(icol).Item("Format") <> "" Then
                        If strMstColInTbl = "" Then
                            strMstColInTbl = "Format(" & tName & "." & dt1.Rows(icol).Item("FieldName") & ",'" & dt1.Rows(icol).Item("Format") & "')"
                        Else
                            strMstColInTbl = strMstColInTbl & "," & "Format(" & tName & "." & dt1.Rows(icol).Item("FieldName") & ",'" & dt1.Rows(icol).Item("Format") & "')"
                        End If
                    Else
                        ' A non-numeric column with Format Count is aggregated and kept out of
                        ' Group By. Any other such column is grouped on.
                        If dt1.Rows(icol).Item("Format") = "Count" Then
                            IsPosNeg = True  'for aggregate function
                        ElseIf strMstColInTbl = "" Then
                            strMstColInTbl = tName & "." & dt1.Rows(icol).Item("FieldName")
                        Else
                            strMstColInTbl = strMstColInTbl & "," & tName & "." & dt1.Rows(icol).Item("FieldName")
                        End If
                    End If
                End If
            End If

            ' These field names stand for computed values, not table columns. SrNo is a 0
            ' placeholder, StaffExpenses is the per-patient share as a constant, and PayableAmount
            ' and Commission are the expressions built above.
            If dt1.Rows(icol).Item("FieldName") = "Space" Then
                strCol = "''"
            ElseIf dt1.Rows(icol).Item("FieldName") = "SrNo" Then
                strCol = "0"
            ElseIf dt1.Rows(icol).Item("FieldName") = "PayableAmount" Then
                strCol = strPayable
            ElseIf dt1.Rows(icol).Item("FieldName") = "Commission" Then
                strCol = strCommission
            ElseIf dt1.Rows(icol).Item("FieldName") = "StaffExpenses" Then
                strCol = tStaffExp
            Else
                strCol = tName & "." & dt1.Rows(icol).Item("FieldName")
            End If

            ' A date with a Format is wrapped in Format(), matching its group-by entry. In a
            ' summary, an aggregated column uses its Format text as the function name, e.g.
            ' Count(MPat1.PatientId). With no Format it gets Sum, except CaseNo, which stays
            ' unwrapped.
            If dt1.Rows(icol).Item("DataType") = "DateTime" And dt1.Rows(icol).Item("Format") <> "" Then
                strCol = "Format(" & strCol & ",'" & dt1.Rows(icol).Item("Format") & "')"
            ElseIf IsPosNeg = True AndAlso DetailSummary = "SMR" Then
                If dt1.Rows(icol).Item("Format") <> "" Then
                    strCol = dt1.Rows(icol).Item("Format") & "(" & strCol & ")"
                Else
                    If dt1.Rows(icol).Item("FieldName") = "CaseNo" Then
                        If dt1.Rows(icol).Item("DataType") = "Text" Then
                            strCol = "Right(0000000000" & strCol & ",10)"
                        Else
                            strCol = strCol
                        End If
                    Else
                        strCol = "Sum(" & strCol & ")"
                    End If
                End If
            End If

            If strMstCol = "" Then
                strMstCol = strCol
            Else
                strMstCol = strMstCol & "," & strCol
            End If
            ' Each expression gets its configured alias. The DataSet columns, the field table and
            ' the repeat list all refer to the column by that alias.
            strMstCol = strMstCol & (" As ") & dt1.Rows(icol).Item("AsFieldName")
        Next

        strMstCol = " Select " & strMstCol
        ' For CMR, two extra columns are added for the loop after the query. DiscPer is the
        ' discount as a percentage of cost, dividing by 1 when cost is zero; discount 50 on cost
        ' 500 gives 10. NoCommission is the doctor's threshold.
        If SearchString = "CMR" Then
            strMstCol = strMstCol & ",MPat1.Discount/Switch(MPat1.Cost=0,1,MPat1.Cost>0,Mpat1.Cost)*100 As DiscPer,MDoc1.NoCommission"
        End If

        strWhere = ""
        strCommCol = ""
        ' A summary of counted columns alone has nothing to group by.
        Dim strGroupBy As String = IIf(strMstColInTbl = "", "", " Group By " & strMstColInTbl)

        ' The report type chooses the base table: categories for PRF, doctors for REF, and
        ' patients with joined tables otherwise. DTL lists rows in a fixed order, and other modes
        ' group.
        Select Case SearchString
            Case "PRF"
                strCommCol = " MstCatagory MCat1 "
                If DetailSummary = "DTL" Then
                    strWhere = " From " & strCommCol & " " & strDoc & " Order By MCat1.CatagoryName "
                Else
                    strWhere = " From " & strCommCol & " " & strDoc & strGroupBy
                End If
            Case "REF"
                strCommCol = " MstDoctor MDoc1 "
                If DetailSummary = "DTL" Then
                    strWhere = " From " & strCommCol & " " & strDoc & " Order By MDoc1.DoctorName "
                Else
                    strWhere = " From " & strCommCol & " " & strDoc & strGroupBy
                End If
            Case Else
                strCommCol = " MstPatient  Mpat1 "
                ' Each join is added only when its alias appears in the select text or filter. Each one
                ' wraps the previous join in parentheses, as Access/Jet needs for several joins.
                ' For CMR, the DiscPer and NoCommission columns added above bring in MDoc1 here.
                If strMstCol.Contains("MDoc1") OrElse strDoc.Contains("MDoc1") Then
                    strCommCol = "(" & strCommCol & " Left Outer Join MstDoctor MDoc1 On Mpat1.DoctorId = MDoc1.DoctorId )"
                End If
                If strMstCol.Contains("MDoc2") Then
                    strCommCol = "(" & strCommCol & " Left Outer Join MstDoctor MDoc2 On Mpat1.DoctorId=MDoc2.DoctorId )"
                End If
                If strMstCol.Contains("MCol") Then
                    strCommCol = "(" & strCommCol & " Left Outer Join MstCollectionman MCol On Mpat1.CollectionmanId=MCol.CollectionmanId )"
                End If
                If strMstCol.Contains("MUsr1") Then
                    strCommCol = "(" & strCommCol & " Left Outer Join MstUser MUsr1 On Mpat1.PUserId=MUsr1.CdUser )"
                End If

                ' TTsb1 is joined whenever any test, charge, category or group alias appears,
                ' because TChg1, MCat1, MGrp1 and MTst1 all join through it. It must therefore
                ' come before them in the chain.
                If strMstCol.Contains("TTsb1") OrElse strMstCol.Contains("TChg1") OrElse strMstCol.Contains("MCat1") _
                OrElse strMstCol.Contains("MGrp1") OrElse strMstCol.Contains("MTst1") Then
                    strCommCol = "(" & strCommCol & " Left Outer Join TrnTestSub TTsb1 On Mpat1.PatientId=TTsb1.PatientId )"
                End If
                If strMstCol.Contains("TChg1") OrElse strMstCol.Contains("MCat1") Then
                    strCommCol = "(" & strCommCol & " Left Outer Join TrnCharges TChg1 On TTsb1.PatientId=TChg1.PatientId And TTsb1.CatagoryId=TChg1.CatagoryId )"
                End If
                If strMstCol.Contains("MCat1") Then
                    strCommCol = "(" & strCommCol & " Left Outer Join MstCatagory MCat1 On TTsb1.CatagoryId=MCat1.CatagoryId )"
                End If
                If strMstCol.Contains("MGrp1") Then
                    strCommCol = "(" & strCommCol & " Left Outer Join MstTestGroup MGrp1 On TTsb1.TestGroupId=MGrp1.TestGroupId And TTsb1.Revision=MGrp1.Revision )"
                End If
                If strMstCol.Contains("MTst1") Then
                    strCommCol = "(" & strCommCol & " Left Outer Join MstTest MTst1 On TTsb1.TestId=MTst1.TestId )"
                End If
                ' Only one level filter applies, checked in this order: test rows when TTsb1 or
                ' MTst1 columns are shown, then group rows for MGrp1, then category rows for
                ' MCat1. For example, with only MCat1 and MPat1 columns, rows must have a category
                ' and zero group and test ids.
                If strMstCol.Contains("TTsb1") OrElse strMstCol.Contains("MTst1") Then
                    strDoc = strDoc & " And TTsb1.TestGroupId>0 And TTsb1.TestId>0 and TTsb1.Result<>''"
                Else
                    If strMstCol.Contains("MGrp1") Then
                        strDoc = strDoc & " And TTsb1.TestGroupId>0 And TTsb1.TestId=0"
                    Else
                        If strMstCol.Contains("MCat1") Then
                            strDoc = strDoc & " And TTsb1.CatagoryId>0 And TTsb1.TestGroupId=0 And TTsb1.TestId=0"
                        End If
                    End If
                End If
                If DetailSummary = "DTL" Then
                    strWhere = " From " & strCommCol & " " & strDoc & " Order By Mpat1.EntDate,MPat1.CaseNo "
                Else
                    strWhere = " From " & strCommCol & " " & strDoc & strGroupBy
                End If
        End Select

        ' The full statement is the select list followed by the FROM, filter and group or order
        ' clause built above.
        sql = strMstCol & strWhere
        adp = DataAdapter(sql)
        ds = New DataSet("dsComCol")
        ds.Clear()
        adp.Fill(ds, "dtComCol")


        ' strCommissionAmt holds the NoNegativeCommission setting. n holds the CommonCol value of
        ' the previous row and starts at 0.
        n = 0 : strCommissionAmt = Get_Setting("NoNegativeCommission", "IsEnabled", "", 1, 0, 0, 0, 0)
        strWhereComm = ""
        For i As Integer = 0 To ds.Tables("dtComCol").Rows.Count - 1
            ' For CMR, the commission is cleared when the doctor's threshold is above zero and the
            ' row's discount percentage reaches it; threshold 20 with a 25 percent discount gives
            ' 0. With NoNegativeCommission on, negative commissions also become 0.
            If Me.Tag = "CMR" Then
                With ds.Tables("dtComCol").Rows.Item(i)
                    If Val(.Item("NoCommission").ToString) > 0 Then
                        If Val(.Item("DiscPer").ToString) >= Val(.Item("NoCommission").ToString) Then
                            ds.Tables("dtComCol").Rows(i)("Commission") = 0
                        End If
                    End If
                    If Val(.Item("Commission").ToString) < 0 And strCommissionAmt = "1" Then
                        ds.Tables("dtComCol").Rows(i)("Commission") = 0
                    End If
                End With
            End If
            ' When a row repeats the previous row's CommonCol value, its collected amount columns
            ' are set to 0, so totals count each amount once. Only adjacent rows are compared, so
            ' the query order must keep equal values together. Aliases whose text from the sixth
            ' character holds PatientId, or whose next four characters hold SrNo, are left
            ' unchanged. Substring(5, 4) needs aliases of at least nine characters.
            If n = ds.Tables("dtComCol").Rows(i).Item(CommonCol) Then
                For j As Integer = 0 To k - 1
                    If AyColInTbl(j).Substring(5).Contains("PatientId") OrElse AyColInTbl(j).Substring(5, 4).Contains("SrNo") Then
                    Else
                        ds.Tables("dtComCol").Rows(i)(AyColInTbl(j)) = 0
                    End If
                Next
            End If
            n = ds.Tables("dtComCol").Rows(i).Item(CommonCol)
        Next


        Dim OC As New clsRDLC
        Dim Rptname, rDataSet, rTableName As String

        rTableName = ds.Tables(0).TableName
        rDataSet = ds.DataSetName
        Dim currentApppath As String = System.Windows.Forms.Application.StartupPath + "\" + "Reports"
        ' The layout file is named by report type and configuration id, so type CMR with id 3
        ' gives CMR3.rdlc. It sits in a Reports subfolder for each type, which is created on first
        ' use.
        Rptname = SearchString.Trim & rGroupcol.ToString.Trim & ".rdlc"
        currentApppath = currentApppath & "\" & SearchString.Trim
        If System.IO.Directory.Exists(currentApppath) = True Then
        Else
            System.IO.Directory.CreateDirectory(currentApppath)
        End If
        Dim fpath As String = currentApppath & "\" & Rptname
        Dim f1 As String = "Verdana"
        Dim f2 As String = "10"

        Dim TblParameter, TblData As DataTable
        Dim group_table, TbleField As DataTable

        TblData = New DataTable
        TblParameter = New DataTable
        group_table = New DataTable
        TbleField = New DataTable

        OC.Create_Report_DataTable(TblData)

        Dim paraName As String
        ' When a doctor is chosen the title names them, with Dr. in front when that doctor's
        ' ReferenceType is D.
        If grdDoctorName.TextBox1.Text.Trim.Length > 0 Then
            paraName = ExecuteScalar("Select ReferenceType from MstDoctor Where DoctorName='" & grdDoctorName.TextBox1.Text.Replace("'", "''") & "'")
            If paraName = "D" Then
                paraName = "Dr."
            Else
                paraName = ""
            End If
            rTitle = rTitle & "  Reference By : " & paraName & grdDoctorName.TextBox1.Text
        Else
        End If

        ' The page description takes the height, the width carried in rFontSize, and the four
        ' margins from the configuration.
        OC.InsertData_Report(TblData, fpath, rDataSet, rTableName, "", "", pHt, rFontSize, rMTop, rMLeft, rMRight, rMBottom)

        OC.Create_Parameter_DataTable(TblParameter)
        ' Header items are placed top-down, each 0.25 below the previous one. Each width is the
        ' page width less the item's left offset and 0.1.
        Dim rTop As Decimal = 0.2
        OC.insertData_Parameter(TblParameter, "Title1", Lab_Name, rTop, "0", "", CStr(rFontSize - 0.1), f1, "16", "700", "C", clsRDLC.ParameterOrTextbox.Parameter, clsRDLC.HeaderOrFooter.Header)
        rTop = rTop + 0.25
        OC.insertData_Parameter(TblParameter, "Title2", "Report  : - " & rTitle, rTop, "0.25", "", CStr(rFontSize - 0.625 - 0.1), f1, "10", Nothing, "L", clsRDLC.ParameterOrTextbox.Parameter, clsRDLC.HeaderOrFooter.Header)
        If Me.Tag = "PRF" Or Me.Tag = "REF" Then
        Else
            rTop = rTop + 0.25
            OC.insertData_Parameter(TblParameter, "Title3", "From Dt.: - " & OurDateFormat(dtpFrom.Value, "dd/MM/yyyy") & " To " & OurDateFormat(dtpTo.Value, "dd/MM/yyyy"), rTop, "0.25", "", CStr(rFontSize - 0.625 - 0.1), f1, "10", Nothing, "L", clsRDLC.ParameterOrTextbox.Parameter, clsRDLC.HeaderOrFooter.Header)
        End If
        ' The page number box sits 6 from the left, so it is added only when the page is wider
        ' than 6. Its value is a report expression, with the ampersand given in XML-escaped form.
        If rFontSize > 6 Then
            OC.insertData_Parameter(TblParameter, "PageNo", """Page No :"" &amp; Globals!PageNumber", rTop, "6", "", CStr(rFontSize - 6 - 0.1), f1, "10", Nothing, "L", clsRDLC.ParameterOrTextbox.TextBox, clsRDLC.HeaderOrFooter.Header)
        End If
        rTop = rTop + 0.25
        OC.insertData_Parameter(TblParameter, "Line11", "", rTop, "0", "", CStr(rFontSize - 0.1), f1, "", Nothing, "", clsRDLC.ParameterOrTextbox.Line, clsRDLC.HeaderOrFooter.Header)
        ' rTop restarts at 0 because the line is positioned within the footer, not below the
        ' header items.
        rTop = 0
        OC.insertData_Parameter(TblParameter, "Line1", "", rTop, "0", "", CStr(rFontSize - 0.1), f1, "", Nothing, "", clsRDLC.ParameterOrTextbox.Line, clsRDLC.HeaderOrFooter.Footer)

        OC.Create_Field_DataTable(TbleField)

        Dim rField, rFormat As String
        Dim rAlign, rGrp, rLastGrp As Integer
        rField = "" : rAlign = 0 : rFormat = "" : rGrp = 0 : rLastGrp = 0 : rTotal = False

        OC.Create_Group_DataTable(group_table)

        ' Each dt1 row becomes one report field, in the same order as the select list. Numeric
        ' types get a format with Deci decimal places, so Deci 2 gives 0.00, unless an explicit
        ' Format replaces it. A Deci above 10 makes Substring throw.
        For i As Integer = 0 To dt1.Rows.Count - 1
            Select Case dt1.Rows(i).Item("DataType").ToString
                Case "Text"
                    rField = "T"
                Case "Integer", "Decimal", "Double", "Byte", "Single"
                    If dt1.Rows(i).Item("Deci") > 0 Then
                        rFormat = "0." & "0000000000".Substring(0, dt1.Rows(i).Item("Deci"))
                    Else
                        rFormat = "0"
                    End If
                    rField = "N"
                Case "DateTime"
                    rField = "D"
            End Select

            Select Case dt1.Rows(i).Item("Alignment")
                Case "Left"
                    rAlign = 0
                Case "Right"
                    rAlign = 1
                Case "Center"
                    rAlign = 2
            End Select

            If dt1.Rows(i).Item("Format") <> "" Then
                rFormat = dt1.Rows(i).Item("Format")
            End If
            ' Group totals and grand totals are coded 1 for Sum, 2 for Count, 3 for Average and 0
            ' for none.
            Select Case dt1.Rows(i).Item("GroupTotal")
                Case "Sum"
                    rGrp = 1 : rTotal = True
                Case "Count"
                    rGrp = 2 : rTotal = True
                Case "Average"
                    rGrp = 3 : rTotal = True
                Case Else
                    rGrp = 0
            End Select

            Select Case dt1.Rows(i).Item("LastTotal")
                Case "Sum"
                    rLastGrp = 1 : rTotal = True
                Case "Count"
                    rLastGrp = 2 : rTotal = True
                Case "Average"
                    rLastGrp = 3 : rTotal = True
                Case Else
                    rLastGrp = 0
            End Select

            OC.insertData_Field(TbleField, dt1.Rows(i).Item("AsFieldName"), dt1.Rows(i).Item("Description"), f1, f2, Val(dt1.Rows(i).Item("Length")), rField, rFormat, rAlign, rGrp, rLastGrp, dt1.Rows(i).Item("Repeat").ToString, IIf(IsDBNull(dt1.Rows(i).Item("Visible")), "Y", dt1.Rows(i).Item("Visible")))
        Next
        ' Each group row from dt2 becomes a report group. Missing style values get defaults, e.g.
        ' font size 8.75, break N and visible Y.
        For i As Integer = 0 To dt2.Rows.Count - 1
            OC.InsertGroup_Field(group_table, dt2.Rows(i).Item("GroupOrder"), dt2.Rows(i).Item("AsFieldName"), dt2.Rows(i).Item("AsFieldName"), IIf(IsDBNull(dt2.Rows(i).Item("GroupBreak")), "N", dt2.Rows(i).Item("GroupBreak")), IIf(IsDBNull(dt2.Rows(i).Item("Visible")), "Y", dt2.Rows(i).Item("Visible")), IIf(IsDBNull(dt2.Rows(i).Item("FName")), "", dt2.Rows(i).Item("FName")), IIf(IsDBNull(dt2.Rows(i).Item("FSize")), "8.75", Dbl(dt2.Rows(i).Item("FSize"))), IIf(IsDBNull(dt2.Rows(i).Item("FStyle")), "N", dt2.Rows(i).Item("FStyle")), IIf(IsDBNull(dt2.Rows(i).Item("FUnderLine")), "N", dt2.Rows(i).Item("FUnderLine")), IIf(IsDBNull(dt2.Rows(i).Item("FItalic")), "N", dt2.Rows(i).Item("FItalic")), IIf(IsDBNull(dt2.Rows(i).Item("FColor")), "N", dt2.Rows(i).Item("FColor")), dt2.Rows(i).Item("P1HeaderDescription"), dt2.Rows(i).Item("S1HeaderDescription"), dt2.Rows(i).Item("P1FooterDescription"), dt2.Rows(i).Item("S1FooterDescription"))
        Next
        ' An existing layout file is reused and is not rebuilt from the tables prepared here.
        If System.IO.File.Exists(fpath) = True Then
        Else
            Call OC.Generate_RDLC_File(TblData, TblParameter, TbleField, group_table)
        End If
        ' The viewer gets the filled DataSet and the header parameters, along with the same
        ' DataSet and table names that InsertData_Report recorded for the layout.
        My.Forms.frmRDLC.Show_Form(ds, TblParameter, rDataSet, rTableName, Rptname, fpath)

        My.Forms.frmRDLC.MdiParent = My.Forms.mdiParent1
        My.Forms.frmRDLC.StartPosition = FormStartPosition.CenterScreen
        My.Forms.frmRDLC.Show()

    End Sub


End Class
