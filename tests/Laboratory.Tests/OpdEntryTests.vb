Imports System.Reflection
Imports Laboratory

Public Class OpdEntryTests

    ''' <summary>ADMIN signed in with three charge types (as Profile Master keeps them) and a save-only button.</summary>
    Private Shared Function OpdForm(ByVal OpdMode As Boolean) As frmOPDEntry
        ' The three charge types cost 400, 100 and 50, with expenses 20, 10 and 0; every sum the
        ' tests check comes from these figures.
        SignedIn()
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,Cost,Expenses,IsActive) Values (1,'CONSULTATION','Consultation',400,20,1)")
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,Cost,Expenses,IsActive) Values (2,'DRESSING','Dressing',100,10,1)")
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,Cost,Expenses,IsActive) Values (3,'INJECTION','Injection',50,0,1)")
        Set_Setting("ReportSaveButton", "SavePrint", "S", 1)
        If OpdMode Then
            ' The company is an OPD: Patient Entry opens the OPD window from the next sign-in on.
            ExecuteNonQuery("Update MstCmp Set SoftwareType='OPD' Where CdCmp=1")
            LogOff()
            SignIn("ADMIN", "123")
            ' After signing in again, Entry > Patient Entry (NewEntryToolStripMenuItem) must land
            ' on frmOPDEntry, and the first test checks this through f.Visible.
            Forms.mdiParent1.NewEntryToolStripMenuItem.PerformClick()
        Else
            ' Without the OPD software type the window comes from its own menu item; both paths
            ' hand back Forms.frmOPDEntry.
            Forms.mdiParent1.OPDEntryToolStripMenuItem.PerformClick()
        End If
        Application.DoEvents()
        Return Forms.frmOPDEntry
    End Function

    ''' <summary>
    ''' Calls a private handler by name through reflection, as its event would. A misspelt name
    ''' makes GetMethod return Nothing, and the call then fails with NullReferenceException.
    ''' </summary>
    Private Shared Sub Fire(ByVal f As Object, ByVal Handler As String, ByVal Sender As Object, ByVal e As EventArgs)
        f.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Sender, e})
        Application.DoEvents()
    End Sub

    ''' <summary>Types into a box as the user does: it has the focus, so the form recalculates.</summary>
    Private Shared Sub Typ(ByVal Box As TextBox, ByVal Text As String)
        ' The text is set only after the focus change has been processed, so the box holds the
        ' focus when TextChanged runs; age, mobile and doctor are set directly because they feed
        ' no sums.
        Box.Focus()
        Application.DoEvents()
        Box.Text = Text
        Application.DoEvents()
    End Sub

    ''' <summary>Enter on a charge type in the grid ticks it (or takes it off).</summary>
    Private Shared Sub Tick(ByVal f As frmOPDEntry, ByVal Name As String)
        ' First throws when no row carries that CatName, so a charge type missing from MstCatagory
        ' fails the test here.
        f.dgvCatagory.CurrentCell = f.dgvCatagory.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("CatName").Value = Name).Cells("CatName")
        Fire(f, "dgvCatagory_KeyDown", f.dgvCatagory, New KeyEventArgs(Keys.Enter))
    End Sub

    Private Shared Function Ticked(ByVal f As frmOPDEntry) As String()
        ' Sorted so the assertions don't depend on grid order; a Nothing CatChk value counts as
        ' unticked, because CBool(Nothing) is False.
        Return f.dgvCatagory.Rows.Cast(Of DataGridViewRow).Where(Function(r) CBool(r.Cells("CatChk").Value)).Select(Function(r) CStr(r.Cells("CatName").Value)).OrderBy(Function(s) s).ToArray()
    End Function

    <Fact>
    Public Sub VisitIsSavedReadBackByItsNumberEditedAndDeleted()
        Dim f As frmOPDEntry = OpdForm(True)
        Assert.True(f.Visible)
        Assert.Equal("1", f.cmbCaseNo.Text)
        Typ(f.txtPatientName, "Ravi Kumar")
        f.txtAge.Text = "40"
        f.txtMobNo.Text = "9876500001"
        f.txtDoctor.Text = "DR SHAH"
        Tick(f, "CONSULTATION")
        Tick(f, "DRESSING")
        ' The charge is 400 + 100 = 500 and the expenses 20 + 10 = 30; paying 500 leaves 0 due, as
        ' read back after reopening.
        Typ(f.txtAdvance, "500")
        f.btnSave.PerformClick()
        Assert.Contains("Data Inserted Successfully", Messages)
        Assert.Equal("2", f.cmbCaseNo.Text)

        ' Enter on the OPD number opens the visit again, its charges ticked.
        f.cmbCaseNo.Text = "1"
        ' Chr(13) is Enter as a KeyPress character.
        Fire(f, "cmbCaseNo_KeyPress", f.cmbCaseNo, New KeyPressEventArgs(Chr(13)))
        Assert.Equal("EDIT", f.lblmode.Text)
        Assert.Equal("Ravi Kumar", f.txtPatientName.Text)
        Assert.Equal("40", f.txtAge.Text)
        Assert.Equal("DR SHAH", f.txtDoctor.Text)
        Assert.Equal({"CONSULTATION", "DRESSING"}, Ticked(f))
        Assert.Equal({"500", "30", "500", "0"}, {f.txtCharge.Text, f.txtExpenses.Text, f.txtAdvance.Text, f.txtDueAmount.Text})
        ' The visit is stored in MstPatient with PatientType O; the typed doctor is added once to
        ' MstDoctor, and each ticked charge leaves one TrnTestSub row with TestId 0.
        Assert.Equal("O", ExecuteScalar("Select PatientType From MstPatient Where CaseNo=1"))
        Assert.Equal(1, CInt(ExecuteScalar("Select Count(*) From MstDoctor Where DoctorName='DR SHAH'")))
        Assert.Equal(2, CInt(ExecuteScalar("Select Count(*) From TrnTestSub Where TestId=0")))

        ' Edited: the dressing is taken off and the visit saved again under the same id.
        Tick(f, "DRESSING")
        f.btnSave.PerformClick()
        Assert.Contains("Data Updated Successfully", Messages)
        ' Still one patient row, so the save updated the reopened visit, and its cost drops to the
        ' consultation's 400.
        Assert.Equal(1, CInt(ExecuteScalar("Select Count(*) From MstPatient")))
        Assert.Equal(1, CInt(ExecuteScalar("Select CatagoryId From TrnCharges")))
        Assert.Equal(400.0, CDbl(ExecuteScalar("Select Cost From MstPatient")))

        f.cmbCaseNo.Text = "1"
        Fire(f, "cmbCaseNo_KeyPress", f.cmbCaseNo, New KeyPressEventArgs(Chr(13)))
        f.btnDelete.PerformClick()
        Assert.Contains("Data Deleted Successfully", Messages)
        For Each T As String In {"MstPatient", "TrnCharges", "TrnTestSub"}
            Assert.Equal(0, CInt(ExecuteScalar("Select Count(*) From " & T)))
        Next
        ' An assertion that fails earlier skips this LogOff.
        LogOff()
    End Sub

    <Fact>
    Public Sub DiscountPercentageGivesPayableAndPaidGivesDue()
        Dim f As frmOPDEntry = OpdForm(False)
        Typ(f.txtPatientName, "Asha Rao")
        Tick(f, "CONSULTATION")
        Tick(f, "DRESSING")
        Assert.Equal("500", f.txtCharge.Text)
        Typ(f.txtDiscPer, "10")
        ' 10 % of 500 is 50 off, leaving 450 payable, and with nothing paid yet all 450 is due.
        Assert.Equal({"50", "450", "450"}, {f.txtDiscount.Text, f.txtPayableAmount.Text, f.txtDueAmount.Text})
        Typ(f.txtAdvance, "400")
        Assert.Equal("50", f.txtDueAmount.Text)
        ' The due amount typed gives the paid amount; the discount typed gives the percentage.
        Typ(f.txtDueAmount, "100")
        ' 450 payable less 100 due leaves 350 paid.
        Assert.Equal("350", f.txtAdvance.Text)
        Typ(f.txtDiscount, "100")
        ' 100 of 500 is 20 %, payable 400, and 400 less the 350 paid leaves 50 due.
        Assert.Equal({"20", "400", "50"}, {f.txtDiscPer.Text, f.txtPayableAmount.Text, f.txtDueAmount.Text})
        ' The payable amount typed gives the discount and its percentage.
        Typ(f.txtPayableAmount, "375")
        ' 500 less 375 is 125 off, 25 % of the charge; 375 less 350 paid leaves 25.
        Assert.Equal({"125", "25", "25"}, {f.txtDiscount.Text, f.txtDiscPer.Text, f.txtDueAmount.Text})
        ' Another charge keeps the percentage and takes the discount from it.
        Tick(f, "INJECTION")
        ' The charge becomes 550; 25 % of it is 137.5 off, giving 412.5 payable and 62.5 due after
        ' the 350 paid.
        Assert.Equal({"550", "137.5", "412.5", "62.5"}, {f.txtCharge.Text, f.txtDiscount.Text, f.txtPayableAmount.Text, f.txtDueAmount.Text})
        ' A discount beyond the charge would leave a payable amount below 0: refused on leaving the box.
        Typ(f.txtDiscount, "600")
        f.txtAdvance.Focus()
        Application.DoEvents()
        Assert.Contains("Invalid Amount ! ! !", Messages)
        ' A valid 50 gives 550 - 50 = 500 payable, and with 350 paid, 150 due, as the save stores.
        Typ(f.txtDiscount, "50")
        f.btnSave.PerformClick()
        Assert.Equal({550.0, 50.0, 500.0, 350.0, 150.0}, {"Cost", "Discount", "PayableAmount", "Advance", "DueAmount"}.Select(Function(c) CDbl(ExecuteScalar("Select " & c & " From MstPatient"))).ToArray())
        LogOff()
    End Sub

    <Fact>
    Public Sub SearchFindsVisitsByNameMobileReferenceAndDates()
        Dim f As frmOPDEntry = OpdForm(False)
        ' Today as a #yyyy/MM/dd# date literal for the first two visits; the third visit is dated
        ' three days back.
        Dim D As String = "#" & Format(Date.Today, "yyyy/MM/dd") & "#"
        ExecuteNonQuery("Insert Into MstDoctor (DoctorId,DoctorName,IsActive) Values (20,'DR SHAH',1)")
        ExecuteNonQuery("Insert Into MstDoctor (DoctorId,DoctorName,IsActive) Values (21,'DR RAO',1)")
        ExecuteNonQuery("Insert Into MstPatient (PatientId,EntDate,CaseNo,PatientName,MobNo,DoctorId,PatientType) Values (1," & D & ",1,'Ravi Kumar','9876500001',20,'O')")
        ExecuteNonQuery("Insert Into MstPatient (PatientId,EntDate,CaseNo,PatientName,MobNo,DoctorId,PatientType) Values (2," & D & ",2,'Sita Devi','9123400002',21,'O')")
        ExecuteNonQuery("Insert Into MstPatient (PatientId,EntDate,CaseNo,PatientName,MobNo,DoctorId,PatientType) Values (3,#" & Format(Date.Today.AddDays(-3), "yyyy/MM/dd") & "#,1,'Kumar Swamy','9876500003',20,'O')")
        CType(f.Controls.Find("btnSearch", True)(0), Button).PerformClick()
        Dim Grid As DataGridView = f.Controls.Find("dgvSearch", True)(0)
        ' The grid is re-read on each call, so every assertion sees it after the last filter
        ' change, with no further click on Search.
        Dim Found = Function() Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("PatientName").Value)).OrderBy(Function(s) s).ToArray()
        ' By default only today's visits show, so the visit from three days back is left out.
        Assert.Equal({"Ravi Kumar", "Sita Devi"}, Found())
        f.dtpFrom.Value = Date.Today.AddDays(-5)
        Assert.Equal(3, Found().Length)

        f.chkPatientName.Checked = True
        f.txtSearchPatientName.Text = "Kumar"
        ' The plain name search finds names starting with the text, so Ravi Kumar is missing;
        ' rdbCPatient also takes names holding it further on.
        Assert.Equal({"Kumar Swamy"}, Found())
        f.rdbCPatient.Checked = True
        Assert.Equal({"Kumar Swamy", "Ravi Kumar"}, Found())
        ' Each filter is switched off before the next one, so each is checked alone.
        f.chkPatientName.Checked = False

        f.chkMobileNo.Checked = True
        f.txtSearchMobileNo.Text = "9123"
        Assert.Equal({"Sita Devi"}, Found())
        f.chkMobileNo.Checked = False

        f.chkReferenceBy.Checked = True
        f.txtSearchReferenceBy.Text = "DR S"
        ' "DR S" matches DR SHAH, the doctor of both these patients, and not DR RAO.
        Assert.Equal({"Kumar Swamy", "Ravi Kumar"}, Found())
        f.dtpTo.Value = Date.Today.AddDays(-1)
        ' Ending the range yesterday drops today's Ravi Kumar.
        Assert.Equal({"Kumar Swamy"}, Found())

        ' Enter on the row found opens that visit.
        Grid.CurrentCell = Grid.Rows(0).Cells("PatientName")
        Fire(f, "dgvSearch_KeyDown", Grid, New KeyEventArgs(Keys.Enter))
        Assert.Equal("Kumar Swamy", f.txtPatientName.Text)
        ' Row 0 is Kumar Swamy, PatientId 3, now loaded into txtId.
        Assert.Equal("3", f.txtId.Text)
        Assert.False(Grid.Visible)
        LogOff()
    End Sub

End Class
