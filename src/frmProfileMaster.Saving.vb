Partial Public Class frmProfileMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entry number taken from the first cell of the clicked grid row and passed to Fil_data.
    ''' </summary>
    Dim entno As Integer
    ''' <summary>
    ''' Index of the clicked grid row, kept as text and read back as a row index.
    ''' </summary>
    Dim rowid As String
    ''' <summary>
    ''' Form-level profile list filled by findrecord. ProcessData later finds, adds or deletes its
    ''' rows by CatagoryId, so the grid shows a save without a reload.
    ''' </summary>
    Dim Catds As New DataSet
    ''' <summary>
    ''' Set to True only after the main transaction commits, and reset to False at the start of
    ''' every ProcessData run.
    ''' </summary>
    Dim SaveOk As Boolean
    Private WithEvents dgv1 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Writes the profile in the mode held in lblmode (INS, EDIT or DEL) inside one transaction on
    ''' ConCommit. For biochemistry profiles it then rebuilds MstBioChemistry in a second
    ''' transaction, and it mirrors the change into Catds last. An exception before the first commit
    ''' rolls the whole save back and is reported by mode.
    ''' </summary>
    Private Sub ProcessData(ByVal e As System.EventArgs)
        SaveOk = False

        ' Closing first lets Open work even if ConCommit was left open. The command is bound to
        ' the new transaction, so every statement below commits or rolls back together.
        ConCommit.Close()
        ConCommit.Open()
        Trans = ConCommit.BeginTransaction()
        CmdCommit = ConCommit.CreateCommand()
        CmdCommit.Transaction = Trans
        CmdCommit.Connection = ConCommit

        Try

            ' When DoesRecordExist returns True for this id, the delete is refused: the mode goes
            ' back to EDIT and the transaction is rolled back. The Exit Sub still runs the Finally
            ' block, which closes the connection.
            If lblmode.Text = "DEL" Then
                If DoesRecordExist("MstCatagory", txtId.Text) = True Then
                    lblmode.Text = "EDIT"
                    Trans.Rollback()
                    Exit Sub
                End If
                ' The profile row and its test-group rows are removed in the same transaction, so
                ' a failure on either leaves both in place.
                CmdCommit.CommandText = "Delete From MstCatagory Where CatagoryId = " & txtId.Text
                CmdCommit.ExecuteNonQuery

                CmdCommit.CommandText = "Delete From MstCatagorySub Where CatagoryId = " & txtId.Text
                CmdCommit.ExecuteNonQuery
            Else
                If lblmode.Text = "INS" Then
                    ' A new id from Get_Id is written as a bare row so the Update below can fill
                    ' every column. This gives insert and edit one shared write path.
                    txtId.Text = Get_Id("MstCatagory", "CatagoryId")
                    CmdCommit.CommandText = "Insert Into MstCatagory (CatagoryId) Values (" & txtId.Text & ")"
                    CmdCommit.ExecuteNonQuery
                End If
                ' Blank charge boxes become 0 so the CDbl calls below do not fail. The boxes
                ' themselves are changed, so the zeros also reach the Catds row later.
                If IsNothing(txtCost.Text) OrElse txtCost.Text = "" Then
                    txtCost.Text = "0"
                End If
                If IsNothing(txtLabCharge.Text) OrElse txtLabCharge.Text = "" Then
                    txtLabCharge.Text = "0"
                End If
                If IsNothing(txtUrgentCharge.Text) OrElse txtUrgentCharge.Text = "" Then
                    txtUrgentCharge.Text = "0"
                End If
                If IsNothing(txtExpenses.Text) OrElse txtExpenses.Text = "" Then
                    txtExpenses.Text = "0"
                End If
                If IsNothing(txtCommission.Text) OrElse txtCommission.Text = "" Then
                    txtCommission.Text = "0"
                End If
                If IsNothing(txtDiscount.Text) OrElse txtDiscount.Text = "" Then
                    txtDiscount.Text = "0"
                End If
                Dim profilenoteid As Integer = 0
                ' The note is matched by the name shown in grdProfileNote, with single quotes
                ' doubled inside the literal.
                profilenoteid = ExecuteScalar("Select ProfileNoteId From MstProfileNote Where ProfileNoteName='" & Replace(grdProfileNote.TextBox1.Text, "'", "''") & "'")

                ' SqlData chooses the quoting style: single-quoted text with doubled apostrophes
                ' here, or double-quoted text with doubled double quotes in the other branch. In
                ' both branches CDbl reads each charge in the current culture and invariant
                ' formatting writes it with a point, so 12,5 typed under a comma-decimal culture
                ' is sent as 12.5. The YES combos become '1' or '0', and each CheckState goes in
                ' as its number, 0 for unchecked or 1 for checked.
                If SqlData = True Then
                    CmdCommit.CommandText = "Update MstCatagory Set  CatagoryName='" & Replace(txtCatagoryName.Text, "'", "''") & "'," & _
                    " PrintingName='" & Replace(txtPrintingName.Text, "'", "''") & "'," & _
                    " Cost=" & CDbl(txtCost.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                    " Labcharge=" & CDbl(txtLabCharge.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                    " UrgentCharge=" & CDbl(txtUrgentCharge.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                    " Expenses=" & CDbl(txtExpenses.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                    " Commission=" & CDbl(txtCommission.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                    " Discount=" & CDbl(txtDiscount.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                    " IsActive='" & IIf(CmbIsActive.SelectedItem = "YES", "1", "0") & "'," & _
                    " NoPrintUnit='" & chkNoPrintUnit.CheckState & "'," & _
                    " NoPrintNormalRange='" & chkNoPrintNormalRange.CheckState & "'," & _
                    " BioChemistry='" & chkBioChemistry.CheckState & "'," & _
                    " PrintTestHeading='" & IIf(cmbPrintTestHeading.SelectedItem = "YES", "1", "0") & "'," & _
                    " ProfileNoteId=" & profilenoteid & _
                    " Where CatagoryId=" & txtId.Text

                Else
                    ' Same statement as above, but text values are wrapped in double quotes and
                    ' any double quote inside them is doubled.
                    CmdCommit.CommandText = "Update MstCatagory Set  CatagoryName=""" & Replace(txtCatagoryName.Text, """", """""") & """" & "," & _
                    " PrintingName=""" & Replace(txtPrintingName.Text, """", """""") & """" & "," & _
                    " Cost=" & CDbl(txtCost.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                    " Labcharge=" & CDbl(txtLabCharge.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                    " UrgentCharge=" & CDbl(txtUrgentCharge.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                    " Expenses=" & CDbl(txtExpenses.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                    " Commission=" & CDbl(txtCommission.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                    " Discount=" & CDbl(txtDiscount.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                    " IsActive='" & IIf(CmbIsActive.SelectedItem = "YES", "1", "0") & "'," & _
                    " NoPrintUnit='" & chkNoPrintUnit.CheckState & "'," & _
                    " NoPrintNormalRange='" & chkNoPrintNormalRange.CheckState & "'," & _
                    " BioChemistry='" & chkBioChemistry.CheckState & "'," & _
                    " PrintTestHeading='" & IIf(cmbPrintTestHeading.SelectedItem = "YES", "1", "0") & "'," & _
                    " ProfileNoteId=" & profilenoteid & _
                    " Where CatagoryId=" & txtId.Text
                End If

                CmdCommit.ExecuteNonQuery

                'Delete SubGroup
                CmdCommit.CommandText = "Delete From MstCatagorySub Where CatagoryId = " & txtId.Text
                ' The test-group list is rebuilt from scratch. All existing sub rows for this
                ' profile are deleted, and the grid rows are inserted again below.
                CmdCommit.ExecuteNonQuery

                'Make Test Group Subgroup
                Dim TestGroupId As Integer = 0, Rev As Integer = 0
                Dim J As Integer
                ' Each grid row becomes one sub row pinned to the highest Revision of its test
                ' group, with Sr numbered from 1 in grid order. Three rows give Sr 1, 2 and 3.
                For J = 0 To dgvTest1.RowCount - 1
                    TestGroupId = dgvTest1.Rows(J).Cells("TestGroupId").Value
                    sql = "Select Max(Revision) From MstTestGroup Where TestGroupId=" & TestGroupId
                    Rev = ExecuteScalar(sql)
                    CmdCommit.CommandText = "Insert Into MstCatagorySub (Sr,CatagoryId,TestGroupId,Revision) Values(" & J + 1 & "," & txtId.Text & "," & TestGroupId & "," & Rev & ")"
                    CmdCommit.ExecuteNonQuery
                Next
                ' This runs before the commit, so an exception that escapes it reaches the outer
                ' Catch and rolls back the profile save as well.
                Call SaveToolStripMenuItem_Click(Me, e)
            End If

            Trans.Commit()
            SaveOk = True
            ' Names are trimmed and upper-cased before the prefix test. For example, " Biochem
            ' Panel" matches because its first seven characters become BIOCHEM.
            If Microsoft.VisualBasic.Left(txtCatagoryName.Text.ToUpper.Trim, 8) = "BIO-CHEM" OrElse _
                Microsoft.VisualBasic.Left(txtCatagoryName.Text.ToUpper.Trim, 7) = "BIOCHEM" OrElse _
               Microsoft.VisualBasic.Left(txtCatagoryName.Text.ToUpper.Trim, 10) = "BIO - CHEM" Then
              Try
                ' The first transaction is already committed, so the rebuild runs in a fresh one
                ' on the same open connection. If it fails, only the biochemistry rows are rolled
                ' back and the profile save stands.
                Trans.Dispose()
                Trans = ConCommit.BeginTransaction()
                CmdCommit.Transaction = Trans
                '-Add in Biochemistry Table for Report
                sql = "Delete From MstBioChemistry"
                CmdCommit.CommandText = sql
                CmdCommit.ExecuteNonQuery
                sql = "Select * From MstCatagorySub Where CatagoryId = " & txtId.Text & " Order By Sr"
                ' This local Catds hides the form-level one only inside this Try block. The list
                ' used further down is not touched.
                Dim Catds As New DataSet
                adp = DataAdapter(sql)
                adp.Fill(Catds)
                Dim Catid As Integer = 0
                Dim TestGrpId As Integer = 0
                Dim TestGrpRev As Integer = 0
                Dim TestSr As Integer = 0
                Dim K As Integer
                For K = 0 To Catds.Tables(0).Rows.Count - 1
                    ' Catid starts at 0, so the first sub row emits one header row with
                    ' TestGroupId, Revision and TestId all 0. Every row read here shares the same
                    ' CatagoryId, so no further profile headers follow.
                    If Catid <> Catds.Tables(0).Rows(K)("CatagoryId") Then
                        TestSr = TestSr + 1
                        sql = "Insert Into MstBioChemistry (Sr,CatagoryId,TestGroupId,Revision,TestId) Values(" & TestSr & "," & Catds.Tables(0).Rows(K)("CatagoryId") & ",0,0,0)"
                        CmdCommit.CommandText = sql
                        CmdCommit.ExecuteNonQuery
                    End If
                    Dim Testds As New DataSet
                    ' Tests are read for the exact group revision stored in the sub row, in SrNo
                    ' order, so the report follows the group's own test order.
                    sql = "Select TestGroupId,Revision,MstTestGroupSub.TestId From MstTestGroupSub Left Outer Join MstTest on MstTestGroupSub.TestId=MstTest.TestId Where MstTestGroupSub.TestGroupId=" & Catds.Tables(0).Rows(K)("TestGroupId") & " And MstTestGroupSub.Revision = " & Catds.Tables(0).Rows(K)("Revision") & " Order By MstTestGroupSub.TestGroupId,MstTestGroupSub.SrNo"
                    adp = DataAdapter(sql)
                    adp.Fill(Testds)
                    Dim J As Integer
                    For J = 0 To Testds.Tables(0).Rows.Count - 1
                        ' A row with TestId 0 marks the start of each new test group, then every
                        ' test gets its own row, with Sr counting across all of them. For groups A
                        ' (tests t1, t2) and B (t3), Sr runs 1 profile header, 2 A header, 3 t1, 4
                        ' t2, 5 B header, 6 t3.
                        If TestGrpId <> Testds.Tables(0).Rows(J)("TestGroupId") Then
                            TestSr = TestSr + 1
                            sql = "Insert Into MstBioChemistry (Sr,CatagoryId,TestGroupId,Revision,TestId) Values (" & TestSr & "," & Catds.Tables(0).Rows(K)("CatagoryId") & "," & Testds.Tables(0).Rows(J)("TestGroupId") & "," & Testds.Tables(0).Rows(J)("Revision") & ",0)"
                            CmdCommit.CommandText = sql
                            CmdCommit.ExecuteNonQuery
                        End If
                        TestSr = TestSr + 1
                        sql = "Insert Into MstBioChemistry (Sr,CatagoryId,TestGroupId,Revision,TestId) Values(" & TestSr & "," & Catds.Tables(0).Rows(K)("CatagoryId") & "," & Testds.Tables(0).Rows(J)("TestGroupId") & "," & Testds.Tables(0).Rows(J)("Revision") & "," & Testds.Tables(0).Rows(J)("TestId") & ")"
                        CmdCommit.CommandText = sql
                        CmdCommit.ExecuteNonQuery
                        TestGrpId = Testds.Tables(0).Rows(J)("TestGroupId")
                    Next
                    Catid = Catds.Tables(0).Rows(K)("CatagoryId")
                Next
                Trans.Commit()
              Catch exBio As Exception
                ' A rollback error is swallowed and the failure is only reported. The success
                ' message below still appears because the profile itself was committed.
                Try
                    If (Not (Trans.Connection Is Nothing)) Then
                        Trans.Rollback()
                    End If
                Catch exBio2 As Exception
                End Try
                MsgBox("Biochemistry Table Not Updated " & Chr(13) & exBio.ToString)
              End Try
            End If
            If lblmode.Text = "INS" Then
                MsgBox("Data Inserted Successfully")
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Updated Successfully")
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Deleted Successfully")
            End If
            ' When opened as a lookup helper, the form stops here and leaves its fields and list
            ' as they are.
            If Me.Tag = "Help" Then
                Exit Sub
            End If

            Try
                Dim cRow As DataRow
                ' Setting the key lets Rows.Find locate the row by id. Catds must already hold the
                ' list from findrecord. If it has no table, or Find returns Nothing because the
                ' row is not listed, the Catch below shows the error while the database change
                ' stays committed.
                Catds.Tables(0).PrimaryKey = New DataColumn() {Catds.Tables(0).Columns("CatagoryId")}

                If lblmode.Text = "INS" Then
                    cRow = Catds.Tables(0).NewRow
                    ' The DataRow converts the text values to each column's type.
                    cRow("CatagoryId") = txtId.Text
                    cRow("CatagoryName") = txtCatagoryName.Text
                    cRow("PrintingName") = txtPrintingName.Text
                    cRow("Cost") = txtCost.Text
                    cRow("Labcharge") = txtLabCharge.Text
                    cRow("UrgentCharge") = txtUrgentCharge.Text
                    cRow("Expenses") = txtExpenses.Text
                    cRow("Commission") = txtCommission.Text
                    cRow("Discount") = txtDiscount.Text
                    Catds.Tables(0).Rows.Add(cRow)
                ElseIf lblmode.Text = "EDIT" Then
                    cRow = Catds.Tables(0).Rows.Find(txtId.Text)
                    cRow.BeginEdit()
                    cRow("CatagoryId") = txtId.Text
                    cRow("CatagoryName") = txtCatagoryName.Text
                    cRow("PrintingName") = txtPrintingName.Text
                    cRow("Cost") = txtCost.Text
                    cRow("Labcharge") = txtLabCharge.Text
                    cRow("UrgentCharge") = txtUrgentCharge.Text
                    cRow("Expenses") = txtExpenses.Text
                    cRow("Commission") = txtCommission.Text
                    cRow("Discount") = txtDiscount.Text
                    cRow.EndEdit()
                ElseIf lblmode.Text = "DEL" Then
                    cRow = Catds.Tables(0).Rows.Find(txtId.Text)
                    cRow.Delete()
                End If
                clr()
                txtCatagoryName.Focus()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try


        Catch ex As Exception
            ' An error occurred.
            Try
                ' Trans.Connection is Nothing once the transaction has committed or rolled back,
                ' so rollback is tried only on a transaction that is still open.
                If (Not (Trans.Connection Is Nothing)) Then
                    Trans.Rollback()
                End If
            Catch ex2 As Exception
                ' Handle an error that occurred during the rollback.
                If (Not (Trans.Connection Is Nothing)) Then
                    MsgBox("An exception of type " & ex2.GetType().ToString() & " was encountered while attempting to roll back the transaction.")
                End If
            End Try
            If lblmode.Text = "INS" Then
                MsgBox("Data Not Inserted " & Chr(13) & ex.ToString)
            ElseIf lblmode.Text = "EDIT" Then
                MsgBox("Data Not Updated " & Chr(13) & ex.ToString)
            ElseIf lblmode.Text = "DEL" Then
                MsgBox("Data Not Deleted " & Chr(13) & ex.ToString)
                ' A failed delete puts the form back in EDIT so the record can still be saved.
                lblmode.Text = "EDIT"
            End If
        Finally
            ' This runs on every exit, including the refused delete, so the connection is always
            ' closed.
            CmdCommit.Dispose()
            ConCommit.Close()
            Trans.Dispose()
        End Try
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        findrecord()
    End Sub
    ''' <summary>
    ''' An optional condition is prefixed with Where, and an empty one lists every profile. For
    ''' example, a NOT IN subquery passed in becomes ... From MstCatagory Where CatagoryID NOT IN
    ''' (...) Order By CatagoryName.
    ''' </summary>
    Private Sub findrecord(Optional ByVal Whr As String = "")
        If Whr = "" Then

        Else
            Whr = "Where " & Whr
        End If

        ' Old tables are dropped so Tables(0) is always this fresh MstCatagory table. The name
        ' filter and ProcessData both read that table.
        Catds.Tables.Clear()
        adp = DataAdapter("select Distinct CatagoryId,CatagoryName,PrintingName,Cost,LabCharge,UrgentCharge,Expenses,Commission,Discount from MstCatagory " & Whr & " Order By CatagoryName")
        adp.Fill(Catds, "MstCatagory")
        dgv1.DataSource = Catds.Tables("MstCatagory")
        dgvControl(dgv1)
        dgv1.Columns("CatagoryId").Visible = False
        dgv1.Columns("CatagoryName").Width = 225
        dgv1.Columns("PrintingName").Width = 225
        dgv1.Columns("CatagoryName").HeaderText = "Profile Name"
        ' N0 shows each charge rounded to a whole number with digit grouping, so 1234.4 shows as
        ' 1,234 under an English culture.
        dgv1.Columns("Cost").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Cost").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("LabCharge").DefaultCellStyle.Format = "N0"
        dgv1.Columns("LabCharge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("UrgentCharge").DefaultCellStyle.Format = "N0"
        dgv1.Columns("UrgentCharge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Expenses").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Expenses").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Commission").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Commission").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("Discount").DefaultCellStyle.Format = "N0"
        dgv1.Columns("Discount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Sort(dgv1.Columns("CatagoryName"), System.ComponentModel.ListSortDirection.Ascending)
        dgv1.Focus()
    End Sub

    Private Sub dgv1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick
        ' An empty grid has no current row to read.
        If dgv1.RowCount < 1 Then
            Exit Sub
        End If

        rowid = dgv1.CurrentRow.Index
        ' Assigning the cell's text to the Integer entno converts it, so the first column must
        ' hold the numeric id.
        entno = dgv1.Rows(rowid).Cells(0).Value.ToString
        Fil_data(entno)
        txtCatagoryName.Focus()
    End Sub

End Class
