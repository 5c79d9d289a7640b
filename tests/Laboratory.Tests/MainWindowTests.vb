Imports System.Reflection
Imports Laboratory

Public Class MainWindowTests

    <Fact>
    Public Sub MenusFollowTheUsersFormRights()
        SignedIn()
        LogOff()
        ' A technician with the form right on Test Master (1101) only.
        ExecuteNonQuery("Insert Into MstUser (CdUser,NmUser,Pwd,UserTy) Values (2,'TECH','" & Elrania_crypt("pass" & "TECH", 32) & "','User')")
        ' One row only, for menu 1101, with UFormShow and UView true and every other right false.
        ExecuteNonQuery("Insert Into MstUserRights (UserId,MenuId,UFormShow,UAddNew,UEdit,UView,UDelete,UShowReport,UPrintReport) Values (2,1101,True,False,False,True,False,False,False)")
        SignIn("TECH", "pass")
        Dim Main As mdiParent1 = Forms.mdiParent1
        Assert.True(Main.Visible)
        ' Available is checked on each item: the single right leaves Test Master the only one of
        ' the three offered.
        Assert.True(Main.TestMasterToolStripMenuItem.Available)
        Assert.False(Main.SubGroupMasterToolStripMenuItem.Available)
        Assert.False(Main.UserMasterToolStripMenuItem.Available)
        Main.TestMasterToolStripMenuItem.PerformClick()
        Assert.True(Forms.FrmTestMaster.Visible)
        ' AccessibleDescription reads FV for a user whose right has UFormShow and UView but no
        ' add, edit or delete.
        Assert.Equal("FV", Forms.FrmTestMaster.AccessibleDescription)
        LogOff()
    End Sub

    <Fact>
    Public Sub CollectionPanelListsTheDaysPatientsAndCtrlNOpensAnEntry()
        SignedIn()
        ' The panel is switched on and the rows put in before signing in again, so the main window
        ' made at sign-in fills the panel from them.
        Set_Setting("Collection", "IsEnabled", "1", 1)
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName) Values (1,'CBC')")
        ' Asha Rao is today's patient, payable 500 with 200 in advance; Old Visit is dated
        ' yesterday and payable 100.
        ExecuteNonQuery("Insert Into MstPatient (PatientId,CaseNo,InvoiceNo,PatientName,EntDate,PayableAmount,Advance,Discount,DueAmount) Values (1,1,1,'Asha Rao',#" & Format(Date.Today, "yyyy/MM/dd") & "#,500,200,0,300)")
        ExecuteNonQuery("Insert Into MstPatient (PatientId,CaseNo,InvoiceNo,PatientName,EntDate,PayableAmount,Advance,Discount,DueAmount) Values (2,1,1,'Old Visit',#" & Format(Date.Today.AddDays(-1), "yyyy/MM/dd") & "#,100,100,0,0)")
        ExecuteNonQuery("Insert Into TrnTestSub (PatientId,CatagoryId,TestGroupId,TestId) Values (1,1,0,11)")
        ExecuteNonQuery("Insert Into TrnTestSub (PatientId,CatagoryId,TestGroupId,TestId) Values (2,1,0,11)")
        LogOff()
        SignIn("ADMIN", "123")
        Dim Main As mdiParent1 = Forms.mdiParent1
        Dim Names As List(Of String) = Main.dgvCollection.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("PatientName").Value)).ToList()
        Assert.Contains("Asha Rao", Names)
        Assert.DoesNotContain("Old Visit", Names)
        ' One patient today gives a total of 1, and the collection reads Rs.500, matching Asha
        ' Rao's payable amount; yesterday's 100 is left out.
        Assert.Equal("1", Main.lblTotal.Text)
        Assert.Equal("Rs.500", Main.lblCol.Text)
        ' Another day picked shows that day's patients at once.
        Main.dtpDate.Value = Date.Today.AddDays(-1)
        Names = Main.dgvCollection.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("PatientName").Value)).ToList()
        Assert.Contains("Old Visit", Names)
        Assert.DoesNotContain("Asha Rao", Names)
        ' Ctrl+N on the grid reaches the main window, which opens a new entry.
        Dim KeyDown As Message = Message.Create(Main.dgvCollection.Handle, &H100, New IntPtr(Keys.Control Or Keys.N), IntPtr.Zero)
        GetType(Control).GetMethod("ProcessKeyMessage", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main.dgvCollection, {KeyDown})
        Application.DoEvents()
        Assert.True(Forms.frmTestResultEntry.Visible)
        Assert.Equal("New", Forms.frmTestResultEntry.txtId.Text)
        ' Answer is No while the empty entry closes, then back to Yes for the steps that follow.
        Answer = DialogResult.No
        Forms.frmTestResultEntry.Close()
        Application.DoEvents()
        Answer = DialogResult.Yes
        LogOff()
    End Sub

    <Fact>
    Public Sub PatientsOfTheFirstTestsMadeCountOnThePanel()
        Dim Main As mdiParent1 = SignedIn()
        Set_Setting("Collection", "IsEnabled", "1", 1)
        Main.TestMasterToolStripMenuItem.PerformClick()
        Forms.FrmTestMaster.Controls.Find("txtTestName", True)(0).Text = "Haemoglobin"
        CType(Forms.FrmTestMaster.Controls.Find("btnSave", True)(0), Button).PerformClick()
        Application.DoEvents()
        ExecuteNonQuery("Insert Into MstPatient (PatientId,CaseNo,InvoiceNo,PatientName,EntDate,PayableAmount,Advance,Discount,DueAmount) Values (1,1,1,'Asha Rao',#" & Format(Date.Today, "yyyy/MM/dd") & "#,500,500,0,0)")
        ' One TrnTestSub row for each test in MstTest, here only the Haemoglobin just saved
        ' through the Test Master.
        ExecuteNonQuery("Insert Into TrnTestSub (PatientId,CatagoryId,TestGroupId,TestId) Select 1,0,0,TestId From MstTest")
        LogOff()
        SignIn("ADMIN", "123")
        ' The patient with the test made through the form is counted once on the panel.
        Assert.Equal("1", Forms.mdiParent1.lblTotal.Text)
        LogOff()
    End Sub

    <Fact>
    Public Sub ExitClosesTheProgramsWindowsOnce()
        Dim Main As mdiParent1 = SignedIn()
        Dim Login As frmLogin = Forms.frmLogin
        Main.ExitToolStripMenuItem.PerformClick()
        Application.DoEvents()
        ' Exit on the main window is expected to dispose both it and the login window.
        Assert.True(Main.IsDisposed)
        Assert.True(Login.IsDisposed)
    End Sub

End Class
