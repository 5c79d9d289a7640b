' This partial form drives a test master editor: Load builds the value grid, Shown sets up the
' unit lookup, resets the form and may load one record, and the New, Save and Delete buttons
' validate input before calling ProcessData. The label lblmode holds the mode ("INS", "EDIT",
' "DEL"), and each button sets it before ProcessData runs. AccessibleDescription acts as a rights
' string: without an "N" in it, New is disabled and saving in insert mode is refused. A Tag of
' "Help" marks the form as opened from result entry, which changes what happens after saving and
' on closing.
Option Strict Off
Partial Public Class FrmTestMaster
    Inherits System.Windows.Forms.Form

    Private WithEvents lblCalculationResult As System.Windows.Forms.Label
    Private WithEvents lblInsertDelete As System.Windows.Forms.Label
    Private WithEvents lblDecimal As System.Windows.Forms.Label
    Private WithEvents txtDecimal As System.Windows.Forms.TextBox
    Private WithEvents lblHematologyAnalyser As System.Windows.Forms.Label
    Private WithEvents lblHematologyCalculation As System.Windows.Forms.Label
    Private WithEvents txtHematologyDecimal As System.Windows.Forms.TextBox
    Private WithEvents lblInteger As System.Windows.Forms.Label
    Private WithEvents txtInteger As System.Windows.Forms.TextBox
    Private WithEvents txtHematologyInteger As System.Windows.Forms.TextBox
    Private WithEvents lblGoToNext As System.Windows.Forms.Label
    ''' <summary>
    ''' Form-level adapter that findrecordforFormula replaces with a new one each time clr runs.
    ''' </summary>
    Private adpFml As Common.DbDataAdapter

    ''' <summary>
    ''' When the form was opened as help, the Tag is cleared and focus goes back to the active
    ''' control of frmTestResultEntry, but only if that form is still visible.
    ''' </summary>
    Private Sub FrmTestMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.Tag = "Help" Then
            Me.Tag = ""
            If frmTestResultEntry.Visible = True Then frmTestResultEntry.ActiveControl.Visible = True : frmTestResultEntry.ActiveControl.Focus()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Escape reuses the exit button's handler, so closing by key and by button behave the same.
    ''' </summary>
    Private Sub FrmTestMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            btnExit_Click(Me, EventArgs.Empty)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Builds the columns of the test-value grid in code. The widths are set after dgvControl, so
    ''' these values are applied last.
    ''' </summary>
    Private Sub FrmTestMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ColSr As New DataGridViewTextBoxColumn
        Dim ColTestValue As New DataGridViewTextBoxColumn
        Dim ColType As New DataGridViewTextBoxColumn
        Dim ColSMSText As New DataGridViewTextBoxColumn

        ColSr.HeaderText = "Sr"
        ColSr.Name = "Sr"

        ColTestValue.HeaderText = "Test Value"
        ColTestValue.Name = "TestValue"
        ColType.HeaderText = "Type"
        ColType.Name = "ValueType"
        ColSMSText.HeaderText = "SMS Text"
        ColSMSText.Name = "ResultSMSText"
        dgvTest1.Columns.Add(ColTestValue)
        dgvTest1.Columns.Add(ColType)
        dgvTest1.Columns.Add(ColSMSText)
        dgvControl(dgvTest1)
        dgvTest1.Columns("TestValue").Width = 330
        dgvTest1.Columns("ValueType").Width = 75
        dgvTest1.Columns("ResultSMSText").Width = 330
    End Sub

    ''' <summary>
    ''' Pads the caption with spaces on both sides so the title looks centred. Example: form width
    ''' 400, text width 100 and space width 5 give cNWidth 150; i climbs 5, 10, … 145 and stops
    ''' because 145 + 5 is not below 150, so 29 spaces are added to the initial one, giving 30 per
    ''' side. The Do loop always runs at least once, so even a wide title gets two spaces per side.
    ''' </summary>
    Private Sub CenterTitle()
        Dim gr As Graphics = Me.CreateGraphics
        Dim cNWidth As Double
        Dim iNSpaces As Double
        Dim cSpace As String
        Dim i As Double

        'Calculate the current width outside the loop since it never changes.
        cNWidth = (((Me.Width / 2) - (gr.MeasureString(Me.Text.Trim(), Me.Font).Width / 2)))

        iNSpaces = gr.MeasureString(" ", Me.Font).Width
        gr.Dispose()
        cSpace = " "

        i = 0
        Do
            cSpace &= " "
            i += iNSpaces
        Loop While i + iNSpaces < cNWidth

        Me.Text = cSpace & Me.Text.Trim() & cSpace
    End Sub

    ''' <summary>
    ''' FormLoaded is set before findrecord and clr run. An AccessibleName whose number is above 10
    ''' is treated as a test id and loaded through Fil_data. Values of 10 or less, including a blank
    ''' name, leave the form empty in insert mode.
    ''' </summary>
    Private Sub FrmTestMaster_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        grdUnit.DbQuery = "SELECT UnitId,UnitName FROM MstUnit"
        grdUnit.HelpFrm = frmUnitMaster
        cmbTestFor.SelectedItem = "Common"
        pnlFormula.Location = New System.Drawing.Point(45, 182)
        FormLoaded = True
        findrecord("")
        clr()
        rdbNumeric.Checked = True
        pnlText.Visible = False
        If Dbl(Me.AccessibleName) > 10 Then
            Fil_data(CInt(Dbl(Me.AccessibleName)))
            txtTestName.Focus()
        Else
        End If

        If Me.AccessibleDescription.Contains("N") Then
        Else
            btnNew.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns every input to its insert-mode default: id "New", mode "INS", Delete disabled and
    ''' the formula panel hidden. It also reloads the formula list, so a newly saved test shows up
    ''' there after the next reset.
    ''' </summary>
    Private Sub clr()
        txtId.Text = "New"
        txtTestCode.Text = ""
        txtTestName.Text = ""
        txtPrintingName.Text = ""
        txtAddDesc.Text = ""
        chkAgeRange.CheckState = CheckState.Unchecked
        txtAgeFrom.Text = ""
        txtAgeTo.Text = ""
        txtAgeFrom.Enabled = False
        txtAgeTo.Enabled = False
        txtCNormalRange.Text = ""
        txtCLowerRange.Text = ""
        txtCUpperRange.Text = ""
        txtCMinRange.Text = ""
        txtCMaxRange.Text = ""
        chkCValidation.Checked = False
        chkCompulsory.Checked = False
        txtMNormalRange.Text = ""
        txtMLowerRange.Text = ""
        txtMUpperRange.Text = ""
        txtMMinRange.Text = ""
        txtMMaxRange.Text = ""
        chkMValidation.Checked = False
        txtFNormalRange.Text = ""
        txtFLowerRange.Text = ""
        txtFUpperRange.Text = ""
        txtFMinRange.Text = ""
        txtFMaxRange.Text = ""
        chkFValidation.Checked = False
        txtTextRange.Text = ""
        chkTValidation.Checked = False
        chkFullLength.Checked = False
        chkUnitIfNumeric.Checked = False
        chkAbNormal.Checked = False
        chkDefaultValue.Checked = False
        txtGoToNext.Text = "0"
        txtDefaultValue.Text = ""
        grdUnit.TextBox1.Text = ""
        ' Cost is shown as 0 in "N2" format using the form's info culture, so the decimal
        ' separator follows that setting.
        txtCost.Text = CDbl(0).ToString("N2", info)
        txtFormula.Text = ""
        chkEncryptFormula.Checked = False
        txtRemarks.Text = ""
        txtInteger.Text = 0
        txtDecimal.Text = 0
        CmbIsActive.SelectedItem = "YES"
        cmbPrintInReport.SelectedItem = "YES"
        chkNewTest.Visible = False
        chkNewTest.Checked = False
        chkAgeRange.Checked = False
        lbltitle.Text = "Test Master"
        lblmode.Text = "INS"
        btnDelete.Enabled = False
        pnlFormula.Visible = False
        findrecordforFormula()
        rdbResult.Checked = True
        cmbHematologyAnalyser.SelectedIndex = -1
        txtHematologyCalculation.Text = ""
        txtHematologyInteger.Text = "0"
        txtHematologyDecimal.Text = "0"
        ' Only clears the rows when the grid already has some.
        If dgvTest1.RowCount > 0 Then
            dgvTest1.Rows.Clear()
        End If
        txtTestName.Focus()
    End Sub

    ''' <summary>
    ''' Fills dgvFormula with every test that is not a subgroup (IsSubGroup other than 'Y', or
    ''' null), sorted by name. The SQL aliases become the column names, so the lookups below must
    ''' use "Test Name", "M/F", "Age From" and "Age To" as written. TestId is kept but hidden.
    ''' </summary>
    Private Sub findrecordforFormula()
        adpFml = DataAdapter("Select Testid,TestCode,TestName As [Test Name],PrintingName, TestFor As [M/F],AgeFrom As [Age From],AgeTo As [Age To] from MstTest Where IsSubGroup <>'Y' OR IsSubGroup is Null Order By TestName")
        Dim dsFml As New DataSet
        adpFml.Fill(dsFml, "Formula")
        dgvFormula.DataSource = dsFml.Tables(0)
        dgvControl(dgvFormula)

        With dgvFormula
            .Columns("TestCode").HeaderText = "Test Code"
            .Columns("TestId").Visible = False
            .Columns("Test Name").Width = 200
            .Columns("PrintingName").Width = 200
            .Columns("PrintingName").HeaderText = "Printing Name"
            .Columns("Age From").Width = 50
            .Columns("Age To").Width = 50
            .Columns("Age From").DefaultCellStyle.Format = "N0"
            .Columns("Age To").DefaultCellStyle.Format = "N0"
            .Columns("M/F").Width = 35
            .Columns("Age From").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Age To").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Age From").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Age To").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("M/F").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        clr()
    End Sub

    ''' <summary>
    ''' Deletion is refused while the id appears in TrnTestSub or MstTestGroupSub. On a refusal or a
    ''' "No" answer the mode goes back to "EDIT"; only a confirmed delete reaches ProcessData with
    ''' "DEL".
    ''' </summary>
    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        lblmode.Text = "DEL"
        If ExecuteScalar("Select Top 1 TestId From TrnTestSub Where TestId= " & Val(txtId.Text)) IsNot Nothing Then
            MsgBox("Can't Delete, Exist in Test Entry ! ! ! ")
            lblmode.Text = "EDIT"
        ElseIf ExecuteScalar("Select Top 1 TestId From MstTestGroupSub Where TestId= " & Val(txtId.Text)) IsNot Nothing Then
            MsgBox("Can't Delete, Exist in Test Group Master ! ! ! ")
            lblmode.Text = "EDIT"
        ElseIf MsgBox("Are you Sure !, Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ProcessData()
        Else
            lblmode.Text = "EDIT"
        End If
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' This runs before the reset below, so "save as new test" is checked against every
        ' existing record and ProcessData sees insert mode.
        If chkNewTest.Checked Then lblmode.Text = "INS"
        ' The same "N" right that Shown uses to disable New also blocks "save as new test".
        If lblmode.Text = "INS" AndAlso Not Me.AccessibleDescription.Contains("N") Then MsgBox("Access Denied") : Exit Sub
        ' An id of 0 makes the later "TestId<>" checks compare against all existing rows.
        If lblmode.Text = "INS" Then txtId.Text = 0
        ' With no age range, both ages are blanked, so the duplicate checks below take the branch
        ' that ignores age.
        If chkAgeRange.Checked = False Then txtAgeFrom.Text = "" : txtAgeTo.Text = ""
        If txtTestName.Text = "" Then
            MsgBox("Please Enter Test Name")
            txtTestName.Focus()
            Exit Sub
        End If
        ' When an age range is given, a code counts as a duplicate only within the same
        ' AgeFrom/AgeTo. For example, code "HB" may exist once for ages 0–12 and again for 13–60.
        ' Without ages, blank codes are excluded, so several tests may have no code.
        If Val(txtAgeFrom.Text) + Val(txtAgeTo.Text) <> 0 Then
            sql = "Select TestCode From MstTest Where TestCode='" & Replace(txtTestCode.Text, "'", "''") & "' and TestId<>" & Val(txtId.Text) & " And AgeFrom =" & Val(txtAgeFrom.Text) & " And AgeTo =" & Val(txtAgeTo.Text)
        Else
            sql = "Select TestCode From MstTest Where TestCode='" & Replace(txtTestCode.Text, "'", "''") & "' and TestCode<>'' and TestId<>" & Val(txtId.Text)
        End If

        If ExecuteScalar(sql) IsNot Nothing Then
            MsgBox("Duplicate Test Code Found")
            txtTestCode.Focus()
            Exit Sub
        End If

        ' Both branches build the same query text; they differ only in using Replace or
        ' String.Replace to double the quotes. The name check has no blank-name exclusion because
        ' an empty name was already rejected above.
        If SqlData = True Then
            If Val(txtAgeFrom.Text) + Val(txtAgeTo.Text) <> 0 Then
                sql = "Select TestName From MstTest Where TestName='" & Replace(txtTestName.Text, "'", "''") & "' and TestId<>" & Val(txtId.Text) & " And AgeFrom =" & Val(txtAgeFrom.Text) & " And AgeTo =" & Val(txtAgeTo.Text)
            Else
                sql = "Select TestName From MstTest Where TestName='" & Replace(txtTestName.Text, "'", "''") & "' and TestId<>" & Val(txtId.Text)
            End If

        Else
            If Val(txtAgeFrom.Text) + Val(txtAgeTo.Text) <> 0 Then
                sql = "Select TestName From MstTest Where TestName='" & txtTestName.Text.Replace("'", "''") & "' and TestId<>" & Val(txtId.Text) & " And AgeFrom =" & Val(txtAgeFrom.Text) & " And AgeTo =" & Val(txtAgeTo.Text)
            Else
                sql = "Select TestName From MstTest Where TestName='" & txtTestName.Text.Replace("'", "''") & "' and TestId<>" & Val(txtId.Text)
            End If

        End If

        If ExecuteScalar(sql) IsNot Nothing Then
            MsgBox("Duplicate Test Name Found")
            txtTestName.Focus()
            Exit Sub
        End If
        ProcessData()
        ' A help-mode form closes itself only when SaveOk is True after ProcessData; otherwise it
        ' stays open for correction.
        If Me.Tag = "Help" AndAlso SaveOk Then Me.Close()
    End Sub

End Class
