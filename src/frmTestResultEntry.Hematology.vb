' Reads blood-count output that lands in rtbHematologyData, takes the sample number and the counts
' out of it in one of three layouts chosen by ShortName, and stores each count in HCalc under a
' bracketed test name. PasteValue then works out every row of the dgvTest grid from those names,
' colours it against its range and formats it through RetValue. A parse goes ahead only when the
' sample number matches the lab number in cmbCaseNo, unless CCIData is set; dgvRS232_KeyPress sets
' it for the length of one Update_Data call. The rest moves focus between the entry boxes in a
' fixed order through MoveFocus, swaps the doctor boxes for their pick lists, pages a bound table
' with a CurrencyManager, and raises AskForPatientSave when patient details change.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every change of the box, so a transfer that arrives in pieces is parsed again each
    ''' time. Each layout first checks that enough lines are present and otherwise returns, leaving
    ''' the text to grow.
    ''' </summary>
    Private Sub rtbHematologyData_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbHematologyData.TextChanged
        If rtbHematologyData.Text = "" Then Exit Sub
        ' When the box stands at (20, 19), each non-empty change asks whether to go on. No leaves
        ' the text as it is.
        If rtbHematologyData.Location = New Point(20, 19) Then
            If MsgBox("Continue Process", MsgBoxStyle.YesNo) = vbYes Then

            Else
                Exit Sub
            End If
        End If
        ' The text is split at line feeds. The line counts and fixed line positions used below all
        ' refer to this array.
        Dim strText As String() = rtbHematologyData.Text.Split(vbLf)
        Select Case UCase(ShortName)
            Case "PERFECT"
                ' This layout needs more than 105 lines. A shorter buffer pauses the UI thread for
                ' 500 ms and waits for the next change.
                If strText.Length > 105 Then
                Else
                    System.Threading.Thread.Sleep(500)
                    Exit Sub
                End If
                Dim IdxDataStart, IdxDataEnd As Integer
                Dim IdxResultStart, IdxResultEnd As Integer
                IdxDataStart = rtbHematologyData.Text.IndexOf("<smpinfo>")
                IdxDataEnd = rtbHematologyData.Text.IndexOf("</smpinfo>")
                IdxResultStart = rtbHematologyData.Text.IndexOf("<smpresults>")
                IdxResultEnd = rtbHematologyData.Text.IndexOf("</smpresults>")
                ' Both tag pairs must be present and in order. Each substring starts at its
                ' opening tag and stops just before its closing tag.
                If IdxDataStart < 0 OrElse IdxDataEnd < IdxDataStart Then Exit Sub
                If IdxResultStart < 0 OrElse IdxResultEnd < IdxResultStart Then Exit Sub
                Dim strData, strResult As String
                strData = rtbHematologyData.Text.Substring(IdxDataStart, IdxDataEnd - IdxDataStart)
                strResult = rtbHematologyData.Text.Substring(IdxResultStart, IdxResultEnd - IdxResultStart)
                Dim strData_Row As String() = strData.Split(vbLf)
                Dim strResult_Row As String() = strResult.Split(vbLf)
                Dim strSmpId As String = ""
                For ii As Integer = 0 To strData_Row.Length - 1
                    ' The first data row whose text contains ID anywhere gives the sample id. The
                    ' +3 skips the three characters of "<v>": with "<v>S0042</v>" the substring is
                    ' "S0042". With no such row the id stays empty and its number becomes 0.
                    If strData_Row(ii).Contains("ID") Then
                        Dim idxSmpIdStart As Integer = strData_Row(ii).IndexOf("<v>")
                        Dim idxSmpIdEnd As Integer = strData_Row(ii).IndexOf("</v>")
                        strSmpId = strData_Row(ii).Substring(idxSmpIdStart + 3, idxSmpIdEnd - idxSmpIdStart - 3)
                        Exit For
                    End If
                Next
                Dim strDate As String = ""
                For ii As Integer = 0 To strData_Row.Length - 1
                    If strData_Row(ii).Contains("DATE") Then
                        Dim idxSmpIdStart As Integer = strData_Row(ii).IndexOf("<v>")
                        Dim idxSmpIdEnd As Integer = strData_Row(ii).IndexOf("</v>")
                        strDate = strData_Row(ii).Substring(idxSmpIdStart + 3, idxSmpIdEnd - idxSmpIdStart - 3)
                        Exit For
                    End If
                Next
                Dim strSmpId_NoOnly As String = ""
                ' Every non-digit is dropped before Val. "S0042" becomes "0042", which gives 42,
                ' so it matches a lab number typed as 42.
                For ii As Integer = 1 To strSmpId.Length
                    If IsNumeric(Mid(strSmpId, ii, 1)) = True Then
                        strSmpId_NoOnly = strSmpId_NoOnly & Mid(strSmpId, ii, 1)
                    End If
                Next
                Dim SmpId_No As Integer = Val(strSmpId_NoOnly)
                ' CCIData set skips the lab-number comparison. Here only dgvRS232_KeyPress sets
                ' it, around Update_Data.
                If CCIData = True OrElse SmpId_No = Val(cmbCaseNo.Text) Then
                    Dim TestName As String = ""
                    For ii As Integer = 0 To strResult_Row.Length - 1
                        Dim IdxResultNameStart As Integer = strResult_Row(ii).IndexOf("<n>")
                        Dim IdxResultNameEnd As Integer = strResult_Row(ii).IndexOf("</n>")
                        ' Rows without a complete <n>…</n> name are skipped. Other rows of the
                        ' results block pass through harmlessly.
                        If IdxResultNameStart < 0 OrElse IdxResultNameEnd < IdxResultNameStart Then Continue For
                        Dim strResultName As String = strResult_Row(ii).Substring(IdxResultNameStart + 3, IdxResultNameEnd - IdxResultNameStart - 3)
                        ' Maps the result names of this layout onto the grid's test names, for
                        ' example LA to LY1 and RDWR to RDW. Names not listed are ignored.
                        Select Case strResultName
                            Case "WBC"
                                TestName = "WBC"
                            Case "LA"
                                TestName = "LY1"
                            Case "MA"
                                TestName = "MO1"
                            Case "GA"
                                TestName = "GR1"
                            Case "LR"
                                TestName = "LY2"
                            Case "MR"
                                TestName = "MO2"
                            Case "GR"
                                TestName = "GR2"

                            Case "RBC"
                                TestName = "RBC"
                            Case "HGB"
                                TestName = "HGB"
                            Case "HCT"
                                TestName = "HCT"
                            Case "MCV"
                                TestName = "MCV"
                            Case "MCH"
                                TestName = "MCH"
                            Case "MCHC"
                                TestName = "MCHC"
                            Case "RDWR"
                                TestName = "RDW"

                            Case "PLT"
                                TestName = "PLT"
                            Case "PCT"
                                TestName = "PCT"
                            Case "MPV"
                                TestName = "MPV"
                            Case "PDW"
                                TestName = "PDW"
                            Case Else
                                Continue For
                        End Select
                        Dim IdxResultValueStart As Integer = strResult_Row(ii).IndexOf("<v>")
                        Dim IdxResultValueEnd As Integer = strResult_Row(ii).IndexOf("</v>")
                        Dim strResultValue As String = strResult_Row(ii).Substring(IdxResultValueStart + 3, IdxResultValueEnd - IdxResultValueStart - 3)
                        ' Val reads the leading number of the value, so "7.4" sends "[WBC]=7.4".
                        ' Text that does not start with a number sends 0.
                        HCalc.ExecuteStatement("[" & TestName & "]=" & Val(strResultValue))
                    Next
                    ' Recalculates the whole grid from the values just stored in HCalc.
                    PasteValue()
                Else
                    MsgBox("Data of Different Lab No Can't Accept ! ! ! ")
                    Exit Sub
                End If
            Case "PARTH"
                If strText.Length > 45 Then
                    Dim PId As String = ""
                    Dim strID() As String = strText(17).Split(" "c)
                    Dim strSmpId_NoOnly As String = ""
                    For ii As Integer = 1 To strText(17).Length
                        If IsNumeric(Mid(strText(17), ii, 1)) = True Then
                            strSmpId_NoOnly = strSmpId_NoOnly & Mid(strText(17), ii, 1)
                        End If
                    Next
                    Dim SmpId_No As Integer = Val(strSmpId_NoOnly)
                    If SmpId_No = Val(cmbCaseNo.Text) Then
                        Dim TestName As String = ""
                        For ii As Integer = 18 To 45
                            Select Case ii
                                Case 18 : TestName = "WBC"
                                Case 40 : TestName = "LY1"
                                Case 41 : TestName = "MO1"
                                Case 42 : TestName = "GR1"
                                Case 43 : TestName = "LY2"
                                Case 44 : TestName = "MO2"
                                Case 45 : TestName = "GR2"
                                Case 29 : TestName = "RBC"
                                Case 30 : TestName = "HGB"
                                Case 31 : TestName = "HCT"
                                Case 32 : TestName = "MCV"
                                Case 33 : TestName = "MCH"
                                Case 34 : TestName = "MCHC"
                                Case 35 : TestName = "RDW"
                                Case 36 : TestName = "PLT"
                                Case 37 : TestName = "PCT"
                                Case 38 : TestName = "MPV"
                                Case 39 : TestName = "PDW"
                                Case Else
                                    Continue For
                            End Select
                            ' Every H and L is removed before Val, which strips a high or low
                            ' flag: " 12.3H" becomes "12.3".
                            HCalc.ExecuteStatement("[" & TestName & "]=" & Val(Replace(Replace(strText(ii).Trim, "H", ""), "L", "")))
                        Next
                        PasteValue()
                    Else
                        MsgBox("Data of Different Lab No Can't Accept ! ! ! ")
                        Exit Sub
                    End If
                Else
                    System.Threading.Thread.Sleep(500)
                    Exit Sub
                End If

            Case Else
                If strText.Length > 20 AndAlso strText(20) <> "" AndAlso Asc(strText(20).Substring(0, 1)) = 3 Then
                    Dim PId As String = ""
                    If Val(strText(1)) = Val(cmbCaseNo.Text) Then
                        Dim TestName As String = ""
                        For ii As Integer = 2 To 19
                            Select Case ii
                                Case 2 : TestName = "WBC"
                                Case 3 : TestName = "LY1"
                                Case 4 : TestName = "MO1"
                                Case 5 : TestName = "GR1"
                                Case 6 : TestName = "LY2"
                                Case 7 : TestName = "MO2"
                                Case 8 : TestName = "GR2"
                                Case 9 : TestName = "RBC"
                                Case 10 : TestName = "HGB"
                                Case 11 : TestName = "HCT"
                                Case 12 : TestName = "MCV"
                                Case 13 : TestName = "MCH"
                                Case 14 : TestName = "MCHC"
                                Case 15 : TestName = "RDW"
                                Case 16 : TestName = "PLT"
                                Case 17 : TestName = "PCT"
                                Case 18 : TestName = "MPV"
                                Case 19 : TestName = "PDW"
                                Case Else
                                    Continue For
                            End Select
                            HCalc.ExecuteStatement("[" & TestName & "]=" & Val(Replace(Replace(strText(ii).Trim, "H", ""), "L", "")))
                        Next
                        PasteValue()
                    Else
                        MsgBox("Data of Different Lab No Can't Accept ! ! ! ")
                        Exit Sub
                    End If
                Else
                    System.Threading.Thread.Sleep(500)
                    Exit Sub
                End If
        End Select
        ' Clearing the box raises TextChanged again, which stops at the empty-text check. Only
        ' full parses reach here; short buffers, tag failures and sample-number mismatches exit
        ' earlier and keep the text for the next event.
        rtbHematologyData.Text = ""
    End Sub
    ''' <summary>
    ''' Fills TestResult for every dgvTest row whose TestCode tag is set. The value comes from HCalc
    ''' evaluating either the row's Formula tag or just "[code]", so a formula row can combine
    ''' counts stored by the parser.
    ''' </summary>
    Private Sub PasteValue()
        Dim ExFml As String = ""
        For jj As Integer = 0 To dgvTest.RowCount - 1
            If dgvTest.Rows(jj).Cells("TestCode").Tag <> "" Then
                If Len(Trim(dgvTest.Rows(jj).Cells("Formula").Tag)) > 0 Then
                    ExFml = Trim(dgvTest.Rows(jj).Cells("Formula").Tag)
                Else
                    ' With no formula, "[code]" returns whatever was stored under that test name,
                    ' for example "[HGB]".
                    ExFml = "[" & Trim(dgvTest.Rows(jj).Cells("TestCode").Tag) & "]"
                End If
                Dim NewFml As String = ""
                ' A second formula is built only when the Formula cell names the row's own test
                ' code. In it every * becomes /, or, if there is no *, every / becomes *:
                ' "[HGB]*10" turns into "[HGB]/10".
                If Len(Trim(dgvTest.Rows(jj).Cells("Formula").Value)) > 0 AndAlso dgvTest.Rows(jj).Cells("Formula").Value.contains(dgvTest.Rows(jj).Cells("TestCode").Value) Then
                    NewFml = dgvTest.Rows(jj).Cells("Formula").Value
                    If NewFml.Contains("*") Then
                        NewFml = NewFml.Replace("*", "/")
                    ElseIf NewFml.Contains("/") Then
                        NewFml = NewFml.Replace("/", "*")
                    End If
                End If
                ' Rounded to the number of decimals held in the TResultDecimal tag.
                dgvTest.Rows(jj).Cells("TestResult").Value = Math.Round(HCalc.Eval(ExFml), CInt(dgvTest("TResultDecimal", jj).Tag))
                dgvTest("TestResult", jj).Style.ForeColor = Color.Black
                ' Rows marked "T" in NORT are coloured from the NA cell alone. Other rows are
                ' checked against their numeric range.
                If dgvTest.Rows(jj).Cells("NORT").Value = "T" Then
                    If dgvTest.Rows(jj).Cells("NA").Value = "A" Then dgvTest("TestResult", jj).Style.ForeColor = Color.Red
                Else
                    ' Equal lower and upper limits count as no range, so the result stays black.
                    If IsNumeric(dgvTest("TestResult", jj).Value) AndAlso dgvTest("TLowerRange", jj).Value <> dgvTest("TUpperRange", jj).Value Then
                        If Val(dgvTest("TestResult", jj).Value) < dgvTest("TLowerRange", jj).Value OrElse Val(dgvTest("TestResult", jj).Value) > dgvTest("TUpperRange", jj).Value Then
                            dgvTest("TestResult", jj).Style.ForeColor = Color.Red
                        End If
                    End If
                    ' Formatting follows the colour check, which compared the unformatted value.
                    If IsNumeric(dgvTest("TestResult", jj).Value) Then dgvTest("TestResult", jj).Value = RetValue(dgvTest("TestResult", jj).Value, dgvTest("TResultInteger", jj).Tag, dgvTest("TResultDecimal", jj).Tag)
                End If
                If NewFml <> "" Then
                    ' The test's own bracketed code in the second formula is replaced by the shown
                    ' result, which is then evaluated through the [R2Fml] name. With result 14.2,
                    ' "[HGB]/10" sends "[R2Fml]=14.2/10".
                    NewFml = NewFml.Replace("[" & Trim(dgvTest.Rows(jj).Cells("TestCode").Value) & "]", dgvTest.Rows(jj).Cells("TestResult").Value)
                    HCalc.ExecuteStatement("[R2Fml]=" & NewFml)
                    dgvTest.Rows(jj).Cells("TestResult2").Value = Math.Round(HCalc.Eval("[R2Fml]"), CInt(dgvTest("TResultDecimal", jj).Value))
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' The doctor text box gives way to the gridDoctor pick list, carrying its text over so the
    ''' search starts from it.
    ''' </summary>
    Private Sub txtDoctor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoctor.GotFocus
        txtDoctor.Visible = False : gridDoctor.Visible = True
        gridDoctor.TextBox1.Text = txtDoctor.Text : gridDoctor.Focus()
    End Sub
    Private Sub txtDoctor2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoctor2.GotFocus
        txtDoctor2.Visible = False : gridDoctor2.Visible = True
        gridDoctor2.TextBox1.Text = txtDoctor2.Text
        gridDoctor2.Focus()
    End Sub
    ''' <summary>
    ''' Down goes to the second doctor only when Doctor2Enabled is set, otherwise to the test search
    ''' box.
    ''' </summary>
    Private Sub txtDoctor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDoctor.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Up Then txtMobNo.Focus()
        If e.KeyCode = Windows.Forms.Keys.Down Then
            If Doctor2Enabled = True Then
                gridDoctor2.Focus()
            Else
                txtSearchCatagory.Focus()
            End If
        End If
    End Sub
    Private Sub txtDoctor2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDoctor2.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Up Then gridDoctor.TextBox1.Focus()
        If e.KeyCode = Windows.Forms.Keys.Down Then txtSearchCatagory.Focus()
    End Sub
    ''' <summary>
    ''' Leaving the box by any route also puts the pick list back in its place.
    ''' </summary>
    Private Sub txtDoctor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoctor.LostFocus
        txtDoctor.Visible = False : gridDoctor.Visible = True
    End Sub
    Private Sub txtDoctor2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoctor2.LostFocus
        txtDoctor2.Visible = False : gridDoctor2.Visible = True
    End Sub
    ''' <summary>
    ''' Both print-panel buttons share this hint and the Up-arrow return to dgvPrint below.
    ''' </summary>
    Private Sub btnPrint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.GotFocus, btnPrint.GotFocus
        lblPrint.Text = "Press Up Arrow Key For Selection"
    End Sub
    Private Sub btnPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnCancel.KeyDown, btnPrint.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Up Then dgvPrint.Focus()
    End Sub
    ''' <summary>
    ''' Showing the print panel puts focus on Print, so Enter prints at once.
    ''' </summary>
    Private Sub pnlPrint_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlPrint.VisibleChanged
        If pnlPrint.Visible = True Then btnPrint.Focus()
    End Sub
    ''' <summary>
    ''' Binds the lab number and date to the table's CaseNo and EntDate, then moves the
    ''' CurrencyManager to the row matching the values shown before binding. When no row matches, ii
    ''' ends at Rows.Count.
    ''' </summary>
    Private Sub BindControl(ByVal myTable As DataTable)
        Dim ii As Integer
        Dim CurCaseNo As String = cmbCaseNo.Text
        Dim CurDate As Date = dtpDate.Value
        cmbCaseNo.DataBindings.Add("Text", myTable, "CaseNo")
        dtpDate.DataBindings.Add("Text", myTable, "EntDate")
        myCurrencyManager = BindingContext(myTable)
        For ii = 0 To myTable.Rows.Count - 1
            If myTable.Rows(ii)("CaseNo") = CurCaseNo AndAlso myTable.Rows(ii)("EntDate") = CurDate Then
                Exit For
            End If
        Next
        myCurrencyManager.Position = ii
    End Sub

    ''' <summary>
    ''' The four Move methods use the CurrencyManager passed in, not the field of the same name.
    ''' Next and Previous stop at the ends with a message.
    ''' </summary>
    Private Sub MoveNext(ByVal myCurrencyManager As System.Windows.Forms.CurrencyManager)
        If myCurrencyManager.Position = myCurrencyManager.Count - 1 Then
            MessageBox.Show("You're at end of the records")
        Else
            myCurrencyManager.Position += 1
        End If
    End Sub
    Private Sub MoveFirst(ByVal myCurrencyManager As System.Windows.Forms.CurrencyManager)
        myCurrencyManager.Position = 0
    End Sub

    Private Sub MovePrevious(ByVal myCurrencyManager As System.Windows.Forms.CurrencyManager)
        If myCurrencyManager.Position = 0 Then
            MessageBox.Show("You're at the beginning of the records.")
        Else
            myCurrencyManager.Position -= 1
        End If

    End Sub

    Private Sub MoveLast(ByVal myCurrencyManager As System.Windows.Forms.CurrencyManager)
        myCurrencyManager.Position = myCurrencyManager.Count - 1
    End Sub
    ''' <summary>
    ''' Takes the CatagorySetId of the row under the cursor and adds that profile set's tests.
    ''' </summary>
    Private Sub dgvProfileSet_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvProfileSet.MouseDoubleClick
        Dim ProfileSetId As Integer = 0
        ProfileSetId = dgvProfileSet("CatagorySetId", dgvProfileSet.CurrentRow.Index).Value
        AddFromProfileSet(ProfileSetId)
    End Sub
    ''' <summary>
    ''' Vl is the text to format, Int the least number of integer digits and Dec the fixed number of
    ''' decimals; zero means no rule for that part. With "7.456", Int 2 and Dec 1, the pattern is
    ''' "00.0", which gives "07.5". With both zero the text is returned untouched. Text that Val
    ''' cannot read formats as 0.
    ''' </summary>
    Private Function RetValue(ByVal Vl As String, ByVal Int As Integer, ByVal Dec As Integer) As String
        Dim NewVl As String = Vl
        Dim VlDb As Double = Val(Vl)
        If Int = 0 AndAlso Dec = 0 Then
            NewVl = Vl
        ElseIf Int = 0 AndAlso Dec <> 0 Then
            NewVl = VlDb.ToString("0." & StrDup(Dec, "0"))
        ElseIf Int <> 0 AndAlso Dec = 0 Then
            NewVl = VlDb.ToString(StrDup(Int, "0"))
        ElseIf Int <> 0 AndAlso Dec <> 0 Then
            NewVl = VlDb.ToString(StrDup(Int, "0") & "." & StrDup(Dec, "0"))
        End If
        Return NewVl
    End Function
    Private Sub cmbCollectionType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCollectionType.GotFocus
        GotColor(cmbCollectionType)
    End Sub
    Private Sub cmbCollectionType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCollectionType.KeyDown
        ' Left and Right move on from this list, because Up and Down choose its item.
        If e.KeyCode = Windows.Forms.Keys.Left Then txtMobNo.Focus()
        If e.KeyCode = Windows.Forms.Keys.Right Then txtDoctor.Focus()
    End Sub
    Private Sub cmbCollectionType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCollectionType.KeyPress
        ' Enter moves on but is not marked handled.
        If e.KeyChar = Chr(Keys.Enter) Then txtDoctor.Focus()
        ' Backspace is left to the combo box. C or R fills in the full text, suppresses the typed
        ' key and moves on to txtDoctor.
        If Asc(e.KeyChar) = 8 Then
        ElseIf UCase(e.KeyChar) = "C" OrElse UCase(e.KeyChar) = "R" Then
            Select Case UCase(e.KeyChar)
                Case Is = "C" : cmbCollectionType.Text = "SAMPLE COLLECTED" : e.Handled = True
                Case Is = "R" : cmbCollectionType.Text = "SAMPLE RECEIVED" : e.Handled = True
            End Select
            txtDoctor.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Moves from an entry box to the next one (Step 1) or the one before (Step -1) in the order
    ''' they stand on the form, passing over those hidden or switched off: date, lab number,
    ''' patient, age, gender, mobile, collection, references, profiles, charges, Save.
    ''' </summary>
    Private Sub MoveFocus(ByVal Ctrl As Object, ByVal [Step] As Integer)
        ' Index order in this array is the focus order, starting with dtpDate at 0, cmbCaseNo at 1
        ' and txtInvoiceNo at 2. A control not in the array leaves focus where it is.
        Dim Order() As Control = {dtpDate, cmbCaseNo, txtInvoiceNo, txtPatientName, txtAddress, txtAge, txtMonths, txtDays, cmbAgeType, cmbGender, txtMobNo, cmbCollectionType, txtDoctor, txtDoctor2, txtSearchCatagory, dgvCatagory, gridCollectionman, cmbChargeType, txtCharge, txtDiscPer, txtDiscount, txtServiceChargePer, txtServiceCharge, txtPayableAmount, txtAdvance, txtDueAmount, txtExpenses, btnSave}
        Dim i As Integer = Array.IndexOf(Order, Ctrl)
        If i < 0 Then Exit Sub
        ' Steps over hidden or disabled entries, but the loop ends on index 0 or the last index
        ' whatever their state. From txtAge (5) with Step 1, a hidden txtMonths (6) and txtDays
        ' (7) lead to cmbAgeType (8).
        Do
            i += [Step]
        Loop While i > 0 AndAlso i < Order.Length - 1 AndAlso Not (Order(i).Visible AndAlso Order(i).Enabled)
        ' Stepping back from dtpDate gives -1 and stepping on from btnSave gives the array length.
        ' Both leave focus where it is.
        If i >= 0 AndAlso i < Order.Length Then Order(i).Focus()
    End Sub

    Private Sub Entry_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAgeType.GotFocus, cmbCaseNo.GotFocus, cmbChargeType.GotFocus, cmbGender.GotFocus, dtpDate.GotFocus, txtAdvance.GotFocus, txtAge.GotFocus, txtCharge.GotFocus, txtDays.GotFocus, txtDiscPer.GotFocus, txtDiscount.GotFocus, txtDueAmount.GotFocus, txtExpenses.GotFocus, txtMobNo.GotFocus, txtMonths.GotFocus, txtPatientName.GotFocus, txtPayableAmount.GotFocus, txtSearchCatagory.GotFocus, txtServiceCharge.GotFocus, txtServiceChargePer.GotFocus, gridDoctor.TGotFocus, gridDoctor2.TGotFocus
        ' The due amount keeps the colour that tells whether anything is due.
        If sender IsNot txtDueAmount Then GotColor(sender)
        ' Selecting all of the text lets the first key typed replace the old value.
        If TypeOf sender Is TextBox Then sender.SelectAll()
    End Sub

    Private Sub Entry_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbChargeType.LostFocus, dtpDate.LostFocus, txtAdvance.LostFocus, txtCharge.LostFocus, txtDiscPer.LostFocus, txtDiscount.LostFocus, txtExpenses.LostFocus, txtPayableAmount.LostFocus, txtSearchCatagory.LostFocus, txtServiceCharge.LostFocus, txtServiceChargePer.LostFocus
        LostColor(sender)
    End Sub

    Private Sub Entry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpDate.KeyPress, txtAddress.KeyPress, txtAdvance.KeyPress, txtAge.KeyPress, txtCatCost.KeyPress, txtCharge.KeyPress, txtDays.KeyPress, txtDiscPer.KeyPress, txtDiscount.KeyPress, txtDueAmount.KeyPress, txtInvoiceNo.KeyPress, txtMobNo.KeyPress, txtMonths.KeyPress, txtPayableAmount.KeyPress, txtServiceCharge.KeyPress, txtServiceChargePer.KeyPress
        ' Number boxes take digits only, and amounts, percentages and ages one decimal point too.
        ' Enter goes on to the next box.
        If sender Is txtMobNo OrElse sender Is txtInvoiceNo Then
            ' These two boxes use onlynum and the other number boxes use onlynumber. The key is
            ' replaced by the character code it returns.
            e.KeyChar = Chr(onlynum(Asc(e.KeyChar)))
        ElseIf TypeOf sender Is TextBox AndAlso sender IsNot txtAddress Then
            e.KeyChar = Chr(onlynumber(Asc(e.KeyChar), sender))
        End If
        ' Enter is checked after the filter above and marked handled, so the box does not get a
        ' line break or a beep.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            MoveFocus(sender, 1)
        End If
    End Sub

    Private Sub Entry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbAgeType.KeyDown, cmbCaseNo.KeyDown, cmbChargeType.KeyDown, cmbGender.KeyDown, txtAdvance.KeyDown, txtAge.KeyDown, txtCharge.KeyDown, txtDiscPer.KeyDown, txtDiscount.KeyDown, txtDueAmount.KeyDown, txtExpenses.KeyDown, txtMobNo.KeyDown, txtPayableAmount.KeyDown, txtServiceCharge.KeyDown, txtServiceChargePer.KeyDown
        ' Up and Down move between the boxes. In a list Up and Down pick the item, so there Left and
        ' Right move on, as in the collection type. The expenses box has no KeyPress, so Enter is
        ' taken here.
        If TypeOf sender Is ComboBox AndAlso sender IsNot cmbCaseNo Then
            If e.KeyCode = Keys.Left Then MoveFocus(sender, -1)
            If e.KeyCode = Keys.Right Then MoveFocus(sender, 1)
        Else
            If e.KeyCode = Keys.Up Then MoveFocus(sender, -1)
            If e.KeyCode = Keys.Down Then MoveFocus(sender, 1)
        End If
        If sender Is txtExpenses AndAlso e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            MoveFocus(sender, 1)
        End If
    End Sub

    Private Sub Combo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbAgeType.KeyPress, cmbChargeType.KeyPress, cmbGender.KeyPress
        ' Enter goes on; a letter picks the first item that begins with it (M for Male, F.O.C. by F
        ' ...), and nothing else can be typed.
        If e.KeyChar = Chr(13) Then
            MoveFocus(sender, 1)
        ElseIf Asc(e.KeyChar) <> 8 AndAlso sender.FindString(e.KeyChar.ToString) >= 0 Then
            sender.SelectedIndex = sender.FindString(e.KeyChar.ToString)
        End If
        ' Every key except Backspace is marked handled, so letters only choose items and never go
        ' into the text.
        If Asc(e.KeyChar) <> 8 Then e.Handled = True
    End Sub

    Private Sub cmbCaseNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCaseNo.KeyPress
        ' Enter opens the patient under the typed lab number of the date, or a new entry under it.
        ' With Change Lab No ticked the number is only changed for the entry on screen.
        e.KeyChar = Chr(onlynum(Asc(e.KeyChar)))
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If chkChangeLabNo.Checked = False Then
                ' Loading may fill every box; the two flags are then cleared so loaded values are
                ' not taken for unsaved edits.
                LoadData(dtpDate.Value, cmbCaseNo.Text, False, "")
                AskForResultSave = False
                AskForPatientSave = False
            End If
            MoveFocus(cmbCaseNo, 1)
        End If
    End Sub

    Private Sub cmbCaseNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCaseNo.TextChanged
        ' Only a lab number typed with Change Lab No ticked, after the form has loaded, counts as
        ' a patient change.
        If ResultFormLoaded AndAlso chkChangeLabNo.Checked Then AskForPatientSave = True
    End Sub

    Private Sub cmbCaseNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCaseNo.LostFocus
        cmbCaseNo.BackColor = Color.LightCyan
    End Sub

    Private Sub dtpDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.TextChanged
        ' Loading or paging sets the date itself; only the user's change is to be saved.
        If ResultFormLoaded AndAlso LoadingData = False AndAlso PageUpPageDown = False Then AskForPatientSave = True
    End Sub

    Private Sub dtpDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.Leave
        ' A new entry takes the next lab (and invoice) number of the date chosen, as numbers may run
        ' by date or by month.
        If ResultFormLoaded AndAlso UCase(txtId.Text) = "NEW" AndAlso chkChangeLabNo.Checked = False Then
            cmbCaseNo.Text = New_LabNo_Or_Invoice("CaseNo", dtpDate.Value)
            ' The invoice number is renewed only when invoices are required on every bill.
            If InvoiceNoRequire AndAlso InvoiceNoOnEveryBill Then txtInvoiceNo.Text = New_LabNo_Or_Invoice("InvoiceNo", dtpDate.Value)
        End If
    End Sub

    Private Sub txtPatientName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPatientName.TextChanged
        ' Marks the patient unsaved for a new entry, or for any change once the result form has
        ' loaded.
        If EntryEditing = False OrElse ResultFormLoaded = True Then AskForPatientSave = True
        ' While a name is typed, earlier patients of that name are offered under it (Down goes into
        ' the list, Enter there takes one).
        If txtPatientName.Focused Then
            If txtPatientName.Text.Trim <> "" Then SearchPatient()
            ' The list shows only for a non-empty name that found rows. An empty name hides it
            ' without searching again.
            pnlPatient.Visible = txtPatientName.Text.Trim <> "" AndAlso dgvPatient.RowCount > 0
        End If
    End Sub

    Private Sub txtPatientName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPatientName.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            pnlPatient.Visible = False
            MoveFocus(txtPatientName, 1)
        End If
    End Sub

    Private Sub txtPatientName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPatientName.Leave
        ' Focus moving into dgvPatient (Down from the name) keeps the list open so a row can be
        ' picked.
        If dgvPatient.Focused = False Then pnlPatient.Visible = False
    End Sub
    Private Sub btnClose2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose2.Click
        ' Hides the panel of serial-port readings.
        pnlRS232.Hide()
    End Sub
    Private Sub dgvRS232_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvRS232.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            ' CCIData stays True only while Update_Data runs, so the lab-number check of the parse
            ' above is passed over for that call alone.
            CCIData = True
            Update_Data()
            CCIData = False
        End If
    End Sub
End Class
