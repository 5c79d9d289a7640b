' Maintains profile records stored in MstCatagory. The form resets to insert mode and lists the
' latest active revision of each test group. Before saving it checks the profile name for
' duplicates, and it refuses to delete a profile already used in TrnTestSub. The clr routine and
' the save and delete handlers set the mode in lblmode (INS, EDIT or DEL) before ProcessData is
' called. clr and the delete check close the shared connection cn after their reads, and save
' opens it if it is closed before running its duplicate query.
Imports System.ComponentModel

Partial Public Class frmProfileMaster
    Inherits System.Windows.Forms.Form

    Private WithEvents lblmode As System.Windows.Forms.Label
    Private WithEvents btnDelete As System.Windows.Forms.Button
    Private WithEvents txtId As System.Windows.Forms.TextBox
    Private WithEvents txtPrintingName As System.Windows.Forms.TextBox
    Private WithEvents txtCatagoryName As System.Windows.Forms.TextBox
    Friend WithEvents CmbIsActive As System.Windows.Forms.ComboBox
    Private WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents dgvTest As System.Windows.Forms.DataGridView
    Friend WithEvents dgvTest1 As System.Windows.Forms.DataGridView
    Friend WithEvents rtbCatagoryNote As System.Windows.Forms.RichTextBox
    Private WithEvents txtCommission As System.Windows.Forms.TextBox
    Private WithEvents txtExpenses As System.Windows.Forms.TextBox
    Private WithEvents txtUrgentCharge As System.Windows.Forms.TextBox
    Private WithEvents txtLabCharge As System.Windows.Forms.TextBox
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSearchProfileName As System.Windows.Forms.TextBox
    Friend WithEvents txtSearchTestName As System.Windows.Forms.TextBox
    Private WithEvents lblPrintTestHeading As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbPrintTestHeading As System.Windows.Forms.ComboBox
    Private WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Private WithEvents txtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents dgvBioChemistry As System.Windows.Forms.DataGridView
    Friend WithEvents TestName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TestGroupName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlBioChemistry As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents chkNoPrintNormalRange As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoPrintUnit As System.Windows.Forms.CheckBox
    Friend WithEvents grdProfileNote As Laboratory.gridtxt1
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents chkBioChemistry As System.Windows.Forms.CheckBox

    Private Sub frmProfileMaster_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            pnlBioChemistry.Location = New Point(176, 242)
            ' Lists each MstBioChemistry row whose positive TestId occurs more than once, that is,
            ' a test placed in two or more groups. Left joins keep a row even when its test or
            ' group record is missing. For example, test 7 in groups 3 and 4 gives two rows, while
            ' a test in only one group gives none.
            sql = "Select MstTest.TestName,MstTestGroup.TestGroupName,MstBioChemistry.TestGroupId from ((Mstbiochemistry  Left Outer Join MstTest on Mstbiochemistry.TestId=MstTest.TestId) Left Outer Join MstTestGroup on MstTestGroup.TestGroupId=MstBioChemistry.TestGroupId) where  MstBioChemistry.TestId in (Select TestId From MstBioChemistry Where TestId>0  Group By TestId Having Count(TestId)>1 ) Order By MstTest.TestId"
            rd = ExecuteReader(sql)
            dgvControl(dgvBioChemistry)
            ' Clearing before refilling stops a second F2 press from stacking the earlier results.
            If dgvBioChemistry.Rows.Count > 0 Then dgvBioChemistry.Rows.Clear()
            While rd.Read
                dgvBioChemistry.Rows.Add(rd.Item("TestName"), rd.Item("TestGroupName"))
            End While
            rd.Close()
            ' The panel is shown only when at least one duplicate exists; otherwise F2 just
            ' repositions the hidden panel.
            If dgvBioChemistry.Rows.Count > 0 Then pnlBioChemistry.Visible = True
        ElseIf e.KeyCode = Keys.Escape Then
            btnExit_Click(Me, EventArgs.Empty)
        Else
        End If
    End Sub

    Private Sub FrmProfileMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form's KeyDown handler see F2 and Escape before the focused child control does.
        Me.KeyPreview = True

        Dim SrColumn As New DataGridViewTextBoxColumn
        SrColumn.HeaderText = "Sr"
        SrColumn.Name = "Sr"
        Dim IdColumn As New DataGridViewTextBoxColumn
        IdColumn.HeaderText = "TestGroupId"
        IdColumn.Name = "TestGroupId"
        Dim RevisionColumn As New DataGridViewTextBoxColumn
        RevisionColumn.HeaderText = "Revision"
        RevisionColumn.Name = "Revision"
        Dim TestGroupNameColumn As New DataGridViewTextBoxColumn
        TestGroupNameColumn.HeaderText = "Test Group Name"
        TestGroupNameColumn.Name = "TestGroupName"
        Dim PrintingColumn As New DataGridViewTextBoxColumn
        PrintingColumn.HeaderText = "Printing Name"
        PrintingColumn.Name = "PrintingName"
        ' Four columns are added in this order. The first two are positional, because clr passes
        ' the id and revision by position to Rows.Add. Those two stay hidden and serve only as the
        ' match key for names.
        dgvTest.Columns.Add(IdColumn)
        dgvTest.Columns.Add(RevisionColumn)
        dgvTest.Columns.Add(TestGroupNameColumn)
        dgvTest.Columns.Add(PrintingColumn)
        dgvControl(dgvTest)
        dgvTest.Columns("TestGroupId").Visible = False
        dgvTest.Columns("Revision").Visible = False
        dgvTest.Columns("TestGroupName").Width = 225
        dgvTest.Columns("PrintingName").Width = 225

        Dim Sridcolumn1 As New DataGridViewTextBoxColumn
        Sridcolumn1.HeaderText = "Sr"
        Sridcolumn1.Name = "Sr"
        Dim Idcolumn1 As New DataGridViewTextBoxColumn
        Idcolumn1.HeaderText = "TestGroupId"
        Idcolumn1.Name = "TestGroupId"
        Dim Revisioncolumn1 As New DataGridViewTextBoxColumn
        Revisioncolumn1.HeaderText = "Revision"
        Revisioncolumn1.Name = "Revision"
        Dim TestGroupNamecolumn1 As New DataGridViewTextBoxColumn
        TestGroupNamecolumn1.HeaderText = "Test Group Name"
        TestGroupNamecolumn1.Name = "TestGroupName"
        Dim PreintingColumn1 As New DataGridViewTextBoxColumn
        PreintingColumn1.HeaderText = "Printing Name"
        PreintingColumn1.Name = "PrintingName"
        Dim PageBreakcolumn1 As New DataGridViewTextBoxColumn
        PageBreakcolumn1.HeaderText = "Page Break"
        PageBreakcolumn1.Name = "PageBreak"
        ' dgvTest1 gets the same four columns, but clr only ever empties it.
        dgvTest1.Columns.Add(Idcolumn1)
        dgvTest1.Columns.Add(Revisioncolumn1)
        dgvTest1.Columns.Add(TestGroupNamecolumn1)
        dgvTest1.Columns.Add(PreintingColumn1)
        dgvControl(dgvTest1)
        dgvTest1.Columns("TestGroupId").Visible = False
        dgvTest1.Columns("Revision").Visible = False
        dgvTest1.Columns("TestGroupName").Width = 225
        dgvTest1.Columns("PrintingName").Width = 225

        'assign data from load
        clr()
        ' Gives the profile note lookup its source query and the form to open for help.
        grdProfileNote.DbQuery = "Select ProfileNoteId,ProfileNoteName From MstProfileNote"
        grdProfileNote.HelpFrm = frmProfileNoteMaster

    End Sub

    ''' <summary>
    ''' Returns the form to insert mode with a blank record and rebuilds the test group list; it
    ''' runs on load and from New.
    ''' </summary>
    Private Sub clr()
        txtId.Text = "New"
        txtCatagoryName.Text = ""
        txtCatagoryName.Enabled = true
        txtPrintingName.Text=""
        rtbCatagoryNote.Text=""
        ' Money fields start at zero, formatted with N0 and the shared format provider info, so no
        ' decimals appear.
        txtCost.Text = CDbl(0).ToString("N0", info)
        txtLabCharge.Text = CDbl(0).ToString("N0", info)
        txtUrgentCharge.Text = CDbl(0).ToString("N0", info)
        txtExpenses.Text = CDbl(0).ToString("N0", info)
        txtCommission.Text = CDbl(0).ToString("N0", info)
        txtDiscount.Text = CDbl(0).ToString("N0", info)
        CmbIsActive.SelectedItem="YES"
        cmbPrintTestHeading.SelectedItem="YES"
        grdProfileNote.TextBox1.Text = ""
        lblmode.Text = "INS"
        ' Delete is disabled because a new record has nothing stored to remove.
        btnDelete.Enabled = False

        If dgvTest.RowCount > 0 Then dgvTest.Rows.Clear()
        ' The list is built in two passes. This pass adds one row per active group, holding its
        ' highest revision. The next pass fills in names only for the row whose id and revision
        ' both match.
        dr = ExecuteReader("Select TestGroupId,Max(Revision) As Rev From MstTestGroup Where IsActive<>0 Group By TestGroupId")
        While dr.Read
            With dgvTest
                .Rows.Add(dr.Item("TestGroupId").ToString, dr.Item("Rev").ToString)
            End With
        End While
        dr.Close()
        dr = ExecuteReader("Select TestGroupId,TestGroupName,PrintingName,Revision From MstTestGroup Where IsActive<>0 ")
        Dim idv = 0 : Dim revision As Integer = 0
        Dim namevalue As String = "" : Dim printname = ""
        ' Example: group 5 with active revisions 1 and 2 gets row (5, 2) from the first pass. Both
        ' revisions come back here, but only revision 2 matches, so the grid shows the newest name
        ' and printing name.
        While dr.Read
            idv = dr.Item("TestGroupId")
            revision = dr.Item("Revision")
            namevalue = dr.Item("TestGroupName")
            printname = dr.Item("PrintingName")
            For i = 0 To dgvTest.RowCount - 1
                If dgvTest.Item("TestGroupId", i).Value = idv AndAlso dgvTest.Item("Revision", i).Value = revision Then
                    dgvTest.Item("TestGroupName", i).Value = namevalue
                    dgvTest.Item("PrintingName", i).Value = printname
                    Exit For
                End If
            Next
        End While
        dr.Close()
        ' Sorting waits until names are filled, since rows were added with blank names.
        dgvTest.Sort(dgvTest.Columns("TestGroupName"), ComponentModel.ListSortDirection.Ascending)
        If dgvTest1.RowCount > 0 Then dgvTest1.Rows.Clear()
        ' Leaves the shared connection closed; save reopens it when needed.
        cn.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        clr()
        txtCatagoryName.Focus()
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        ' In insert mode the form's AccessibleDescription must contain N or the save is refused;
        ' edits are not gated here.
        If lblmode.Text = "INS" AndAlso Not Me.AccessibleDescription.Contains("N") Then MsgBox("Access Denied") : Exit Sub
        If lblmode.Text = "INS" Then
            ' A new record carries id 0 so the parse below succeeds instead of meeting the text
            ' New.
            txtId.Text = 0
        End If

        If txtCatagoryName.Text = "" Then
            MsgBox("Please Enter Profile Name")
            txtCatagoryName.Focus()
            Exit Sub
        End If

        ' Excluding the record's own id means that, for example, id 12 saved under its unchanged
        ' name is not reported as its own duplicate.
        Dim catagoryId As Long = Long.Parse(txtId.Text)
        ' The name is embedded as a literal, quoted to suit the database chosen by SqlData.
        ' Embedded quotes are doubled, so for example Men's Panel becomes 'Men''s Panel' in the
        ' single-quote form.
        If SqlData = True Then
            sql = "Select CatagoryName From MstCatagory Where CatagoryName='" & Replace(txtCatagoryName.Text, "'", "''") & "' and CatagoryId<>" & catagoryId.ToString()
        Else
            sql = "Select CatagoryName From MstCatagory Where CatagoryName=""" & Replace(txtCatagoryName.Text, """", """""") & """ and CatagoryId<>" & catagoryId.ToString()
        End If

        If cn.State = ConnectionState.Closed Then cn.Open()

        ' Any returned value means another profile already uses this name, so the save stops
        ' before ProcessData.
        If ExecuteScalar(sql) IsNot Nothing Then
            MsgBox("Duplicate Profile Name Found")
            txtCatagoryName.Focus()
            Exit Sub
        End If
        cn.Close()
        ' ProcessData runs with whatever mode lblmode holds at this point.
        ProcessData(e)
        ' When the form was opened for lookup with Tag "Help", it closes after one successful save and clears
        ' the tag.
        If MyBase.Tag = "Help" AndAlso SaveOk Then
            MyBase.Tag = ""
            Me.Close()
        End If
    End Sub
    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' DEL is set before the checks and reset to EDIT on each path that abandons the delete. So
        ' ProcessData sees DEL only after the user confirms.
        lblmode.Text = "DEL"

        ' A profile referenced by any TrnTestSub row is kept; Top 1 suffices because only
        ' existence matters.
        Dim objRs As Object = ExecuteScalar("Select Top 1 CatagoryId From TrnTestSub Where CatagoryId= " & Long.Parse(txtId.Text).ToString())
        If objRs IsNot Nothing Then
            MsgBox("Can't Delete, Exist in Patient Entry ! ! ! ")
            cn.Close()
            lblmode.Text = "EDIT"
            Exit Sub
        End If
        cn.Close()

        If MsgBox("Are You Sure !, Want To Delete ? ", vbYesNo) = vbYes Then
            ProcessData(e)
        Else
            lblmode.Text = "EDIT"
        End If

    End Sub

End Class
