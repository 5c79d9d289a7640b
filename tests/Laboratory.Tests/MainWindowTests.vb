Imports Laboratory

Public Class MainWindowTests

    <Fact>
    Public Sub MenusFollowTheUsersFormRights()
        SignedIn()
        LogOff()
        ' A technician with the form right on Test Master (1101) only.
        ExecuteNonQuery("Insert Into MstUser (CdUser,NmUser,Pwd,UserTy) Values (2,'TECH','" & Elrania_crypt("pass" & "TECH", 32) & "','User')")
        ExecuteNonQuery("Insert Into MstUserRights (UserId,MenuId,UFormShow,UAddNew,UEdit,UView,UDelete,UShowReport,UPrintReport) Values (2,1101,True,False,False,True,False,False,False)")
        SignIn("TECH", "pass")
        Dim Main As mdiParent1 = Forms.mdiParent1
        Assert.True(Main.Visible)
        Assert.True(Main.TestMasterToolStripMenuItem.Available)
        Assert.False(Main.SubGroupMasterToolStripMenuItem.Available)
        Assert.False(Main.UserMasterToolStripMenuItem.Available)
        Main.TestMasterToolStripMenuItem.PerformClick()
        Assert.True(Forms.FrmTestMaster.Visible)
        Assert.Equal("FV", Forms.FrmTestMaster.AccessibleDescription)
        LogOff()
    End Sub

    <Fact>
    Public Sub CollectionPanelListsTodaysPatients()
        SignedIn()
        Set_Setting("Collection", "IsEnabled", "1", 1)
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName) Values (1,'CBC')")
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
        Assert.Equal("1", Main.lblTotal.Text)
        Assert.Equal("Rs.500", Main.lblCol.Text)
        LogOff()
    End Sub

End Class
