' Drives the test result entry form's startup, delete and save paths, plus a helper that fills a
' DataSet over OleDb. Permission letters held in the form's AccessibleDescription gate the New and
' Delete buttons, and lblmode.Text carries the mode ("DEL" or "INS") into SaveData. Save
' validation sets QuitFromSave whenever it stops early, so callers can tell an aborted save from a
' finished one. AskForResultSave and AskForPatientSave are cleared after a delete or completed
' save, but each early exit leaves them as they were.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports MSScriptControl
Imports System.Math
Imports System.IO.Ports

Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once the form is first displayed. It builds the VBScript engines and makes the grids
    ''' double-buffered, then loads the entry before moving focus, because focus depends on whether
    ''' dgvTest received rows.
    ''' </summary>
    Private Sub frmTestResultEntry_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If IsSMS = "Y" Then
        Else
            btnSMS.Enabled = False
        End If
        Doctor2Enabled = True
        If InvoiceNoRequire Then
            lblInvoiceNo.Visible = True
            lblInvoiceColon.Visible = True
            txtInvoiceNo.Visible = True
        Else
            lblInvoiceNo.Visible = False
            lblInvoiceColon.Visible = False
            txtInvoiceNo.Visible = False
        End If

        chkLabNo.Visible = True

        ' Two separate VBScript engines are kept, Rslt and HCalc, so each holds its own script
        ' state.
        Rslt = New ScriptControl
        Rslt.Language = "VBscript"
        HCalc = New ScriptControl
        HCalc.Language = "VBscript"

        ' DoubleBuffered is a protected property of DataGridView, so it can only be switched on
        ' from outside through reflection with NonPublic and Instance binding flags.
        dgvCatagory.GetType.InvokeMember("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.SetProperty, Nothing, dgvCatagory, New Object() {True})
        dgvTestGroup.GetType.InvokeMember("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.SetProperty, Nothing, dgvTestGroup, New Object() {True})
        dgvTest.GetType.InvokeMember("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.SetProperty, Nothing, dgvTest, New Object() {True})

        ResultFormLoaded = True

        ' txtId.Tag and cmbCaseNo.Tag act as one-shot hand-offs from whoever opened the form. Both
        ' are cleared after LoadData, so a later reload does not reuse them.
        If txtId.Tag = "Search" Then
            ptSearch = True
        Else
            ptSearch = False
        End If
        ' A case number passed in through the Tag also calls AddProfile and copies the number into
        ' the combo before loading. Otherwise the load uses whatever the combo already shows.
        If cmbCaseNo.Tag <> "" Then
            AddProfile()
            cmbCaseNo.Text = cmbCaseNo.Tag
            cmbCaseNo.Tag = ""
            LoadData(dtpDate.Value, cmbCaseNo.Text, ptSearch, txtId.Text)

        Else
            LoadData(dtpDate.Value, cmbCaseNo.Text, ptSearch, txtId.Text)
        End If
        txtId.Tag = ""

        If dgvTest.RowCount > 0 Then
            TestFocus(0)
        Else
            txtPatientName.Focus()
        End If
        EntryEditing = False

        ' A stored value of exactly "S" gives a plain save button. Any other value, including an
        ' empty one, gives Save and Print, and the choice is recorded in btnSave.Tag.
        If Get_Setting("ReportSaveButton", "SavePrint", "", 1, 0, 0, 0, 0) = "S" Then
            btnSave.Text = "&SAVE"
            btnSave.Tag = "S"
        Else
            btnSave.Text = "&SAVE && PRINT"

            btnSave.Tag = "SP"

        End If

        ' AccessibleDescription is used as a permission string. An "N" anywhere in it allows New,
        ' and a "D" allows Delete.
        If Me.AccessibleDescription.Contains("N") Then
        Else
            btnNew.Enabled = False
        End If

        AskForResultSave = False
        AskForPatientSave = False
        If dgvTest.RowCount > 0 Then
            If Not dgvTest.CurrentCell Is Nothing Then
                txtResult.Visible = True
                txtResult.Focus()
            End If

        End If
        ' When the collection-man setting is "1", Panel12 is hidden and the collection-man label,
        ' colon and grid are placed at fixed pixel positions in its space.
        If Get_Setting("Collectionman", "IsEnabled", "", 1, 0, 0, 0, 0) = "1" Then

            Panel12.Visible = False
            lblCollectionMan.Visible = True
            lblColCollectionman.Visible = True
            gridCollectionman.Visible = True
            lblCollectionMan.Top = 425
            lblColCollectionman.Top = lblCollectionMan.Top
            gridCollectionman.Top = lblCollectionMan.Top - 3
            lblCollectionMan.Left = 7
            lblColCollectionman.Left = 113
            gridCollectionman.Left = 129


        End If

        If Me.AccessibleDescription.Contains("D") Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The "D" permission is checked again here, so the rule holds even if the button was enabled
    ''' some other way.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If Me.AccessibleDescription.Contains("D") Then

        Else
            MsgBox("Access Denied")
            Exit Sub
        End If

        If UCase(txtId.Text) = "NEW" Then
            MsgBox("Can't Delete, Entry Not Yet Saved ! ! ! ")
            Exit Sub
        End If
        If MsgBox("Are you Sure !, Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            ' Deletion goes through SaveData, with lblmode set to "DEL" beforehand as the only
            ' signal of delete mode.
            lblmode.Text = "DEL"
            SaveData()

        End If
        AskForPatientSave = False
        AskForResultSave = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        QuitFromSave = False
        NewLabGenerated = False
        ' The accounting period is inclusive at both ends. A date outside it can still be saved
        ' after confirmation, and a refusal returns focus to the date picker.
        If dtpDate.Value >= AccFrom AndAlso dtpDate.Value <= AccTo Then
        Else
            If MsgBox("Entry Is Out of Account Period ! Want to Save ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Else
                dtpDate.Focus()
                QuitFromSave = True
                Exit Sub
            End If

        End If

        ' The differential count must total exactly 100 or be untouched at 0. For example, a total
        ' of 98 blocks the save and sends focus back to the result box.
        If TotalDlc = 100 OrElse TotalDlc = 0 Then
            TotalDlcActive = False
            TotalDlc = 0
        Else
            MsgBox("Check DIFFERENTIAL LEUCOCYTES COUNT Total")
            If Not dgvTest.CurrentCell Is Nothing Then
                txtResult.Visible = True
                txtResult.Focus()
            End If
            QuitFromSave = True
            Exit Sub
        End If
        If MultiLab Then
            If txtLabNo.Text = "" Then
                MsgBox("Select Lab No.")
                QuitFromSave = True
                Exit Sub
            End If
        End If

        Dim id As Integer
        ' Val turns non-numeric text into 0, so an empty or non-numeric case number skips the
        ' duplicate check. An existing entry passes its own id, presumably so it is not flagged as
        ' a duplicate of itself.
        If Val(cmbCaseNo.Text) > 0 Then
            id = 0
            If UCase(txtId.Text) = "NEW" Then
                lblmode.Text = "INS"
                id = 0
            Else
                id = Val(txtId.Text)
            End If
            If Duplicate_Invoice("MstPatient", "CaseNo", cmbCaseNo.Text, id, dtpDate.Value) Then
                MsgBox("Duplicate Lab No.")
                ' ResultFormLoaded is saved and restored around the assignment to cmbCaseNo.Text,
                ' so whatever that assignment triggers leaves the flag unchanged. The save stops
                ' here, and the user must save again with the new number.
                Dim tempresult As Boolean = ResultFormLoaded
                cmbCaseNo.Text = New_LabNo_Or_Invoice("CaseNo", dtpDate.Value).ToString
                AskForPatientSave = True
                NewLabGenerated = True
                ResultFormLoaded = tempresult
                cmbCaseNo.Focus()
                QuitFromSave = True
                Exit Sub

            End If
        End If
        ' The invoice number is checked only when it is both required and unique per bill, and
        ' only when it parses to a value above 0.
        If InvoiceNoRequire AndAlso InvoiceNoOnEveryBill Then
            id = 0
            If UCase(txtId.Text) = "NEW" Then
                lblmode.Text = "INS"
                id = 0
            Else
                id = Val(txtId.Text)
            End If
            If Val(txtInvoiceNo.Text) > 0 Then
                If Duplicate_Invoice("MstPatient", "InvoiceNo", txtInvoiceNo.Text, id, dtpDate.Value) Then
                    MsgBox("Duplicate Invoice No.")
                    txtInvoiceNo.Focus()
                    QuitFromSave = True
                    Exit Sub
                End If
            End If
        End If

        If txtPatientName.Text = "" Then
            MsgBox("Enter Patient Name ")
            txtPatientName.Focus()
            QuitFromSave = True
            Exit Sub
        End If
        If cmbAgeType.Text = "" Then
            MsgBox("Select Age Type")
            cmbAgeType.Focus()
            QuitFromSave = True
            Exit Sub
        End If
        If cmbGender.Text = "" Then
            MsgBox("Select Gender")
            cmbGender.Focus()
            QuitFromSave = True
            Exit Sub
        End If
        If cmbCollectionType.Text = "" Then
            MsgBox("Select Collection Type")
            cmbCollectionType.Focus()
            QuitFromSave = True
            Exit Sub
        End If

        If txtDoctor.Text = "" Then
            MsgBox("Select Reference By Name")
            gridDoctor.Visible = True
            txtDoctor.Visible = False
            gridDoctor.TextBox1.Focus()
            QuitFromSave = True
            Exit Sub
        End If
        ' Only a click on btnSave itself goes through SaveData. Any other sender routed into this
        ' handler saves through SavePatient instead.
        If Not (sender.NAME.ToString().ToUpper() = "BTNSAVE") Then
            Try
                SavePatient()
            Catch ex As Exception
                MsgBox(("An exception of type " + ex.GetType.ToString() + " was encountered while attempting to roll back the transaction."))
                QuitFromSave = True
                Exit Sub
            Finally
            End Try
        Else
            SaveData()
        End If
        ' The refresh request is written only while patient changes are pending, that is, before
        ' both flags are cleared below.
        If AskForPatientSave Then
            Set_Setting("Application", "RefreshCollection", "Y", 1, 0, 0, 0)
        End If
        chkChangeLabNo.Checked = False
        AskForResultSave = False
        AskForPatientSave = False
    End Sub

    ''' <summary>
    ''' Fills and returns the DataSet passed in. If opening the connection or filling fails, the
    ''' message goes to the console and the same DataSet is returned, filled or not.
    ''' </summary>
    Public Function GetDataSetFromAdapter(ByVal dataSet As DataSet, ByVal connectionString As String, ByVal queryString As String) As DataSet
        Using connection As New OleDbConnection(connectionString)
            Dim adapter As New OleDbDataAdapter(queryString, connection)
            ' OleDb binds parameters by position, not by name, so these two values fill the first
            ' two placeholders in queryString in the order they are added.
            adapter.SelectCommand.Parameters.Add("@CategoryName", OleDbType.VarChar, 80).Value = "toasters"
            adapter.SelectCommand.Parameters.Add("@SerialNum", OleDbType.Integer).Value = 239

            Try
                connection.Open()
                adapter.Fill(dataSet)
            Catch ex As System.Exception

                Console.WriteLine(ex.Message)

            End Try
        End Using
        Return dataSet
    End Function

End Class
