' Adds one test group and its member tests to the dgvTest grid. Add_Test first reads the group's
' own row from MstTestGroup and adds it as a styled header row. It then queries the group's member
' tests and passes that reader to Add_Result. The shared connection cn and the shared reader dr
' are reused across both steps.
Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"

#End Region

    ''' <summary>
    ''' The group is chosen by G_id and G_Rev together, and C_id and C_Name are copied into every
    ''' row of both queries as literal columns.
    ''' </summary>
    Private Sub Add_Test(ByVal C_id As Integer, ByVal C_Name As String, ByVal G_id As Integer, ByVal G_Rev As Integer)

        ' Only a closed connection is opened, and a connection in any other state is used as it
        ' is.
        If cn.State = ConnectionState.Closed Then cn.Open()

        ' TestId is the constant 0 here, so the group row carries no real test id, unlike the
        ' member rows from the second query.
        sql = "Select " & C_id & " As CatagoryId,A.TestGroupId,A.Revision,0 As TestId,A.PrintingName As TestName,A.Cost,A.LabCharge,A.UrgentCharge,A.Expenses,A.Commission From MstTestGroup A  Where A.TestGroupId = " & G_id & " and A.Revision = " & G_Rev
        dr = ExecuteReader(sql)
        ' r starts at the row count before the loop and goes up by one per added row, so it is the
        ' index of the row just added.
        Dim r As Integer = Me.dgvTest.RowCount
        While (dr.Read = True)
            With dgvTest.Rows
                ' Val turns each charge into a number, and an empty value gives 0.
                Call .Add(New String() {True, " ", dr("CatagoryId"), dr("TestGroupId"), dr("Revision"), dr("TestId"), "", dr("TestName").ToString, " ", "", "", "", "", "", "", "", "", Val(dr("Cost").ToString), Val(dr("LabCharge").ToString), Val(dr("UrgentCharge").ToString), Val(dr("Expenses").ToString), Val(dr("Commission").ToString), "", "", "", "", C_Name, LowerRange, UpperRange, MinRange, MaxRange, False, ""})
            End With
            With dgvTest.Rows(r)
                .DefaultCellStyle.ForeColor = System.Drawing.Color.Blue
                .Cells("TestName").Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
                .Cells("TestChk").Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Cells("TestName").Style.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            ' Hidden rows stay in the grid, so r must still count them.
            If HideTest = True Then dgvTest.Rows(r).Visible = False

            r += 1
        End While

        ' The first reader is closed before dr is reassigned to the second query.
        dr.Close()

        ' SqlData picks the quote character for the category name, and any embedded quote is
        ' doubled, so Men's Panel becomes 'Men''s Panel'.
        If SqlData = True Then

            sql = "Select " & C_id & " As CatagoryId,'" & Replace(C_Name, "'", "''") & "' As CatagoryName,A.TestGroupId,A.Revision,A.TestId,B.TestCode,B.PrintingName As TestName,B.Cost As TestCost,C.PrintingName, B.Unit , C.Cost As GroupCost, B.IsSubGroup , B.Tvalue, B.PrintInReport, B.Formula, B.Display, B.ResultInteger, B.ResultDecimal , B.NORT ,B.IsActive,B.HematologyAnalyser,B.HematologyCalculation,B.HematologyInteger,B.HematologyDecimal,'' as NA,B.UnitIfNumeric,B.Unit As Unit2,B.DefaultValuePaste,B.DefaultValue,B.AbNormal,B.Compulsory,0 As CatagorySetId,B.GoToNext From ((MstTestGroupSub A Left Outer Join MstTest B on A.TestId=B.TestId)  Left Outer Join MstTestGroup C on A.TestGroupId=C.TestGroupId and A.Revision=C.Revision)  Where A.TestGroupId = " & G_id & " and A.Revision = " & G_Rev

        Else

            sql = "Select " & C_id & " As CatagoryId,""" & Replace(C_Name, """", """""") & """ As CatagoryName,A.TestGroupId,A.Revision,A.TestId,B.TestCode,B.PrintingName As TestName,B.Cost As TestCost,C.PrintingName, B.Unit , C.Cost As GroupCost, B.IsSubGroup , B.Tvalue, B.PrintInReport, B.Formula, B.Display, B.ResultInteger, B.ResultDecimal , B.NORT ,B.IsActive,B.HematologyAnalyser,B.HematologyCalculation,B.HematologyInteger,B.HematologyDecimal,'' as NA,B.UnitIfNumeric,B.Unit As Unit2,B.DefaultValuePaste,B.DefaultValue,B.AbNormal,B.Compulsory,0 As CatagorySetId,B.GoToNext From ((MstTestGroupSub A Left Outer Join MstTest B on A.TestId=B.TestId)  Left Outer Join MstTestGroup C on A.TestGroupId=C.TestGroupId and A.Revision=C.Revision)  Where A.TestGroupId = " & G_id & " and A.Revision = " & G_Rev

        End If
        dr = ExecuteReader(sql)
        ' The open member-test reader is handed to Add_Result.
        Call Add_Result(dr)

    End Sub

End Class
