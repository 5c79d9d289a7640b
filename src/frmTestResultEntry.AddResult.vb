' Loads test records from a data reader into the test grid, one row per record that passes
' filtering, and sets each row's cost, normal range, colours and cell tags. Each record is one of
' three kinds: a category header (no group id), a group header (no test id), or a test. Sub-group
' records become plain label rows. Per-record values go through form-level fields (ranges, default
' value, cost, Allow), so these are reset at the top of every loop pass. The reader is closed at
' the end, and charges are recalculated only when a new profile is added while the grid has focus.
Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The reader is late-bound and must support Read, a name indexer and Close; it is read to the
    ''' end and closed here, so callers cannot reuse it.
    ''' </summary>
    Private Sub Add_Result(ByVal dr As Object)
        While dr.Read
            Dim Hematology As String
            Dim Mstr As String
            Dim Totald As Integer
            Dim NewRow As Integer = 0
            ' These are shared form fields, not locals, so they are cleared for each record to
            ' keep one test's range or cost from leaking into the next row.
            NormalRange = ""
            LowerRange = 0
            UpperRange = 0
            MinRange = 0
            MaxRange = 0
            Validation = False
            DefaultValue = ""
            Result2 = "" : Cost = 0 : Remarks = ""
            ' When adding results, the stored result, second result and cost are loaded into the
            ' row; a null cost becomes 0.
            If AddResult Then
                DefaultValue = dr("Result").ToString()
                Result2 = dr("Result2").ToString()
                Cost = IIf(IsDBNull(dr("Cost")) = True, 0, dr("Cost"))
            End If
            Allow = False
            NewRow = dgvTest.RowCount
            ' Records with no test id are headers and fall through to be added below without a
            ' range lookup.
            If IsDBNull(dr("TestId")) OrElse dr("TestId") = 0 Then
            ElseIf Not IsNothing(dr("IsSubGroup")) AndAlso Not IsDBNull(dr("IsSubGroup")) AndAlso dr("IsSubGroup") = "Y" Then
                NewRow = dgvTest.RowCount
                ' Sub-group rows are labels only: result, unit and range cells are blank or zero,
                ' and the loop moves to the next record without the tagging done for other rows.
                dgvTest.Rows.Add(New String() {"False", " ", dr("CatagoryId"), dr("TestGroupId"), dr("Revision"), dr("TestId"), "", dr("TestName").ToString(), " ", "", "", "", "", "", "", "", "", 0, 0, 0, 0, 0, 0, IIf(IsDBNull(dr("IsSubGroup").ToString()), "N", dr("IsSubGroup").ToString()), dr("PrintInReport"), "", dr("CatagoryName").ToString(), LowerRange, UpperRange, MinRange, MaxRange, False, ""})
                dgvTest.Rows(NewRow).Cells("CatagoryId").Value = dr("CatagoryId")
                dgvTest.Rows(NewRow).DefaultCellStyle.ForeColor = Color.RoyalBlue
                dgvTest.Rows(NewRow).Cells("TestName").Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                Continue While
            Else
                ' Allow was set False just above, so a test is added only if Normal_Range leaves
                ' Allow True; the gender is passed as its first letter.
                Normal_Range(dr("TestId"), cmbGender.Text.Substring(0, 1))
                If Allow = False Then Continue While
            End If
            NewRow = dgvTest.RowCount
            ' Header rows never carry a default result.
            If IsDBNull(dr("TestId")) OrElse Val(dr("TestId")) = 0 Then DefaultValue = ""
            If lblmode.Text = "INS" OrElse AddNewProfile = True Then
                ' In insert or new-profile mode with cost by group ("G"), the header takes the
                ' cost of the group's highest revision; for revisions 1 and 3 the cost comes from
                ' revision 3, and with no rows the revision used is 0.
                If (IsDBNull(dr("TestId")) OrElse dr("TestId") = 0) AndAlso txtCostOn.Tag = "G" Then
                    Mstr = "select Max(Revision) As Rev From MstTestGroup Where TestGroupId = " & dr("TestGroupId") & " Group By TestGroupId"
                    DrCost = ExecuteReader(Mstr)
                    Totald = 0
                    If DrCost.Read Then Totald = DrCost("Rev")
                    DrCost.Close()
                    Mstr = "Select Cost From MstTestGroup Where TestGroupId= " & dr("TestGroupId") & " and Revision = " & Totald
                    DrCost = ExecuteReader(Mstr)
                    If DrCost.Read Then Cost = IIf(IsDBNull(DrCost("Cost")), 0, DrCost("Cost"))
                    DrCost.Close()
                End If
            End If
            If lblmode.Text = "INS" Or AddNewProfile Then
                ' With cost by test ("T"), each real test takes its own test cost, with null read
                ' as 0.
                If (IsDBNull(dr("TestId")) = False AndAlso dr("TestId") > 0 AndAlso txtCostOn.Tag = "T") Then
                    Cost = IIf(IsDBNull(dr("TestCost")) = True, 0, dr("TestCost"))
                End If
            End If
            ' The formula of the test coded "totaldlc" is kept in TotalDlcCode for later use.
            If dr("TestCode").ToString = "totaldlc" Then TotalDlcCode = dr("Formula").ToString
            ' The array order must match the grid's column order exactly, because values are
            ' placed by position.
            dgvTest.Rows.Add(New String() {"False", " ", dr("CatagoryId"), dr("TestGroupId"), dr("Revision"), dr("TestId"), dr("TestCode").ToString, dr("TestName").ToString(), " ", dr("Display").ToString(), DefaultValue, Result2, dr("Tvalue").ToString(), dr("NA").ToString(), dr("NORT").ToString(), dr("Unit").ToString(), NormalRange, Cost, 0, 0, 0, 0, 0, IIf(IsDBNull(dr("IsSubGroup").ToString()), "N", dr("IsSubGroup").ToString()), IIf(IsDBNull(dr("PrintInReport").ToString()), "N", dr("PrintInReport").ToString()), dr("Formula").ToString(), dr("CatagoryName").ToString(), LowerRange, UpperRange, MinRange, MaxRange, Validation, Remarks, dr("ResultInteger").ToString(), dr("ResultDecimal").ToString(), dr("UnitIfNumeric"), dr("Unit2").ToString, dr("DefaultValuePaste"), dr("DefaultValue").ToString, dr("GoToNext").ToString})
            Hematology = dr("HematologyAnalyser").ToString()
            ' The category set id is kept in the TestGroupId cell's Tag, or 0 when it is missing
            ' or not positive.
            If Not IsDBNull(dr("CatagorySetId")) AndAlso Val(dr("CatagorySetId")) > 0 Then
                dgvTest.Rows(NewRow).Cells("TestGroupId").Tag = dr("CatagorySetId").ToString()
            Else
                dgvTest.Rows(NewRow).Cells("TestGroupId").Tag = 0
            End If
            With dgvTest.Rows(NewRow)
                ' Analyser code, calculation and rounding settings go into cell Tags only when
                ' hematology data is on and the record has an analyser code.
                If HematologyData Then
                    If Hematology.Trim <> "" Then
                        dgvTest.Rows(NewRow).Cells("TestCode").Tag = Hematology
                        dgvTest.Rows(NewRow).Cells("Formula").Tag = dr("HematologyCalculation").ToString()
                        dgvTest.Rows(NewRow).Cells("TResultInteger").Tag = dr("HematologyInteger").ToString()
                        dgvTest.Rows(NewRow).Cells("TResultDecimal").Tag = dr("HematologyDecimal").ToString()
                    End If
                End If
                ' Compulsory and AbNormal flags are stored as "1"/"0" Tags for later checks.
                If dr("Compulsory") Then dgvTest.Rows(NewRow).Cells("TValidation").Tag = "1" Else dgvTest.Rows(NewRow).Cells("TValidation").Tag = "0"
                If dr("AbNormal") Then dgvTest.Rows(NewRow).Cells("Tvalue").Tag = "1" Else dgvTest.Rows(NewRow).Cells("Tvalue").Tag = "0"
                ' Text results turn red when marked "A"; numeric results turn red outside the
                ' range, which is skipped when both bounds are equal. With bounds 4 and 10, a
                ' result of 12 is red.
                If dgvTest.Rows(NewRow).Cells("NORT").Value = "T" Then
                    If dgvTest.Rows(NewRow).Cells("NA").Value = "A" Then dgvTest("TestResult", NewRow).Style.ForeColor = Color.Red
                ElseIf IsNumeric(dgvTest("TestResult", NewRow).Value) AndAlso LowerRange <> UpperRange Then
                    If Val(dgvTest("TestResult", NewRow).Value) < LowerRange OrElse Val(dgvTest("TestResult", NewRow).Value) > UpperRange Then dgvTest("TestResult", NewRow).Style.ForeColor = Color.Red
                End If
                ' The ApproxResult column is shown once any record has Display "Y" and is not
                ' hidden again here.
                If dr("Display").ToString() = "Y" AndAlso Not dgvTest.Columns("ApproxResult").Visible Then
                    dgvTest.Columns("ApproxResult").Visible = True
                End If
                If Not IsDBNull(dr("TestCode")) Then
                    If Trim(dr("TestCode")).Length > 0 Then
                        Mstr = ""
                        ' Each coded test is assigned in Rslt as "[code]=value", so formulas can
                        ' refer to it; a code HB with result 13.5 gives "[HB]=13.5", and
                        ' non-numeric results give 0.
                        If IsNumeric(.Cells("TestResult").Value) Then
                            Mstr = "[" & .Cells("TestCode").Value & "]=" & IIf(.Cells("TestResult").Value = "", 0, .Cells("TestResult").Value)
                        Else
                            Mstr = "[" & .Cells("TestCode").Value & "]=0"
                        End If
                        Rslt.ExecuteStatement(Mstr)
                    End If
                End If
                ' Category headers are styled, shown with a "[+]" marker, and the matching
                ' dgvCatagory row is marked selected with its set id.
                If IsDBNull(dr("TestGroupId")) OrElse dr("TestGroupId") = 0 Then
                    .Cells("TestName").Value = dr("CatPrintingName").ToString()
                    .DefaultCellStyle.ForeColor = Color.Green
                    .DefaultCellStyle.BackColor = Color.PeachPuff
                    .Cells("TestName").Style.Font = New Font("Courier New", 12, FontStyle.Bold)
                    .Cells("TestName").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Cells("PlusMinus").Value = "[+]"
                    .Cells("PlusMinus").Tag = "+"
                    If Not IsDBNull(dr("CatagoryId")) Then
                        For i As Integer = 0 To dgvCatagory.RowCount - 1
                            If dgvCatagory.Rows(i).Cells("CatId").Value = dr("CatagoryId") Then
                                dgvCatagory.Rows(i).Cells("CatSetId").Value = dr("CatagorySetId")
                                dgvCatagory.Rows(i).Cells("CatSel").Value = "1"
                                Exit For
                            End If
                        Next
                    End If
                    dgvTest.Rows(NewRow).Visible = True
                ElseIf IsDBNull(dr("TestId")) OrElse dr("TestId") = 0 Then
                    .Cells("TestName").Value = dr("PrintingName").ToString()
                    .DefaultCellStyle.ForeColor = Color.Blue
                    .Cells("TestName").Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
                    .Cells("TestName").Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    ' HideTest hides group and test rows but never category headers, which are set
                    ' visible above.
                    If HideTest Then dgvTest.Rows(NewRow).Visible = False
                Else
                    If HideTest Then dgvTest.Rows(NewRow).Visible = False
                End If
            End With
        End While
        dr.Close()
        ' Charges are recalculated only for a new profile added while the grid has focus.
        If dgvTest.Focused AndAlso AddNewProfile Then Cal_Charge()
    End Sub
End Class
