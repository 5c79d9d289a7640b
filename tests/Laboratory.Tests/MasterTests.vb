Imports System.Reflection
Imports Laboratory

''' <summary>The masters (tests, profiles, units, rates, references, users, labs, accounts, items) and the stock entries.</summary>
Public Class MasterTests

#Region "Helpers"
    ''' <summary>
    ''' Searches the whole control tree under f, nested containers included; First throws
    ''' InvalidOperationException when no control has the name, so a renamed control fails the test
    ''' at this step rather than later.
    ''' </summary>
    Private Shared Function Find(ByVal f As Control, ByVal Name As String) As Control
        Return f.Controls.Find(Name, True).First()
    End Function

    ''' <summary>Fills the named boxes (pairs of name and text); a lookup box takes the text in its own text box.</summary>
    Private Shared Sub Put(ByVal f As Control, ByVal ParamArray NamesAndTexts() As String)
        ' Walks the array two at a time: even places hold control names and odd places the text
        ' for the name just before, so the array must come in pairs or reading the last text runs
        ' past its end.
        For i As Integer = 0 To NamesAndTexts.Length - 1 Step 2
            Dim c As Control = Find(f, NamesAndTexts(i))
            ' A gridtxt1 takes the text in its TextBox1 instead of on itself; for example Put(f,
            ' "grdUnit", "g/dl") fills grdUnit.TextBox1.
            If TypeOf c Is gridtxt1 Then c = CType(c, gridtxt1).TextBox1
            c.Text = NamesAndTexts(i + 1)
        Next
        ' One DoEvents after all the boxes are filled lets any window messages the new texts
        ' posted be handled before the test reads the form or clicks a button.
        Application.DoEvents()
    End Sub

    Private Shared Sub Click(ByVal f As Control, ByVal Name As String)
        ' PerformClick raises the button's Click as a mouse click would; the cast fails for a
        ' control that is not a Button, and DoEvents then lets messages queued by the click's
        ' handler be handled before the next step.
        CType(Find(f, Name), Button).PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Sub Fire(ByVal f As Object, ByVal Handler As String, ByVal Sender As Object, ByVal e As EventArgs)
        ' The handler is looked up by name among the form's non-public instance methods and called
        ' with the sender and arguments given, so the control's own event is not raised; a wrong
        ' name gets Nothing from GetMethod and the Invoke call then fails.
        f.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Sender, e})
        Application.DoEvents()
    End Sub

    ''' <summary>Makes the row whose Column holds Value current in the form's grid, then raises the grid's handler.</summary>
    Private Shared Sub Pick(ByVal f As Form, ByVal Grid As String, ByVal Column As String, ByVal Value As String, ByVal Handler As String, Optional ByVal e As EventArgs = Nothing)
        ' Find returns a Control that is taken as a DataGridView here; another kind of control
        ' under that name fails the conversion.
        Dim g As DataGridView = Find(f, Grid)
        ' The first row whose cell in Column reads exactly Value becomes current, at that column's
        ' cell; First throws when no row matches, for example a name not yet saved or a grid not
        ' refreshed after a save.
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(Column).Value) = Value).Cells(Column)
        ' With no e given the handler gets an Enter key-down, the way these grids take a row;
        ' DoubleClick handlers are passed NoArgs instead.
        Fire(f, Handler, g, If(e, New KeyEventArgs(Keys.Enter)))
    End Sub

    Private Shared Function Row(ByVal Sql As String) As String()
        Dim t As New DataTable
        DataAdapter(Sql).Fill(t)
        ' Only the first row of the result is returned, each value as text in the invariant
        ' culture, so an amount like 2468.8 reads "2468.8" whatever the thread's culture; a query
        ' with no rows throws at Rows(0).
        Return t.Rows(0).ItemArray.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)).ToArray()
    End Function

    ''' <summary>The first column of every row.</summary>
    Private Shared Function Column(ByVal Sql As String) As String()
        Dim t As New DataTable
        DataAdapter(Sql).Fill(t)
        ' Unlike Row, each value goes through ToString in the thread's current culture, and a
        ' query with no rows gives an empty array rather than an error.
        Return t.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray()
    End Function

    Private Shared Function Count(ByVal Sql As String) As Integer
        ' The argument is everything after From, a table with an optional Where clause:
        ' Count("MstTest Where TestName='Haemoglobin'") runs Select Count(*) From MstTest Where
        ' TestName='Haemoglobin'.
        Return CInt(ExecuteScalar("Select Count(*) From " & Sql))
    End Function

    ''' <summary>
    ''' Passed to the DoubleClick handlers through Pick, so they get plain EventArgs and not Pick's
    ''' default Enter KeyEventArgs.
    ''' </summary>
    Private Shared ReadOnly NoArgs As EventArgs = EventArgs.Empty
#End Region

#Region "Test masters"
    <Fact>
    Public Sub TestMasterAddsATestWithItsUnitAndCost()
        Dim Main As mdiParent1 = SignedIn()
        ' g/dl is put in MstUnit first so that grdUnit has a unit to take.
        ExecuteNonQuery("Insert Into MstUnit (UnitId,UnitName) Values (1,'g/dl')")
        Main.TestMasterToolStripMenuItem.PerformClick()
        Dim f As FrmTestMaster = Forms.FrmTestMaster
        Put(f, "txtTestName", "Haemoglobin", "txtTestCode", "HB", "txtPrintingName", "Haemoglobin (Hb)", "grdUnit", "g/dl", "txtCost", "50")
        Click(f, "btnSave")
        Assert.Contains("Data Inserted Successfully", Messages)
        ' Besides the typed values the saved row carries N in NorT and C in TestFor, which the
        ' test never sets, and the cost 50 reads back as the text "50" through Row.
        Assert.Equal({"HB", "Haemoglobin (Hb)", "g/dl", "50", "N", "C"}, Row("Select TestCode,PrintingName,Unit,Cost,NorT,TestFor From MstTest Where TestName='Haemoglobin'"))
        ' The list grid titles its name column "Test Name" with a space but its code column
        ' TestCode, so both spellings are needed here.
        Assert.Equal("HB", CType(Find(f, "dgv1"), DataGridView).Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Test Name").Value = "Haemoglobin").Cells("TestCode").Value)
        LogOff()
    End Sub

    <Fact>
    Public Sub TestMasterHoldsACostThatIsNotANumber()
        Dim Main As mdiParent1 = SignedIn()
        Main.TestMasterToolStripMenuItem.PerformClick()
        ' 5o has a letter o where a zero would be, so it is not a number.
        Put(Forms.FrmTestMaster, "txtCost", "5o")
        Dim e As New ComponentModel.CancelEventArgs
        ' OnValidating is protected, so reflection calls it on the cost box itself, which raises
        ' Validating with this e just as leaving the box would.
        GetType(Control).GetMethod("OnValidating", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(Forms.FrmTestMaster, "txtCost"), {e})
        ' A cancelled Validating keeps focus in the box, and the text is left as typed rather than
        ' cleared.
        Assert.True(e.Cancel)
        Assert.Equal("5o", Find(Forms.FrmTestMaster, "txtCost").Text)
        ' A valid cost is put back before signing off, so the box holds nothing its own check
        ' would refuse.
        Put(Forms.FrmTestMaster, "txtCost", "50")
        LogOff()
    End Sub

    <Fact>
    Public Sub SubGroupMasterAddsASubGroupAmongTheTests()
        Dim Main As mdiParent1 = SignedIn()
        Main.SubGroupMasterToolStripMenuItem.PerformClick()
        Put(Forms.FrmSubGroupMaster, "txtSubGroupName", "DIFFERENTIAL COUNT", "txtPrintingName", "Differential Count")
        Click(Forms.FrmSubGroupMaster, "btnsave")
        ' Sub-groups have no table of their own here: the row lands in MstTest, marked Y in
        ' IsSubGroup.
        Assert.Equal({"DIFFERENTIAL COUNT", "Differential Count", "Y"}, Row("Select TestName,PrintingName,IsSubGroup From MstTest"))
        ' Rows(0) is the new sub-group because it is the only row MstTest holds in this test.
        Assert.Equal("DIFFERENTIAL COUNT", CType(Find(Forms.FrmSubGroupMaster, "dgv1"), DataGridView).Rows(0).Cells("TestName").Value)
        LogOff()
    End Sub

    <Fact>
    Public Sub TestGroupMasterAddsAGroupWithItsTestsInTheOrderChosen()
        Dim Main As mdiParent1 = SignedIn()
        ' Both tests are active, so both appear in dgvTest to be picked.
        ExecuteNonQuery("Insert Into MstTest (TestId,TestName,PrintingName,IsActive) Values (1,'Haemoglobin','Haemoglobin',1)")
        ExecuteNonQuery("Insert Into MstTest (TestId,TestName,PrintingName,IsActive) Values (2,'Total WBC','Total WBC',1)")
        Main.MstTestGroupToolStripMenuItem.PerformClick()
        Dim f As FrmTestGroupMaster = Forms.FrmTestGroupMaster
        Put(f, "txtTestGroupName", "CBC", "txtPrintingName", "Complete Blood Count", "txtCost", "250")
        ' Total WBC (id 2) is picked before Haemoglobin (id 1), so SrNo keeps the pick order and
        ' the group reads 2 then 1, not the id order.
        Pick(f, "dgvTest", "TestName", "Total WBC", "dgvTest_KeyDown")
        Pick(f, "dgvTest", "TestName", "Haemoglobin", "dgvTest_KeyDown")
        Click(f, "btnsave")
        Assert.Contains("Data Inserted Successfully", Messages)
        ' A new group starts at Revision 1 with the typed cost 250.
        Assert.Equal({"CBC", "Complete Blood Count", "1", "250"}, Row("Select TestGroupName,PrintingName,Revision,Cost From MstTestGroup"))
        Assert.Equal({"2", "1"}, Column("Select TestId From MstTestGroupSub Where TestGroupId=1 Order By SrNo"))
        LogOff()
    End Sub

    <Fact>
    Public Sub TestGroupUsedByAPatientIsSavedAsANewRevisionAndNotDeleted()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstTest (TestId,TestName,IsActive) Values (1,'Haemoglobin',1)")
        ExecuteNonQuery("Insert Into MstTest (TestId,TestName,IsActive) Values (2,'Total WBC',1)")
        ' Revision 1 of the group holds only Haemoglobin, and both profile 1 and the patient's
        ' test row point at that revision.
        ExecuteNonQuery("Insert Into MstTestGroup (TestGroupId,Revision,TestGroupName,PrintingName,IsActive) Values (1,1,'CBC','CBC',1)")
        ExecuteNonQuery("Insert Into MstTestGroupSub (TestGroupId,Revision,SrNo,TestId) Values (1,1,1,1)")
        ExecuteNonQuery("Insert Into MstCatagorySub (Sr,CatagoryId,TestGroupId,Revision) Values (1,1,1,1)")
        ExecuteNonQuery("Insert Into TrnTestSub (PatientId,Sr,CatagoryId,TestGroupId,Revision,TestId) Values (1,1,1,1,1,1)")
        Main.MstTestGroupToolStripMenuItem.PerformClick()
        Dim f As FrmTestGroupMaster = Forms.FrmTestGroupMaster
        ' Double-clicking the CBC row loads the group into the form, and Total WBC is then added
        ' to it as a second test.
        Pick(f, "dgv1", "TestGroupName", "CBC", "dgv1_DoubleClick", NoArgs)
        Pick(f, "dgvTest", "TestName", "Total WBC", "dgvTest_KeyDown")
        Click(f, "btnsave")
        ' The patient keeps revision 1 with its one test; the group and the profile go on with revision 2.
        Assert.Equal({"1"}, Column("Select TestId From MstTestGroupSub Where Revision=1"))
        Assert.Equal({"1", "2"}, Column("Select TestId From MstTestGroupSub Where Revision=2 Order By SrNo"))
        Assert.Equal("2", Row("Select Revision From MstCatagorySub")(0))
        ' The group is loaded again and deleted; the patient's row still on revision 1 blocks it.
        Pick(f, "dgv1", "TestGroupName", "CBC", "dgv1_DoubleClick", NoArgs)
        Click(f, "btnDelete")
        Assert.Contains("Can't Delete, Exist in Patient Entry ! ! ! ", Messages)
        ' Both revisions stay as MstTestGroup rows, so the count is 2, not 1.
        Assert.Equal(2, Count("MstTestGroup"))
        LogOff()
    End Sub

    <Fact>
    Public Sub ProfileMasterAddsAProfileWithItsGroupsAndNote()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstTestGroup (TestGroupId,Revision,TestGroupName,PrintingName,IsActive) Values (1,1,'CBC','Complete Blood Count',1)")
        ExecuteNonQuery("Insert Into MstTestGroup (TestGroupId,Revision,TestGroupName,PrintingName,IsActive) Values (2,1,'ESR','ESR',1)")
        ' The Fasting note is what grdProfileNote takes below, and its id 1 is what the profile
        ' row stores.
        ExecuteNonQuery("Insert Into MstProfileNote (ProfileNoteId,ProfileNoteName,ProfileNoteDesc) Values (1,'Fasting','Fasting sample')")
        Main.ProfileMasterToolStripMenuItem.PerformClick()
        Dim f As frmProfileMaster = Forms.frmProfileMaster
        Put(f, "txtCatagoryName", "HAEMATOLOGY", "txtPrintingName", "Haematology", "grdProfileNote", "Fasting")
        ' Enter runs through the charge boxes, and an emptied charge reads 0.
        For Each Box As String In {"txtUrgentCharge", "txtExpenses"}
            ' Each box gets focus before its KeyPress, as when the user is typing in it; Chr(13)
            ' is the character the Enter key produces.
            Find(f, Box).Focus()
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(f, Box), {New KeyPressEventArgs(Chr(13))})
        Next
        ' Two Enters, from txtUrgentCharge and then txtExpenses, leave focus on txtDiscount.
        Assert.Same(Find(f, "txtDiscount"), f.ActiveControl)
        Put(f, "txtCommission", "")
        ' Validating an emptied commission box writes 0 into it rather than refusing it.
        GetType(Control).GetMethod("OnValidating", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(f, "txtCommission"), {New ComponentModel.CancelEventArgs})
        Assert.Equal("0", Find(f, "txtCommission").Text)
        ' ESR is picked before CBC, so the profile's Sr order reads group 2 then group 1.
        Pick(f, "dgvTest", "TestGroupName", "ESR", "dgvTest_KeyDown")
        Pick(f, "dgvTest", "TestGroupName", "CBC", "dgvTest_KeyDown")
        Click(f, "btnsave")
        Assert.Contains("Data Inserted Successfully", Messages)
        ' ProfileNoteId 1 is the Fasting note chosen through grdProfileNote.
        Assert.Equal({"HAEMATOLOGY", "Haematology", "1"}, Row("Select CatagoryName,PrintingName,ProfileNoteId From MstCatagory"))
        Assert.Equal({"2", "1"}, Column("Select TestGroupId From MstCatagorySub Order By Sr"))
        LogOff()
    End Sub

    <Fact>
    Public Sub ProfileMasterLoadsAProfileWhoseGroupIsNoLongerActive()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstTestGroup (TestGroupId,Revision,TestGroupName,PrintingName,IsActive) Values (1,1,'CBC','CBC',1)")
        ' ESR is saved inactive, yet the profile's MstCatagorySub rows below still list it.
        ExecuteNonQuery("Insert Into MstTestGroup (TestGroupId,Revision,TestGroupName,PrintingName,IsActive) Values (2,1,'ESR','ESR',0)")
        ExecuteNonQuery("Insert Into MstTestGroup (TestGroupId,Revision,TestGroupName,PrintingName,IsActive) Values (3,1,'LFT','LFT',1)")
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,ProfileNoteId,IsActive) Values (1,'HAEMATOLOGY','Haematology',0,1)")
        ExecuteNonQuery("Insert Into MstCatagorySub (Sr,CatagoryId,TestGroupId,Revision) Values (1,1,1,1)")
        ExecuteNonQuery("Insert Into MstCatagorySub (Sr,CatagoryId,TestGroupId,Revision) Values (2,1,2,1)")
        Main.ProfileMasterToolStripMenuItem.PerformClick()
        Dim f As frmProfileMaster = Forms.frmProfileMaster
        Pick(f, "dgv1", "CatagoryName", "HAEMATOLOGY", "dgv1_DoubleClick", NoArgs)
        ' Names reads the TestGroupName column of either grid, given the grid's name.
        Dim Names = Function(g As String) CType(Find(f, g), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("TestGroupName").Value)).ToArray()
        ' dgvTest1 holds the profile's groups and dgvTest those still on offer: the inactive ESR
        ' is in neither, and CBC, already in the profile, is not offered again, which leaves LFT
        ' alone.
        Assert.Equal({"CBC"}, Names("dgvTest1"))
        Assert.Equal({"LFT"}, Names("dgvTest"))
        LogOff()
    End Sub

    <Fact>
    Public Sub ProfileMasterChargeThatIsNotANumberReadsZero()
        Dim Main As mdiParent1 = SignedIn()
        Main.ProfileMasterToolStripMenuItem.PerformClick()
        Dim f As frmProfileMaster = Forms.frmProfileMaster
        ' Leave types text into the cost box, runs its Validating as leaving would, and returns
        ' what the box holds afterwards.
        Dim Leave = Function(Typed As String)
                        Put(f, "txtCost", Typed)
                        GetType(Control).GetMethod("OnValidating", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(f, "txtCost"), {New ComponentModel.CancelEventArgs})
                        Return Find(f, "txtCost").Text
                    End Function
        ' 1,000 with its group separator is kept as typed, while 5o becomes 0; the Test Master's
        ' cost box instead refuses to let 5o go.
        Assert.Equal("1,000", Leave("1,000"))
        Assert.Equal("0", Leave("5o"))
        LogOff()
    End Sub

    <Fact>
    Public Sub ProfileSetMasterMakesASetThatPatientEntryAddsAndBills()
        Dim Main As mdiParent1 = SignedIn()
        ' Each profile has its own cost, 300 and 100, so a charge of 400 would show the profiles
        ' billed one by one rather than at the set's 350.
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,Cost,IsActive) Values (1,'CBC PROFILE','HAEMATOLOGY',300,1)")
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,Cost,IsActive) Values (2,'SUGAR','BIOCHEMISTRY',100,1)")
        ExecuteNonQuery("Insert Into MstDoctor (DoctorId,DoctorName,ReferenceType,Commission,IsActive) Values (20,'DR SHARMA','D',0,1)")
        Set_Setting("ReportSaveButton", "SavePrint", "S", 1, 0)
        Main.ProfileSToolStripMenuItem.PerformClick()
        Dim f As frmProfileSetMaster = Forms.frmProfileSetMaster
        ' Saving the empty form first brings the name prompt.
        Click(f, "btnsave")
        Assert.Contains("Please Enter Profile Set Name", Messages)
        Put(f, "txtCatagorySetName", "HEALTH CHECK", "txtPrintingName", "Health Check", "txtCost", "350")
        ' SUGAR (id 2) is picked before CBC PROFILE (id 1), and the set keeps that order in Sr.
        Pick(f, "dgvCatagory", "CatagoryName", "SUGAR", "dgvCatagory_KeyDown")
        Pick(f, "dgvCatagory", "CatagoryName", "CBC PROFILE", "dgvCatagory_KeyDown")
        Click(f, "btnsave")
        Assert.Equal({"HEALTH CHECK", "Health Check", "350"}, Row("Select CatagorySetName,PrintingName,Cost From MstCatagorySet"))
        Assert.Equal({"2", "1"}, Column("Select CatagoryId From MstCatagorySetSub Order By Sr"))
        ' Patient Entry lists the set (F3 in the profile search); Enter adds its profiles in order, billed at the set's charge.
        Main.TestResultEntryVedicToolStripMenuItem.PerformClick()
        Dim p As frmTestResultEntry = Forms.frmTestResultEntry
        p.txtPatientName.Text = "RAMESH KUMAR"
        ' The collection type's KeyPress handler gets Enter, as when the user presses it in that
        ' box.
        Fire(p, "cmbCollectionType_KeyPress", p.cmbCollectionType, New KeyPressEventArgs(Chr(13)))
        p.gridDoctor.TextBox1.Text = "DR SHARMA"
        Fire(p, "txtSearchCatagory_KeyUp", Find(p, "txtSearchCatagory"), New KeyEventArgs(Keys.F3))
        Pick(p, "dgvProfileSet", "Profile Set", "HEALTH CHECK", "dgvProfileSet_KeyDown")
        ' Profiles lists the CatagoryId of each row of the patient's test grid, in grid order.
        Dim Profiles = Function() p.dgvTest.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("CatagoryId").Value)).ToArray()
        Assert.Equal({"2", "1"}, Profiles())
        ' The charge is the set's 350, not the 400 that the two profiles cost on their own.
        Assert.Equal("350", p.txtCharge.Text)
        p.btnSave.PerformClick()
        Application.DoEvents()
        Assert.Equal({"RAMESH KUMAR", "350"}, Row("Select PatientName,Cost From MstPatient"))
        ' The set is billed as one TrnCharges row with CatagorySetId 1 and CatagoryId 0, carrying
        ' 350.
        Assert.Equal("350", Row("Select Cost From TrnCharges Where CatagorySetId=1 And CatagoryId=0")(0))
        p.cmbCaseNo.Text = "1"
        ' Enter on case number 1 reads the saved patient back: the name, the charge and the same
        ' profile order.
        Fire(p, "cmbCaseNo_KeyPress", p.cmbCaseNo, New KeyPressEventArgs(Chr(13)))
        Assert.Equal({"RAMESH KUMAR", "350"}, {p.txtPatientName.Text, p.txtCharge.Text})
        Assert.Equal({"2", "1"}, Profiles())
        LogOff()
    End Sub

    <Fact>
    Public Sub ProfileNoteMasterAddsANoteReadBackInTheForm()
        Dim Main As mdiParent1 = SignedIn()
        Main.ProfileNoteMasterToolStripMenuItem.PerformClick()
        Dim f As frmProfileNoteMaster = Forms.frmProfileNoteMaster
        Put(f, "txtProfileNoteName", "Fasting", "rtbProfileNoteDesc", "Collect after 12 hours' fasting")
        Click(f, "btnsave")
        Assert.Contains("Data Inserted Successfully", Messages)
        ' Count is given the table with a Where clause, and exactly one Fasting note is expected.
        Assert.Equal(1, Count("MstProfileNote Where ProfileNoteName='Fasting'"))
        Pick(f, "dgv1", "ProfileNoteName", "Fasting", "dgv1_DoubleClick", NoArgs)
        ' TrimEnd drops any trailing whitespace the reloaded rich text carries, so only the typed
        ' words are compared.
        Assert.Equal("Collect after 12 hours' fasting", Find(f, "rtbProfileNoteDesc").Text.TrimEnd())
        LogOff()
    End Sub

    <Fact>
    Public Sub UnitMasterAddsTestUnitsAndItemUnits()
        Dim Main As mdiParent1 = SignedIn()
        Main.UnitMasterToolStripMenuItem.PerformClick()
        Put(Forms.frmUnitMaster, "txtUnitName", "mg/dl", "txtRemarks", "blood sugar")
        Click(Forms.frmUnitMaster, "btnsave")
        Assert.Equal({"mg/dl", "blood sugar"}, Row("Select UnitName,Remarks From MstUnit"))
        ' The accounts menu's units are the stock items' units.
        Main.UnitMasterToolStripMenuItem1.PerformClick()
        ' Both menu items open a frmUnitMaster; the item unit one is told apart by its caption,
        ' and Single fails if no open child or more than one has that caption.
        Dim f As frmUnitMaster = Main.MdiChildren.OfType(Of frmUnitMaster).Single(Function(x) x.Text = "Item Unit Master")
        Put(f, "txtUnitName", "Box")
        Click(f, "btnsave")
        Assert.Equal("Box", Row("Select UnitName From MstItemUnit")(0))
        ' MstUnit still has only mg/dl: Box went to MstItemUnit alone.
        Assert.Equal(1, Count("MstUnit"))
        LogOff()
    End Sub

    <Fact>
    Public Sub RateMasterSavesTheChargesChangedInItsGrid()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,Cost,LabCharge,UrgentCharge,Expenses,Discount,Commission,IsActive) Values (1,'CBC','CBC',200,0,0,0,0,0,1)")
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,Cost,LabCharge,UrgentCharge,Expenses,Discount,Commission,IsActive) Values (2,'LFT','LFT',300,0,0,0,0,0,1)")
        Main.RateMasterToolStripMenuItem.PerformClick()
        Dim g As DataGridView = Find(Forms.frmRateMaster, "dgv1")
        ' Single picks the LFT row by name; only its Cost and UrgentCharge cells are changed.
        Dim Lft As DataGridViewRow = g.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("CatagoryName").Value = "LFT")
        Lft.Cells("Cost").Value = 350
        Lft.Cells("UrgentCharge").Value = 500
        Click(Forms.frmRateMaster, "btnSave")
        ' Messages is compared entry by entry, so the trailing space is part of the expected text.
        Assert.Contains("Data Saved Successfully ", Messages)
        Assert.Equal({"350", "500"}, Row("Select Cost,UrgentCharge From MstCatagory Where CatagoryId=2"))
        ' The untouched CBC row keeps its 200.
        Assert.Equal("200", Row("Select Cost From MstCatagory Where CatagoryId=1")(0))
        LogOff()
    End Sub

    <Fact>
    Public Sub RateMasterSavesAProfileWithoutCharges()
        Dim Main As mdiParent1 = SignedIn()
        ' LabCharge, Expenses and the other charges are left out of the insert.
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,Cost,IsActive) Values (1,'CBC','CBC',200,1)")
        Main.RateMasterToolStripMenuItem.PerformClick()
        Click(Forms.frmRateMaster, "btnSave")
        Assert.Contains("Data Saved Successfully ", Messages)
        ' The save writes 0 into the charges that were left out, keeping Cost at 200.
        Assert.Equal({"200", "0", "0"}, Row("Select Cost,LabCharge,Expenses From MstCatagory"))
        LogOff()
    End Sub

    <Fact>
    Public Sub TestImportListsTheProfilesAndFiltersThemByName()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,IsActive) Values (1,'LIVER FUNCTION','LFT',1)")
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,IsActive) Values (2,'CBC','Complete Blood Count',1)")
        Main.TestImportToolStripMenuItem.PerformClick()
        Dim g As DataGridView = Find(Forms.frmTestImport, "dgv1")
        ' The list comes sorted by name, CBC before LIVER FUNCTION, although LIVER FUNCTION has
        ' the lower id.
        Assert.Equal({"CBC", "LIVER FUNCTION"}, g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("CatagoryName").Value)).ToArray())
        Put(Forms.frmTestImport, "txtSearchProfileName", "lft")
        ' The lower-case lft keeps only LIVER FUNCTION, whose printing name is LFT, and drops CBC.
        Assert.Equal({"LIVER FUNCTION"}, g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("CatagoryName").Value)).ToArray())
        LogOff()
    End Sub

    <Fact>
    Public Sub GridsTakeEnterWhenTheyHaveNoCurrentRow()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,Cost,LabCharge,UrgentCharge,Expenses,Discount,Commission,IsActive) Values (1,'CBC','CBC',200,0,0,0,0,0,1)")
        Main.RateMasterToolStripMenuItem.PerformClick()
        ' XYZ matches no profile and leaves the rate grid without rows, so Enter reaches its
        ' handler with no current row; this test passes as long as no handler throws.
        Put(Forms.frmRateMaster, "txtSearchProfileName", "XYZ")
        Fire(Forms.frmRateMaster, "dgv1_KeyDown", Find(Forms.frmRateMaster, "dgv1"), New KeyEventArgs(Keys.Enter))
        Main.TestImportToolStripMenuItem.PerformClick()
        Put(Forms.frmTestImport, "txtSearchProfileName", "XYZ")
        Fire(Forms.frmTestImport, "dgv1_KeyDown", Find(Forms.frmTestImport, "dgv1"), New KeyEventArgs(Keys.Enter))
        Main.TestMasterToolStripMenuItem.PerformClick()
        ' The Test Master's dgvTest1 has no rows when the form opens, and Enter leaves it empty.
        Fire(Forms.FrmTestMaster, "dgvTest1_KeyDown", Find(Forms.FrmTestMaster, "dgvTest1"), New KeyEventArgs(Keys.Enter))
        Assert.Equal(0, CType(Find(Forms.FrmTestMaster, "dgvTest1"), DataGridView).RowCount)
        ' Profile Master with no test groups: both of its grids are empty.
        Main.ProfileMasterToolStripMenuItem.PerformClick()
        Fire(Forms.frmProfileMaster, "dgvTest_KeyDown", Find(Forms.frmProfileMaster, "dgvTest"), New KeyEventArgs(Keys.Enter))
        ' Enter, plus and minus each reach the empty dgvTest1's handler.
        For Each k As Keys In {Keys.Enter, Keys.Add, Keys.Subtract}
            Fire(Forms.frmProfileMaster, "dgvTest1_KeyDown", Find(Forms.frmProfileMaster, "dgvTest1"), New KeyEventArgs(k))
        Next
        Assert.Equal(0, CType(Find(Forms.frmProfileMaster, "dgvTest1"), DataGridView).RowCount)
        LogOff()
    End Sub

    <Fact>
    Public Sub TestMasterShowsTheStoredEncryptFormulaFlag()
        Dim Main As mdiParent1 = SignedIn()
        Main.TestMasterToolStripMenuItem.PerformClick()
        Dim f As FrmTestMaster = Forms.FrmTestMaster
        Put(f, "txtTestName", "Haemoglobin", "txtTestCode", "HB")
        Click(f, "btnSave")
        ' The flag is set straight in the table, so the check box can be ticked only by reading
        ' the stored value when the test is loaded again.
        ExecuteNonQuery("Update MstTest Set EncryptFormula=1")
        ' The search refreshes dgv1 so that the test saved above can be picked from it.
        Click(f, "btnSearch")
        Pick(f, "dgv1", "Test Name", "Haemoglobin", "dgv1_DoubleClick", NoArgs)
        Assert.True(CType(Find(f, "chkEncryptFormula"), CheckBox).Checked)
        LogOff()
    End Sub

    <Fact>
    Public Sub TestMastersRefuseADuplicateName()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstUnit (UnitId,UnitName) Values (1,'mg/dl')")
        ExecuteNonQuery("Insert Into MstProfileNote (ProfileNoteId,ProfileNoteName) Values (1,'Fasting')")
        ExecuteNonQuery("Insert Into MstTestGroup (TestGroupId,Revision,TestGroupName,PrintingName,IsActive) Values (1,1,'CBC','CBC',1)")
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,IsActive) Values (1,'HAEMATOLOGY',1)")
        ' Each master gets one row before its form is used, so the same name typed again is a
        ' duplicate.
        ExecuteNonQuery("Insert Into MstTest (TestId,TestCode,TestName,IsActive) Values (1,'HB','Haemoglobin',1)")
        Main.UnitMasterToolStripMenuItem.PerformClick()
        Put(Forms.frmUnitMaster, "txtUnitName", "mg/dl")
        Click(Forms.frmUnitMaster, "btnsave")
        Main.ProfileNoteMasterToolStripMenuItem.PerformClick()
        Put(Forms.frmProfileNoteMaster, "txtProfileNoteName", "Fasting")
        Click(Forms.frmProfileNoteMaster, "btnsave")
        Main.MstTestGroupToolStripMenuItem.PerformClick()
        Put(Forms.FrmTestGroupMaster, "txtTestGroupName", "CBC")
        Click(Forms.FrmTestGroupMaster, "btnsave")
        Main.ProfileMasterToolStripMenuItem.PerformClick()
        Put(Forms.frmProfileMaster, "txtCatagoryName", "HAEMATOLOGY")
        Click(Forms.frmProfileMaster, "btnsave")
        Main.SubGroupMasterToolStripMenuItem.PerformClick()
        ' Sub-groups are kept in MstTest, so a sub-group named Haemoglobin clashes with the test
        ' of that name.
        Put(Forms.FrmSubGroupMaster, "txtSubGroupName", "Haemoglobin")
        Click(Forms.FrmSubGroupMaster, "btnsave")
        Main.TestMasterToolStripMenuItem.PerformClick()
        ' Hb with code HB trips the code check; Haemoglobin with the new code HGB trips the name
        ' check.
        Put(Forms.FrmTestMaster, "txtTestName", "Hb", "txtTestCode", "HB")
        Click(Forms.FrmTestMaster, "btnSave")
        Put(Forms.FrmTestMaster, "txtTestName", "Haemoglobin", "txtTestCode", "HGB")
        Click(Forms.FrmTestMaster, "btnSave")
        For Each m As String In {"Unit Name", "Profile Note Name", "Test Group Name", "Profile Name", "SubGroup Name", "Test Code", "Test Name"}
            Assert.Contains("Duplicate " & m & " Found", Messages)
        Next
        ' Every table still holds its one row: none of the refused saves wrote anything.
        For Each t As String In {"MstUnit", "MstProfileNote", "MstTestGroup", "MstCatagory", "MstTest"}
            Assert.Equal(1, Count(t))
        Next
        LogOff()
    End Sub

    <Fact>
    Public Sub TestMasterRefusesAnUnchangedTestSavedAsNew()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstUnit (UnitId,UnitName) Values (1,'g/dl')")
        Main.TestMasterToolStripMenuItem.PerformClick()
        Dim f As FrmTestMaster = Forms.FrmTestMaster
        Put(f, "txtTestName", "Haemoglobin", "txtTestCode", "HB", "grdUnit", "g/dl")
        Click(f, "btnSave")
        Click(f, "btnSearch")
        Pick(f, "dgv1", "Test Name", "Haemoglobin", "dgv1_DoubleClick", NoArgs)
        ' chkNewTest asks for the loaded test to be saved as another one; with the code HB
        ' unchanged it is refused.
        CType(Find(f, "chkNewTest"), CheckBox).Checked = True
        Click(f, "btnSave")
        Assert.Contains("Duplicate Test Code Found", Messages)
        Assert.Equal(1, Count("MstTest"))
        LogOff()
    End Sub

    <Fact>
    Public Sub TestMastersRefuseToDeleteARowInUse()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstUnit (UnitId,UnitName) Values (1,'g/dl')")
        Main.TestMasterToolStripMenuItem.PerformClick()
        Put(Forms.FrmTestMaster, "txtTestName", "Haemoglobin", "txtTestCode", "HB", "grdUnit", "g/dl")
        Click(Forms.FrmTestMaster, "btnSave")
        ExecuteNonQuery("Insert Into MstTestGroup (TestGroupId,Revision,TestGroupName,PrintingName,IsActive) Values (1,1,'CBC','CBC',1)")
        ' The group lists TestId 11, the profile points at note 1 and group 1, the patient row at
        ' profile 1, and the test uses g/dl, so every master made here is in use one level up.
        ExecuteNonQuery("Insert Into MstTestGroupSub (TestGroupId,Revision,SrNo,TestId) Values (1,1,1,11)")
        ExecuteNonQuery("Insert Into MstProfileNote (ProfileNoteId,ProfileNoteName) Values (1,'Fasting')")
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,ProfileNoteId,IsActive) Values (1,'HAEMATOLOGY',1,1)")
        ExecuteNonQuery("Insert Into MstCatagorySub (Sr,CatagoryId,TestGroupId,Revision) Values (1,1,1,1)")
        ExecuteNonQuery("Insert Into TrnTestSub (PatientId,Sr,CatagoryId,TestGroupId,Revision,TestId) Values (1,1,1,0,0,0)")
        Click(Forms.FrmTestMaster, "btnSearch")
        Pick(Forms.FrmTestMaster, "dgv1", "Test Name", "Haemoglobin", "dgv1_DoubleClick", NoArgs)
        Click(Forms.FrmTestMaster, "btnDelete")
        ' The test is held by the group's member row.
        Assert.Contains("Can't Delete, Exist in Test Group Master ! ! ! ", Messages)
        Main.UnitMasterToolStripMenuItem.PerformClick()
        Pick(Forms.frmUnitMaster, "dgv1", "UnitName", "g/dl", "dgv1_DoubleClick", NoArgs)
        Click(Forms.frmUnitMaster, "btnDelete")
        Assert.Contains("Can't Delete, Exist in Test Master ! ! ! ", Messages)
        ' Messages is emptied so the count below finds only the group's and the note's refusals.
        Messages.Clear()
        Main.MstTestGroupToolStripMenuItem.PerformClick()
        Pick(Forms.FrmTestGroupMaster, "dgv1", "TestGroupName", "CBC", "dgv1_DoubleClick", NoArgs)
        Click(Forms.FrmTestGroupMaster, "btnDelete")
        Main.ProfileNoteMasterToolStripMenuItem.PerformClick()
        Pick(Forms.frmProfileNoteMaster, "dgv1", "ProfileNoteName", "Fasting", "dgv1_DoubleClick", NoArgs)
        Click(Forms.frmProfileNoteMaster, "btnDelete")
        ' Both the group and the note are held by profile 1, so the same message comes twice.
        Assert.Equal(2, Messages.Where(Function(m) m = "Can't Delete, Exist in Profile Master ! ! ! ").Count)
        Main.ProfileMasterToolStripMenuItem.PerformClick()
        Pick(Forms.frmProfileMaster, "dgv1", "CatagoryName", "HAEMATOLOGY", "dgv1_DoubleClick", NoArgs)
        Click(Forms.frmProfileMaster, "btnDelete")
        ' The profile itself is held by the patient's TrnTestSub row.
        Assert.Contains("Can't Delete, Exist in Patient Entry ! ! ! ", Messages)
        For Each t As String In {"MstUnit", "MstTest", "MstTestGroup", "MstProfileNote", "MstCatagory"}
            Assert.Equal(1, Count(t))
        Next
        LogOff()
    End Sub

    <Fact>
    Public Sub TestMastersKeepARowWhoseDeleteIsDeclined()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstUnit (UnitId,UnitName) Values (1,'g/dl')")
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,ProfileNoteId,IsActive) Values (1,'HAEMATOLOGY','Haematology',0,1)")
        Main.TestMasterToolStripMenuItem.PerformClick()
        Put(Forms.FrmTestMaster, "txtTestName", "Haemoglobin", "txtTestCode", "HB", "grdUnit", "g/dl")
        Click(Forms.FrmTestMaster, "btnSave")
        Click(Forms.FrmTestMaster, "btnSearch")
        Pick(Forms.FrmTestMaster, "dgv1", "Test Name", "Haemoglobin", "dgv1_DoubleClick", NoArgs)
        ' With Answer at No the delete is declined, and it goes back to Yes at once for the steps
        ' that follow.
        Answer = DialogResult.No
        Click(Forms.FrmTestMaster, "btnDelete")
        Answer = DialogResult.Yes
        ' Saving after the declined delete updates the still-loaded test rather than inserting
        ' one, as the count of 1 and the update message below show.
        Click(Forms.FrmTestMaster, "btnSave")
        Assert.Equal(1, Count("MstTest Where TestName='Haemoglobin'"))
        Main.SubGroupMasterToolStripMenuItem.PerformClick()
        Put(Forms.FrmSubGroupMaster, "txtSubGroupName", "DIFFERENTIAL COUNT", "txtPrintingName", "Differential Count")
        Click(Forms.FrmSubGroupMaster, "btnsave")
        Pick(Forms.FrmSubGroupMaster, "dgv1", "TestName", "DIFFERENTIAL COUNT", "dgv1_DoubleClick", NoArgs)
        Answer = DialogResult.No
        Click(Forms.FrmSubGroupMaster, "btnDelete")
        Answer = DialogResult.Yes
        Click(Forms.FrmSubGroupMaster, "btnsave")
        Assert.Equal(1, Count("MstTest Where TestName='DIFFERENTIAL COUNT'"))
        Main.ProfileMasterToolStripMenuItem.PerformClick()
        Pick(Forms.frmProfileMaster, "dgv1", "CatagoryName", "HAEMATOLOGY", "dgv1_DoubleClick", NoArgs)
        Answer = DialogResult.No
        Click(Forms.frmProfileMaster, "btnDelete")
        Answer = DialogResult.Yes
        Click(Forms.frmProfileMaster, "btnsave")
        Assert.Equal(1, Count("MstCatagory"))
        ' Three declined deletes and three saves that update: the test, the sub-group and the
        ' profile.
        Assert.Equal(3, Messages.Where(Function(m) m = "Data Updated Successfully").Count)
        LogOff()
    End Sub
#End Region

#Region "Other masters"
    <Fact>
    Public Sub ReferenceMasterAddsAReferenceInCapitals()
        Dim Main As mdiParent1 = SignedIn()
        Main.ReferenceMasterToolStripMenuItem.PerformClick()
        Put(Forms.frmDoctorMaster, "txtDoctorName", "ramesh shah", "txtDegree", "MD", "txtMobileNo", "9811100000", "txtCommission", "10")
        Click(Forms.frmDoctorMaster, "btnsave")
        Assert.Contains("Data Inserted Successfully", Messages)
        ' DoctorId>10 singles out the new reference; its name is in capitals and ReferenceType is
        ' D though no box for it was filled.
        Assert.Equal({"RAMESH SHAH", "D", "MD", "9811100000", "10"}, Row("Select DoctorName,ReferenceType,Degree,MobileNo,Commission From MstDoctor Where DoctorId>10"))
        ' The new reference is the second active one.
        Assert.Equal(2, Count("MstDoctor Where IsActive=True"))
        LogOff()
    End Sub

    <Fact>
    Public Sub UserAddedInUserMasterSignsInWithItsPassword()
        Dim Main As mdiParent1 = SignedIn()
        Main.UserMasterToolStripMenuItem.PerformClick()
        ' The user name is typed in small letters, and the row is read back under TECH1.
        Put(Forms.FrmUserMaster, "txtUserName", "tech1", "txtPassword", "pass1", "txtFullName", "Lab Technician")
        Click(Forms.FrmUserMaster, "btnsave")
        Assert.Contains("Data Inserted Successfully", Messages)
        Dim Id As Integer = CInt(ExecuteScalar("Select CdUser From MstUser Where NmUser='TECH1'"))
        LogOff()
        ' Sign-in takes the small-letter name, fails on the wrong password and succeeds on the
        ' right one as the saved user.
        SignIn("tech1", "wrong")
        Assert.True(Forms.frmLogin.lberrmsg.Visible)
        Assert.False(Forms.mdiParent1.Visible)
        SignIn("tech1", "pass1")
        Assert.True(Forms.mdiParent1.Visible)
        Assert.Equal(Id, UserCode)
        ' The new user is not signed in as an administrator.
        Assert.False(ADminlog)
        LogOff()
    End Sub

    <Fact>
    Public Sub RightRemovedInUserRightsHidesItsMenuItem()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstUser (CdUser,NmUser,Pwd,UserTy) Values (2,'TECH','" & Elrania_crypt("pass" & "TECH", 32) & "','User')")
        For Each MenuId As Integer In {1101, 1102}
            ExecuteNonQuery("Insert Into MstUserRights (UserId,MenuId,UFormShow,UAddNew,UEdit,UView,UDelete,UShowReport,UPrintReport) Values (2," & MenuId & ",True,True,True,True,True,True,True)")
        Next
        Main.UserRightsToolStripMenuItem.PerformClick()
        Dim f As frmUserRights = Forms.frmUserRights
        ' FindStringExact selects TECH in the user list by an exact match of its text.
        f.cmbusername.SelectedIndex = f.cmbusername.FindStringExact("TECH")
        Dim g As DataGridView = f.dgvUrights
        ' The UFormShow cell of menu 1102 is made current, and Enter on it turns that right off,
        ' as the sign-in below shows.
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("MenuId").Value) = 1102).Cells("UFormShow")
        Fire(f, "dgvUrights_KeyDown", g, New KeyEventArgs(Keys.Enter))
        f.btnsave1.PerformClick()
        Assert.Contains("Data Saved Sucessfully !!", Messages)
        LogOff()
        SignIn("TECH", "pass")
        Assert.True(Forms.mdiParent1.TestMasterToolStripMenuItem.Available)
        ' Menu 1102 is the right behind Sub Group Master, whose item is now gone while Test
        ' Master's, on 1101, stays.
        Assert.False(Forms.mdiParent1.SubGroupMasterToolStripMenuItem.Available)
        LogOff()
    End Sub

    <Fact>
    Public Sub LabMasterAddsALabWithItsCaseNumberSeries()
        Dim Main As mdiParent1 = SignedIn()
        Main.LabMasterToolStripMenuItem.PerformClick()
        Put(Forms.FrmLabMaster, "txtLabName", "CITY BRANCH", "txtSeries", "2", "txtRemarks", "second lab")
        Click(Forms.FrmLabMaster, "btnsave")
        Assert.Contains("Data Inserted Successfully", Messages)
        ' CaseNoSeries takes the number typed in txtSeries.
        Assert.Equal({"2", "second lab"}, Row("Select CaseNoSeries,Remarks From MstLab Where LabName='CITY BRANCH'"))
        LogOff()
    End Sub

    <Fact>
    Public Sub LabMasterKeepsALabWhoseDeleteIsDeclined()
        Dim Main As mdiParent1 = SignedIn()
        Main.LabMasterToolStripMenuItem.PerformClick()
        Put(Forms.FrmLabMaster, "txtLabName", "CITY BRANCH", "txtSeries", "2")
        Click(Forms.FrmLabMaster, "btnsave")
        Click(Forms.FrmLabMaster, "btnSearch")
        Pick(Forms.FrmLabMaster, "dgv1", "LabName", "CITY BRANCH", "dgv1_DoubleClick", NoArgs)
        ' The declined delete leaves the lab loaded, so the save that follows is an update.
        Answer = DialogResult.No
        Click(Forms.FrmLabMaster, "btnDelete")
        Answer = DialogResult.Yes
        Click(Forms.FrmLabMaster, "btnsave")
        Assert.Contains("Data Updated Successfully", Messages)
        Assert.Equal(1, Count("MstLab Where LabName='CITY BRANCH'"))
        LogOff()
    End Sub

    <Fact>
    Public Sub AccountMasterAddsAnAccountUnderItsGroup()
        Dim Main As mdiParent1 = SignedIn()
        Main.AccountMasterToolStripMenuItem.PerformClick()
        Put(Forms.frmAccountMaster, "txtName", "MAIN SUPPLIER", "grdAccGroup", "Creditors For Goods", "txtMobileNo", "9800000001")
        Click(Forms.frmAccountMaster, "btnSave")
        Assert.Contains("Data Inserted Successfully", Messages)
        ' Creditors For Goods is stored as group 100005.
        Assert.Equal({"100005", "9800000001"}, Row("Select GroupId,MobileNo From MstAccount Where AccountName='MAIN SUPPLIER'"))
        ' Without a group it is not saved.
        Put(Forms.frmAccountMaster, "txtName", "NO GROUP", "grdAccGroup", "")
        Click(Forms.frmAccountMaster, "btnSave")
        Assert.Contains("Please Select Proper Account Group Name", Messages)
        Assert.Equal(0, Count("MstAccount Where AccountName='NO GROUP'"))
        LogOff()
    End Sub

    <Fact>
    Public Sub ItemMasterAddsAnItemWithItsRateAndTax()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstItemUnit (UnitId,UnitName) Values (1,'BOX')")
        Main.ItemMasterToolStripMenuItem.PerformClick()
        Dim f As frmItemMaster = Forms.frmItemMaster
        Put(f, "txtItemCode", "G1", "txtItemName", "GLOVES", "cmbUnit", "BOX", "txtRate", "50", "txtGST", "12")
        ' Pieces is chosen from the list and is stored as P in RatePer; ItemGroupId comes out as
        ' 100001 without being set.
        f.cmbRatePer.SelectedItem = "Pieces"
        Click(f, "btnsave")
        Assert.Contains("Data Inserted Successfully", Messages)
        Assert.Equal({"100001", "G1", "GLOVES", "BOX", "50", "P", "12"}, Row("Select ItemGroupId,ItemCode,Alias,Unit,Rate,RatePer,GST From MstItem Where ItemName='GLOVES'"))
        LogOff()
    End Sub

    <Fact>
    Public Sub CollectionmanMasterAddsCollectionmenPickedInPatientEntry()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstDoctor (DoctorId,DoctorName,ReferenceType,Commission,IsActive) Values (20,'DR SHARMA','D',0,1)")
        Main.CollectionmanMasterToolStripMenuItem.PerformClick()
        Dim f As frmCollectionmanMaster = Forms.frmCollectionmanMaster
        ' An empty save brings the name prompt.
        Click(f, "btnsave")
        Assert.Contains("Please Enter Collectionman Name", Messages)
        Put(f, "txtName", "SURESH", "txtRemarks", "north route")
        Click(f, "btnsave")
        Put(f, "txtName", "MAHESH")
        Click(f, "btnsave")
        ' The grid lists by name, MAHESH before SURESH, though SURESH was saved first and got id
        ' 1.
        Assert.Equal({"MAHESH", "SURESH"}, CType(Find(f, "dgv1"), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("CollectionmanName").Value)).ToArray())
        Assert.Equal({"1", "north route"}, Row("Select CollectionmanId,Remarks From MstCollectionman Where CollectionmanName='SURESH'"))
        ' Ticked in the application setting, Patient Entry offers them and keeps the one picked on the patient.
        Main.ApplicationToolStripMenuItem.PerformClick()
        Forms.frmApplicationSetting.chkCollectionman.Checked = True
        Forms.frmApplicationSetting.btnSave.PerformClick()
        Main.TestResultEntryVedicToolStripMenuItem.PerformClick()
        Dim p As frmTestResultEntry = Forms.frmTestResultEntry
        Assert.True(p.gridCollectionman.Visible)
        p.txtPatientName.Text = "ASHA RAO"
        Fire(p, "cmbCollectionType_KeyPress", p.cmbCollectionType, New KeyPressEventArgs(Chr(13)))
        p.gridDoctor.TextBox1.Text = "DR SHARMA"
        ' Focus goes to the lookup's box before its text is set, as when the user types in it.
        p.gridCollectionman.TextBox1.Focus()
        p.gridCollectionman.TextBox1.Text = "MAHESH"
        p.btnSave.PerformClick()
        Application.DoEvents()
        ' MAHESH's id 2 is what the patient row keeps.
        Assert.Equal("2", Row("Select CollectionmanId From MstPatient Where PatientName='ASHA RAO'")(0))
        LogOff()
    End Sub

    <Fact>
    Public Sub StaffExpensesOfAMonthAreSharedByItsPatientsInTheCommissionReport()
        Dim Main As mdiParent1 = SignedIn()
        ' Three patients last month, the month the commission report opens on.
        Dim LastMonth As Date = DateSerial(Year(Date.Today), Month(Date.Today) - 1, 10)
        For Id As Integer = 1 To 3
            ' Each patient pays 500, with no doctor and no expenses of its own.
            ExecuteNonQuery("Insert Into MstPatient (PatientId,EntDate,CaseNo,PatientName,DoctorId,DoctorId2,Cost,Discount,PayableAmount,Expenses) Values (" & Id & ",#" & Format(LastMonth, "yyyy/MM/dd") & "#," & Id & ",'PATIENT " & Id & "',0,0,500,0,500,0)")
        Next
        Main.ToolStripMenuItem1.PerformClick()
        Dim f As frmStaffExpensesMaster = Forms.frmStaffExpensesMaster
        ' The month picker is set to last month, the month whose expenses the save records.
        CType(Find(f, "dtpMonth"), DateTimePicker).Value = LastMonth
        Click(f, "btnsave")
        Assert.Contains("Please Enter Expenses", Messages)
        Put(f, "txtExpenses", "3000", "txtRemarks", "salaries")
        Click(f, "btnsave")
        ' MonthName is read back through Format as month and year, so only the month it names is
        ' compared.
        Assert.Equal({Format(LastMonth, "MMMM yyyy"), "3000", "salaries"}, Row("Select Format(MonthName,'MMMM yyyy'),Expenses,Remarks From MstStaffExpenses"))
        ' Report > Reports > Commission Report, with the staff expenses among its fields.
        Main.CommissionReportToolStripMenuItem2.PerformClick()
        Application.DoEvents()
        ' The report configuration is found among all open forms, and Single fails unless exactly
        ' one is open.
        Dim Config As frmReportConfiguration = Application.OpenForms.OfType(Of frmReportConfiguration).Single()
        Config.btnAddView.PerformClick()
        For Each Text As String In {"Staff Share", "Staff Share"}
            Config.txtTitle.Text = Text
            Fire(Config, "txtTitle_KeyPress", Config.txtTitle, New KeyPressEventArgs(Chr(13)))
        Next
        For Each Field As String In {"PatientName", "Commission", "StaffExpenses"}
            ' Each field's row in dgvPatient is made current and Enter adds it to the view, in
            ' this order.
            Config.dgvPatient.CurrentCell = Config.dgvPatient.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("PFieldName").Value) = Field).Cells("PFieldName")
            Fire(Config, "dgvPatient_KeyDown", Config.dgvPatient, New KeyEventArgs(Keys.Enter))
        Next
        Click(Config, "btnSave")
        Click(Config, "btnShow")
        Dim Data As DataTable = Forms.frmRDLC.rv.LocalReport.DataSources.Single().Value
        ' 3000 of staff expenses over three patients gives each row 1000.
        Assert.Equal({"1000", "1000", "1000"}, Data.Rows.Cast(Of DataRow).Select(Function(r) Convert.ToString(r("StaffExpenses"))).ToArray())
        LogOff()
    End Sub

    <Fact>
    Public Sub TaxMasterAddsATaxAndABooksTaxLineThatThePurchaseWorksOut()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstItem (ItemId,ItemCode,ItemName,Unit,Rate,RatePer,GST,IsActive) Values (1,'G1','GLOVES','BOX',50,'Q',0,1)")
        ExecuteNonQuery("Insert Into MstAccount (AccountId,AccountName,GroupId,AcType,IsActive) Values (200001,'MAIN SUPPLIER',100005,'OTH',1)")
        Main.TaxMasterToolStripMenuItem.PerformClick()
        ' The Tax Master is a frmCollectionmanMaster captioned Tax Master, so it is found by that
        ' caption among the open children.
        Dim f As frmCollectionmanMaster = Main.MdiChildren.OfType(Of frmCollectionmanMaster).Single(Function(x) x.Text = "Tax Master")
        Click(f, "btnsave")
        Assert.Contains("Please Enter Tax Name", Messages)
        Put(f, "txtName", "VAT", "txtCatagory", "STATE")
        Click(f, "btnsave")
        Assert.Equal({"1", "VAT", "STATE"}, Row("Select TaxId,TaxName,Catagory From MstTax"))
        ' The tax picked from the list becomes the purchase book's line: 5 % of the gross, added.
        Pick(f, "dgv1", "TaxName", "VAT", "dgv1_DoubleClick", NoArgs)
        ' cmbBook takes Purchase Account, whose id shows as 100002 in the saved line below.
        Put(f, "cmbBook", "Purchase Account", "txtTaxCode", "VAT", "txtPercentage", "5")
        Click(f, "btnAddLine")
        Assert.Equal({"100002", "1", "VAT", "1", "+", "5", "[GAMT]"}, Row("Select BookId,Sr,TaxCode,TaxId,Operator,Percentage,Formula From MstTaxSetting"))
        Dim p As frmSalePurchase = Entry(Main.PurchaseEntryToolStripMenuItem, "Purchase Account")
        LineItem(p, 0, "GLOVES")
        LineValue(p, 0, "Quantity", "10")
        ' GLOVES carries no GST here, so 10 x 50 = 500 gross and 500 + 5 % = 525 net.
        Assert.Equal({"500.00", "525.00"}, {p.txtGross.Text, p.txtNet.Text})
        LogOff()
    End Sub

    <Fact>
    Public Sub OtherMastersRefuseADuplicate()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstDoctor (DoctorId,DoctorName,IsActive) Values (20,'RAMESH SHAH',1)")
        ExecuteNonQuery("Insert Into MstUser (CdUser,NmUser,Pwd,UserTy) Values (2,'TECH','x','User')")
        ExecuteNonQuery("Insert Into MstItem (ItemId,ItemCode,ItemName,IsActive) Values (1,'G1','GLOVES',1)")
        ExecuteNonQuery("Insert Into MstLab (LabId,LabName,CaseNoSeries) Values (9,'CITY BRANCH',2)")
        ' The row counts of the five tables before the attempts, compared whole at the end.
        Dim Counts As Integer() = {"MstDoctor", "MstUser", "MstItem", "MstLab", "MstAccount"}.Select(Function(t) Count(t)).ToArray()
        Main.ReferenceMasterToolStripMenuItem.PerformClick()
        ' Ramesh Shah differs from the stored RAMESH SHAH only in case and is still a duplicate;
        ' the user tech meets TECH the same way.
        Put(Forms.frmDoctorMaster, "txtDoctorName", "Ramesh Shah")
        Click(Forms.frmDoctorMaster, "btnsave")
        Main.UserMasterToolStripMenuItem.PerformClick()
        Put(Forms.FrmUserMaster, "txtUserName", "tech", "txtPassword", "x")
        Click(Forms.FrmUserMaster, "btnsave")
        Main.ItemMasterToolStripMenuItem.PerformClick()
        ' G2 GLOVES clashes on the name, then G1 MASK on the code.
        Put(Forms.frmItemMaster, "txtItemCode", "G2", "txtItemName", "GLOVES")
        Click(Forms.frmItemMaster, "btnsave")
        Put(Forms.frmItemMaster, "txtItemCode", "G1", "txtItemName", "MASK")
        Click(Forms.frmItemMaster, "btnsave")
        Main.LabMasterToolStripMenuItem.PerformClick()
        Put(Forms.FrmLabMaster, "txtLabName", "CITY BRANCH", "txtSeries", "3")
        Click(Forms.FrmLabMaster, "btnsave")
        Main.AccountMasterToolStripMenuItem.PerformClick()
        ' Purchase Account is already an account name, so this save is refused as a duplicate.
        Put(Forms.frmAccountMaster, "txtName", "Purchase Account", "grdAccGroup", "Purchase Account")
        Click(Forms.frmAccountMaster, "btnSave")
        For Each m As String In {"Reference Name", "User Name", "Item Name", "Item Code", "Lab Name", "Account Name"}
            Assert.Contains("Duplicate " & m & " Found", Messages)
        Next
        Assert.Equal(Counts, {"MstDoctor", "MstUser", "MstItem", "MstLab", "MstAccount"}.Select(Function(t) Count(t)).ToArray())
        LogOff()
    End Sub

    <Fact>
    Public Sub OtherMastersRefuseToDeleteARowInUse()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstDoctor (DoctorId,DoctorName,IsActive) Values (20,'RAMESH SHAH',1)")
        ExecuteNonQuery("Insert Into MstLab (LabId,LabName,CaseNoSeries) Values (9,'CITY BRANCH',2)")
        ' The patient holds the doctor as DoctorId2 and the lab as LabId, so both are in use.
        ExecuteNonQuery("Insert Into MstPatient (PatientId,CaseNo,PatientName,DoctorId,DoctorId2,LabId) Values (1,1,'Asha Rao',0,20,9)")
        ExecuteNonQuery("Insert Into MstItem (ItemId,ItemCode,ItemName,IsActive) Values (1,'G1','GLOVES',1)")
        ExecuteNonQuery("Insert Into MstAccount (AccountId,AccountName,GroupId,IsActive) Values (200001,'MAIN SUPPLIER',100005,1)")
        ' A purchase with MAIN SUPPLIER as party and GLOVES on its line holds both the account and
        ' the item.
        ExecuteNonQuery("Insert Into TrnSalePurchase (EntType,EntNo,Sr,BookId,PartyId) Values ('PUR',1,1,100002,200001)")
        ExecuteNonQuery("Insert Into TrnSalePurchaseSub (EntType,EntNo,Sr,ItemId) Values ('PUR',1,0,1)")
        Main.ReferenceMasterToolStripMenuItem.PerformClick()
        Pick(Forms.frmDoctorMaster, "dgv1", "DoctorName", "RAMESH SHAH", "dgv1_DoubleClick", NoArgs)
        Click(Forms.frmDoctorMaster, "btnDelete")
        Main.LabMasterToolStripMenuItem.PerformClick()
        Click(Forms.FrmLabMaster, "btnSearch")
        Pick(Forms.FrmLabMaster, "dgv1", "LabName", "CITY BRANCH", "dgv1_DoubleClick", NoArgs)
        Click(Forms.FrmLabMaster, "btnDelete")
        ' The reference and the lab each add the Patient Entry refusal, hence 2.
        Assert.Equal(2, Messages.Where(Function(m) m = "Can't Delete, Exist in Patient Entry ! ! ! ").Count)
        Main.ItemMasterToolStripMenuItem.PerformClick()
        Pick(Forms.frmItemMaster, "dgv1", "ItemName", "GLOVES", "dgv1_DoubleClick", NoArgs)
        Click(Forms.frmItemMaster, "btnDelete")
        Assert.Contains("Can't Delete, Exist in Entry ! ! ! ", Messages)
        Main.AccountMasterToolStripMenuItem.PerformClick()
        Pick(Forms.frmAccountMaster, "dgv1", "AccountName", "MAIN SUPPLIER", "dgv1_DoubleClick", NoArgs)
        ' No message is checked for the account; only the count shows it is kept.
        Click(Forms.frmAccountMaster, "btnDelete")
        Assert.Equal(1, Count("MstDoctor Where DoctorId=20"))
        Assert.Equal(1, Count("MstLab Where LabId=9"))
        Assert.Equal(1, Count("MstItem"))
        Assert.Equal(1, Count("MstAccount Where AccountId=200001"))
        LogOff()
    End Sub

    <Fact>
    Public Sub CollectionmanMasterRefusesToDeleteOneAPatientHolds()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstCollectionman (CollectionmanId,CollectionmanName) Values (1,'SURESH')")
        ExecuteNonQuery("Insert Into MstCollectionman (CollectionmanId,CollectionmanName) Values (2,'MAHESH')")
        ExecuteNonQuery("Insert Into MstPatient (PatientId,CaseNo,PatientName,DoctorId,DoctorId2,LabId,CollectionmanId) Values (1,1,'Kiran Das',0,0,0,2)")
        Main.CollectionmanMasterToolStripMenuItem.PerformClick()
        ' MAHESH, id 2, is on Kiran Das's row, so its delete is refused; SURESH, on no patient, is
        ' deleted.
        Pick(Forms.frmCollectionmanMaster, "dgv1", "CollectionmanName", "MAHESH", "dgv1_DoubleClick", NoArgs)
        Click(Forms.frmCollectionmanMaster, "btnDelete")
        Assert.Contains("Can't Delete, Exist in Patient Entry ! ! ! ", Messages)
        Pick(Forms.frmCollectionmanMaster, "dgv1", "CollectionmanName", "SURESH", "dgv1_DoubleClick", NoArgs)
        Click(Forms.frmCollectionmanMaster, "btnDelete")
        Assert.Equal({"2"}, Column("Select CollectionmanId From MstCollectionman"))
        LogOff()
    End Sub

    <Fact>
    Public Sub TaxMasterRefusesToDeleteATaxABooksTaxLineHolds()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstTax (TaxId,TaxName) Values (1,'VAT')")
        ExecuteNonQuery("Insert Into MstTax (TaxId,TaxName) Values (2,'CESS')")
        ' Only CESS, id 2, is on a book's tax line.
        ExecuteNonQuery("Insert Into MstTaxSetting (BookId,Sr,TaxCode,TaxId,Operator,Percentage,Formula,RoundOff) Values (100002,1,'CESS',2,'+',10,'[GAMT]',0)")
        Main.TaxMasterToolStripMenuItem.PerformClick()
        Dim f As frmCollectionmanMaster = Main.MdiChildren.OfType(Of frmCollectionmanMaster).Single(Function(x) x.Text = "Tax Master")
        Pick(f, "dgv1", "TaxName", "CESS", "dgv1_DoubleClick", NoArgs)
        Click(f, "btnDelete")
        Assert.Contains("Can't Delete, Exist in Tax Lines ! ! ! ", Messages)
        Pick(f, "dgv1", "TaxName", "VAT", "dgv1_DoubleClick", NoArgs)
        Click(f, "btnDelete")
        Assert.Equal({"2"}, Column("Select TaxId From MstTax"))
        LogOff()
    End Sub

    <Fact>
    Public Sub TaxMasterKeepsABooksTaxLineASavedBillUses()
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstTax (TaxId,TaxName) Values (1,'VAT')")
        ExecuteNonQuery("Insert Into MstTax (TaxId,TaxName) Values (2,'CESS')")
        ExecuteNonQuery("Insert Into MstTaxSetting (BookId,Sr,TaxCode,TaxId,Operator,Percentage,Formula,RoundOff) Values (100002,1,'VT',1,'+',5,'[GAMT]',0)")
        ' The CS line works on [VT], the VAT line's amount, and the saved bill carries tax 2,
        ' CESS, as its first tax.
        ExecuteNonQuery("Insert Into MstTaxSetting (BookId,Sr,TaxCode,TaxId,Operator,Percentage,Formula,RoundOff) Values (100002,2,'CS',2,'+',10,'[VT]',0)")
        ExecuteNonQuery("Insert Into TrnSalePurchase (EntType,EntNo,Sr,BookId,TaxId01,TaxId02) Values ('PUR',1,1,100002,2,0)")
        Main.TaxMasterToolStripMenuItem.PerformClick()
        Dim f As frmCollectionmanMaster = Main.MdiChildren.OfType(Of frmCollectionmanMaster).Single(Function(x) x.Text = "Tax Master")
        Put(f, "cmbBook", "Purchase Account")
        Dim Lines As DataGridView = Find(f, "dgvTaxSetting")
        ' Rows(1) is the CS line, which the bill's tax 2 keeps.
        Lines.CurrentCell = Lines.Rows(1).Cells("TaxCode")
        Click(f, "btnRemoveLine")
        Assert.Contains("Can't Delete, Exist in Entry ! ! ! ", Messages)
        ' The VT line, tax 1, is on no bill and is removed, leaving CS.
        Lines.CurrentCell = Lines.Rows(0).Cells("TaxCode")
        Click(f, "btnRemoveLine")
        Assert.Equal({"CS"}, Column("Select TaxCode From MstTaxSetting"))
        LogOff()
    End Sub
#End Region

#Region "Stock entries"
    ''' <summary>An item, a supplier and the purchase book's tax lines, as the masters keep them.</summary>
    Private Shared Function StockMasters() As mdiParent1
        Dim Main As mdiParent1 = SignedIn()
        ' The login window sets the day-first date format on the thread it first loaded on; an entry read back
        ' parses its bill date with it, and xunit may run this test on another thread.
        Forms.frmLogin.GetType().GetMethod("ChangeDateFormat", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Forms.frmLogin, Nothing)
        ' GLOVES is rated 50 per Q with 12 % GST; SYRINGE is rated 5 per P with none.
        ExecuteNonQuery("Insert Into MstItem (ItemId,ItemCode,ItemName,Unit,Rate,RatePer,GST,IsActive) Values (1,'G1','GLOVES','BOX',50,'Q',12,1)")
        ExecuteNonQuery("Insert Into MstItem (ItemId,ItemCode,ItemName,Unit,Rate,RatePer,GST,IsActive) Values (2,'S1','SYRINGE','PCS',5,'P',0,1)")
        ExecuteNonQuery("Insert Into MstAccount (AccountId,AccountName,GroupId,AcType,IsActive) Values (200001,'MAIN SUPPLIER',100005,'OTH',1)")
        ExecuteNonQuery("Insert Into MstTax (TaxId,TaxName) Values (1,'VAT')")
        ' The purchase book's only tax line: VAT, 5 % of [GAMT], added.
        ExecuteNonQuery("Insert Into MstTaxSetting (BookId,Sr,TaxCode,TaxId,Operator,Percentage,Formula,RoundOff) Values (100002,1,'VAT',1,'+',5,'[GAMT]',0)")
        Return Main
    End Function

    Private Shared Function Entry(ByVal Item As ToolStripMenuItem, ByVal Book As String) As frmSalePurchase
        Item.PerformClick()
        ' Last takes the newest open frmSalePurchase, since every entry kind uses that one form
        ' type.
        Dim f As frmSalePurchase = Forms.mdiParent1.MdiChildren.OfType(Of frmSalePurchase).Last()
        ' Book, party and the bill number B-101 are filled for every entry; for a consumption Book
        ' is empty.
        Put(f, "grdDayBook", Book, "grdParty", "MAIN SUPPLIER", "txtBillNo", "B-101")
        Return f
    End Function

    ''' <summary>Picks an item by its name in a line of the item grid, as its lookup does on Enter.</summary>
    Private Shared Sub LineItem(ByVal f As frmSalePurchase, ByVal Line As Integer, ByVal Name As String)
        ' The cell is made current before the lookup's text is set, so the Enter handler places
        ' the item on that line.
        f.dgvItem.CurrentCell = f.dgvItem.Rows(Line).Cells("ItemName")
        f.grdItemName.TextBox1.Text = Name
        Fire(f, "grdItemName_TKeyPress", f.grdItemName.TextBox1, New KeyPressEventArgs(Chr(13)))
    End Sub

    ''' <summary>Types a value into a cell of the item grid and presses Enter.</summary>
    Private Shared Sub LineValue(ByVal f As frmSalePurchase, ByVal Line As Integer, ByVal Column As String, ByVal Value As String)
        ' txtItem is the box the current cell's value is typed in, and its Enter handler takes it
        ' into the grid.
        f.dgvItem.CurrentCell = f.dgvItem.Rows(Line).Cells(Column)
        f.txtItem.Text = Value
        Fire(f, "txtItem_KeyPress", f.txtItem, New KeyPressEventArgs(Chr(13)))
    End Sub

    <Fact>
    Public Sub PurchaseIsSavedWithItsTaxAndEditedFromTheSearch()
        Dim Main As mdiParent1 = StockMasters()
        ' GST on GLOVES is taken off, leaving VAT as the only tax.
        ExecuteNonQuery("Update MstItem Set GST=0 Where ItemId=1")
        Dim f As frmSalePurchase = Entry(Main.PurchaseEntryToolStripMenuItem, "Purchase Account")
        Assert.Equal("Purchase Entry", f.Text)
        LineItem(f, 0, "GLOVES")
        LineValue(f, 0, "Quantity", "10")
        ' 10 x 50 = 500 gross; VAT 5 % adds 25: 525 net.
        Assert.Equal({"500.00", "10.000", "525.00"}, {f.txtGross.Text, f.txtQuantity.Text, f.txtNet.Text})
        Click(f, "btnSave")
        Assert.Contains("Data Saved Sucessfully", Messages)
        Assert.Equal({"100002", "200001", "B-101", "500", "1", "5", "25", "525"}, Row("Select BookId,PartyId,BillNo,GrossAmount,TaxId01,Percentage01,Amount01,NetAmount From TrnSalePurchase Where EntType='PUR' And EntNo=1"))
        Assert.Equal({"1", "+", "10", "50", "Q", "500"}, Row("Select ItemId,Operator,Quantity,Rate,RatePer,Amount From TrnSalePurchaseSub Where EntType='PUR'"))
        ' The ledger's first row debits the book and credits the supplier with the 525.
        Assert.Equal({"100002", "200001", "525"}, Row("Select DebitId,CreditId,DebitAmount From TrnLedger Where EntType='PUR' And Sr=1"))

        ' Found by its date, opened, the quantity changed and saved again.
        Click(f, "btnSearch")
        ' btnSearch opens the search and btnSearch1 runs it; the double-click opens the entry
        ' found.
        Click(f, "btnSearch1")
        Fire(f, "dgvSearch_MouseDoubleClick", f.dgvSearch, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        ' txtNet is read through CDbl and N2 in the invariant culture, so its display format does
        ' not sway the comparison.
        Assert.Equal({"1", "MAIN SUPPLIER", "525.00"}, {f.txtId.Text, f.grdParty.TextBox1.Text, CDbl(f.txtNet.Text).ToString("N2", Globalization.CultureInfo.InvariantCulture)})
        LineValue(f, 0, "Quantity", "20")
        ' 20 x 50 = 1000 and 5 % of it is 50: 1,050.00 with the group separator.
        Assert.Equal("1,050.00", f.txtNet.Text)
        Click(f, "btnSave")
        Assert.Equal({"1000", "50", "1050"}, Row("Select GrossAmount,Amount01,NetAmount From TrnSalePurchase Where EntType='PUR'"))
        ' Still one line: the resave replaces the entry's lines rather than adding to them.
        Assert.Equal(1, Count("TrnSalePurchaseSub"))
        ' The ledger's second row credits 1050, the new net.
        Assert.Equal("1050", Row("Select CreditAmount From TrnLedger Where EntType='PUR' And Sr=2")(0))
        LogOff()
    End Sub

    <Fact>
    Public Sub PurchaseRateOfAThousandOrMoreIsReadWhole()
        Dim Main As mdiParent1 = StockMasters()
        ExecuteNonQuery("Update MstItem Set GST=0 Where ItemId=1")
        Dim f As frmSalePurchase = Entry(Main.PurchaseEntryToolStripMenuItem, "Purchase Account")
        LineItem(f, 0, "GLOVES")
        LineValue(f, 0, "Quantity", "2")
        ' 1234.40 is typed as is; the grid shows it back with a separator as 1,234.40, and the
        ' whole of it is used, not just the 1 before the comma.
        LineValue(f, 0, "Rate", "1234.40")
        Dim Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        ' 2 x 1234.40 = 2468.80 gross; VAT 5 % = 123.44; net 2592.24.
        Assert.Equal({"1,234.40", "2,468.80", "2,468.80", "2,592.24"}, {CStr(f.dgvItem.Rows(0).Cells("Rate").Value), CDbl(f.dgvItem.Rows(0).Cells("Amount").Value).ToString("N2", Inv), f.txtGross.Text, f.txtNet.Text})
        Click(f, "btnSave")
        Assert.Equal({"2", "1234.4", "2468.8"}, Row("Select Quantity,Rate,Amount From TrnSalePurchaseSub Where EntType='PUR'"))
        Assert.Equal({"2", "2468.8", "123.44", "2592.24"}, Row("Select TotalQuantity,GrossAmount,Amount01,NetAmount From TrnSalePurchase Where EntType='PUR'"))
        ' Summing the two amount columns per row, both ledger rows come to the net 2592.24.
        Assert.Equal({"2592.24", "2592.24"}, Column("Select DebitAmount+CreditAmount From TrnLedger Where EntType='PUR' Order By Sr"))
        Click(f, "btnSearch")
        Click(f, "btnSearch1")
        Fire(f, "dgvSearch_MouseDoubleClick", f.dgvSearch, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        ' Reopened, the rate, amount and net read back through CDbl the same as before saving.
        Assert.Equal({"1,234.40", "2,468.80", "2,592.24"}, {"Rate", "Amount"}.Select(Function(c) CDbl(f.dgvItem.Rows(0).Cells(c).Value).ToString("N2", Inv)).Concat({CDbl(f.txtNet.Text).ToString("N2", Inv)}).ToArray())
        LogOff()
    End Sub

    <Fact>
    Public Sub LineDiscountAndTaxAndTheBooksTaxFormulasMakeTheNet()
        Dim Main As mdiParent1 = StockMasters()
        ' A discount of 2% off the gross, and a surcharge of 10% on the VAT line above it.
        ExecuteNonQuery("Insert Into MstTax (TaxId,TaxName) Values (2,'Cash Discount')")
        ExecuteNonQuery("Insert Into MstTax (TaxId,TaxName) Values (3,'Surcharge')")
        ExecuteNonQuery("Insert Into MstTaxSetting (BookId,Sr,TaxCode,TaxId,Operator,Percentage,Formula,RoundOff) Values (100002,2,'CD',2,'-',2,'[GAMT]',0)")
        ExecuteNonQuery("Insert Into MstTaxSetting (BookId,Sr,TaxCode,TaxId,Operator,Percentage,Formula,RoundOff) Values (100002,3,'SUR',3,'+',10,'[VAT]',0)")
        Dim f As frmSalePurchase = Entry(Main.PurchaseEntryToolStripMenuItem, "Purchase Account")
        ' 10 x 50 = 500, 10% off = 450, GST 12% = 54: 504.
        LineItem(f, 0, "GLOVES")
        LineValue(f, 0, "Quantity", "10")
        LineValue(f, 0, "DiscPer", "10")
        Assert.Equal({"50", "54", "504"}, {"DiscAmount", "GSTAmount", "Amount"}.Select(Function(c) CStr(f.dgvItem.Rows(0).Cells(c).Value)).ToArray())
        ' Enter on the last cell opens the next line; the syringe is rated by pieces: 4 x 5 = 20.
        LineValue(f, 0, "Amount", "504")
        LineItem(f, 1, "SYRINGE")
        LineValue(f, 1, "Pieces", "4")
        ' Gross 524; VAT 26.20, cash discount -10.48, surcharge 2.62: net 542.34.
        Assert.Equal({"524.00", "4", "542.34"}, {f.txtGross.Text, f.txtPieces.Text, f.txtNet.Text})
        Click(f, "btnSave")
        ' The cash discount is stored as a positive 10.48, with its minus sign in Operator02.
        Assert.Equal({"26.2", "-", "10.48", "2.62", "542.34"}, Row("Select Amount01,Operator02,Amount02,Amount03,NetAmount From TrnSalePurchase"))
        ' Lines are stored in grid order: the gloves at 504, then the syringe at 20.
        Assert.Equal({"504", "20"}, Column("Select Amount From TrnSalePurchaseSub Order By Sr"))
        LogOff()
    End Sub

    <Fact>
    Public Sub BooksTaxOnTheTotalQuantityFollowsAQuantityThatLeavesTheGrossAlone()
        Dim Main As mdiParent1 = StockMasters()
        ' A levy of 1 a unit of quantity, below the VAT.
        ExecuteNonQuery("Insert Into MstTax (TaxId,TaxName) Values (2,'Levy')")
        ExecuteNonQuery("Insert Into MstTaxSetting (BookId,Sr,TaxCode,TaxId,Operator,Percentage,Formula,RoundOff) Values (100002,2,'LV',2,'+',100,'[TQTY]',0)")
        Dim f As frmSalePurchase = Entry(Main.PurchaseEntryToolStripMenuItem, "Purchase Account")
        ' The syringe is rated by pieces: 4 x 5 = 20, and a quantity of 10 leaves the gross at 20.
        LineItem(f, 0, "SYRINGE")
        LineValue(f, 0, "Pieces", "4")
        LineValue(f, 0, "Quantity", "10")
        ' VAT 1.00 and the levy 10.00: net 31.00.
        Assert.Equal({"20.00", "10.000", "31.00"}, {f.txtGross.Text, f.txtQuantity.Text, f.txtNet.Text})
        Click(f, "btnSave")
        ' Stored without trailing decimals: VAT 1, levy 10, net 31.
        Assert.Equal({"1", "10", "31"}, Row("Select Amount01,Amount02,NetAmount From TrnSalePurchase"))
        LogOff()
    End Sub

    <Fact>
    Public Sub TaxAmountTypedOnABooksTaxLineIsWhatTheLinesBelowItWorkOn()
        Dim Main As mdiParent1 = StockMasters()
        ExecuteNonQuery("Update MstItem Set GST=0 Where ItemId=1")
        ExecuteNonQuery("Insert Into MstTax (TaxId,TaxName) Values (3,'Surcharge')")
        ' The surcharge is 10 % of the VAT line's amount, named [VAT] after that line's TaxCode.
        ExecuteNonQuery("Insert Into MstTaxSetting (BookId,Sr,TaxCode,TaxId,Operator,Percentage,Formula,RoundOff) Values (100002,2,'SUR',3,'+',10,'[VAT]',0)")
        Dim f As frmSalePurchase = Entry(Main.PurchaseEntryToolStripMenuItem, "Purchase Account")
        LineItem(f, 0, "GLOVES")
        LineValue(f, 0, "Quantity", "10")
        ' 500 gross, VAT 25, surcharge 2.50: 527.50.
        Assert.Equal("527.50", f.txtNet.Text)
        ' The VAT worked out as 25.00 is typed over as 30, so the surcharge on it is 3.00.
        Dim Taxes As DataGridView = Find(f, "dgvTaxSetting")
        ' Amnt is the amount cell of the first tax line; its new value is typed in txtTaxSetting
        ' and taken on Enter.
        Taxes.CurrentCell = Taxes.Rows(0).Cells("Amnt")
        f.txtTaxSetting.Text = "30"
        Fire(f, "txtTaxSetting_KeyPress", f.txtTaxSetting, New KeyPressEventArgs(Chr(13)))
        ' 500 + 30 + 3 = 533.
        Assert.Equal("533.00", f.txtNet.Text)
        ' Going through the line again with Enter, changing nothing, keeps the typed amount.
        LineValue(f, 0, "Quantity", "10")
        Assert.Equal("533.00", f.txtNet.Text)
        Click(f, "btnSave")
        ' The typed 30, the surcharge 3 worked out from it and the net 533 are what is stored.
        Assert.Equal({"30", "3", "533"}, Row("Select Amount01,Amount02,NetAmount From TrnSalePurchase"))
        LogOff()
    End Sub

    <Fact>
    Public Sub PurchaseWithATaxItsBookNoLongerListsIsReopened()
        Dim Main As mdiParent1 = StockMasters()
        ' A bill kept from before, whose second tax, CESS, is not among the book's tax lines now.
        ExecuteNonQuery("Insert Into MstTax (TaxId,TaxName) Values (2,'CESS')")
        ' CESS at 1 % of 500 gave 5, so the bill's net is 500 + 25 + 5 = 530.
        ExecuteNonQuery("Insert Into TrnSalePurchase (EntType,EntNo,Sr,BillDate,BillNo,ChallanDate,ChallanNo,BookId,PartyId,TotalQuantity,TotalPieces,GrossAmount,TaxId01,TaxId02,Operator01,Operator02,Percentage01,Percentage02,Amount01,Amount02,NetAmount,Remarks) " &
                        "Values ('PUR',1,1,'" & Format(Date.Today, "yyyy/MM/dd") & "','B-7','" & Format(Date.Today, "yyyy/MM/dd") & "','',100002,200001,10,0,500,1,2,'+','+',5,1,25,5,530,'')")
        ExecuteNonQuery("Insert Into TrnSalePurchaseSub (EntType,EntNo,Sr,ItemId,Unit,Pieces,Quantity,Rate,RatePer,Amount) Values ('PUR',1,0,1,'BOX',0,10,50,'Q',500)")
        Dim f As frmSalePurchase = Entry(Main.PurchaseEntryToolStripMenuItem, "Purchase Account")
        Click(f, "btnSearch")
        Click(f, "btnSearch1")
        Fire(f, "dgvSearch_MouseDoubleClick", f.dgvSearch, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.Equal({"1", "B-7", "GLOVES"}, {f.txtId.Text, f.txtBillNo.Text, CStr(f.dgvItem.Rows(0).Cells("ItemName").Value)})
        Dim Taxes As DataGridView = Find(f, "dgvTaxSetting")
        ' The tax grid shows both taxes from the bill, CESS included, though the book now lists
        ' only VAT.
        Assert.Equal({"VAT", "CESS"}, Taxes.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("TaxName").Value)).ToArray())
        Click(f, "btnSave")
        ' Saving again keeps CESS as the second tax with its 5, and the net stays at 530.
        Assert.Equal({"1", "2", "5", "530"}, Row("Select TaxId01,TaxId02,Amount02,NetAmount From TrnSalePurchase"))
        LogOff()
    End Sub

    <Fact>
    Public Sub PurchaseBillNoTheSupplierHasBilledBeforeIsNotLeft()
        Dim Main As mdiParent1 = StockMasters()
        ' The same supplier already has a bill B-101, the number Entry types, and another bill
        ' with no number.
        ExecuteNonQuery("Insert Into TrnSalePurchase (EntType,EntNo,Sr,BookId,PartyId,BillNo) Values ('PUR',1,1,100002,200001,'B-101')")
        ExecuteNonQuery("Insert Into TrnSalePurchase (EntType,EntNo,Sr,BookId,PartyId,BillNo) Values ('PUR',2,1,100002,200001,'')")
        Dim f As frmSalePurchase = Entry(Main.PurchaseEntryToolStripMenuItem, "Purchase Account")
        Dim Leaving As New System.ComponentModel.CancelEventArgs
        ' txtBillNo's Validating handler is raised as leaving the box would, and a cancelled e
        ' keeps the user in it.
        Fire(f, "txtBillNo_Validating", f.txtBillNo, Leaving)
        Assert.True(Leaving.Cancel)
        Assert.Contains("Duplicate Bill No. For This Party", Messages)
        ' A bill with no number is still taken.
        f.txtBillNo.Text = ""
        Leaving = New System.ComponentModel.CancelEventArgs
        Fire(f, "txtBillNo_Validating", f.txtBillNo, Leaving)
        Assert.False(Leaving.Cancel)
        LogOff()
    End Sub

    <Fact>
    Public Sub InwardOutwardAndConsumptionMoveStockTheirWayAndAreDeleted()
        Dim Main As mdiParent1 = StockMasters()
        ' Inward and outward entries are booked to these accounts; the consumption entry takes no
        ' book.
        ExecuteNonQuery("Insert Into MstAccount (AccountId,AccountName,GroupId,AcType,IsActive) Values (300001,'INWARD BOOK',100018,'INW',1)")
        ExecuteNonQuery("Insert Into MstAccount (AccountId,AccountName,GroupId,AcType,IsActive) Values (300002,'OUTWARD BOOK',100019,'OUT',1)")
        ' Each entry kind runs the same steps from its own menu item and is checked against its
        ' EntType tag and the sign it stores.
        For Each m In {New With {.Item = Main.InwardEntryToolStripMenuItem, .Book = "INWARD BOOK", .Tag = "INW", .Op = "+", .Title = "Inward Entry"},
                       New With {.Item = Main.OutwardEntryToolStripMenuItem, .Book = "OUTWARD BOOK", .Tag = "OUT", .Op = "-", .Title = "Outward Entry"},
                       New With {.Item = Main.ConsumptionEntryToolStripMenuItem, .Book = "", .Tag = "CON", .Op = "-", .Title = "Consumption Entry"}}
            Dim f As frmSalePurchase = Entry(m.Item, m.Book)
            Assert.Equal(m.Title, f.Text)
            LineItem(f, 0, "SYRINGE")
            ' 10 syringes at 5 a piece make 50 for every kind.
            LineValue(f, 0, "Pieces", "10")
            Click(f, "btnSave")
            ' Inward stores +, outward and consumption store -, the way the stock moves.
            Assert.Equal({m.Op, "10", "50"}, Row("Select Operator,Pieces,Amount From TrnSalePurchaseSub Where EntType='" & m.Tag & "'"))
            Assert.Equal("50", Row("Select NetAmount From TrnSalePurchase Where EntType='" & m.Tag & "'")(0))
            ' Only the inward entry is searched for and deleted.
            If m.Tag = "INW" Then
                Assert.Equal("300001", Row("Select BookId From TrnSalePurchase Where EntType='INW'")(0))
                Click(f, "btnSearch")
                Click(f, "btnSearch1")
                Fire(f, "dgvSearch_MouseDoubleClick", f.dgvSearch, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                Click(f, "btnDelete")
                Assert.Contains("Record Deleted Sucessfully", Messages)
                ' The delete removes the header, its lines and its ledger rows alike.
                For Each t As String In {"TrnSalePurchase", "TrnSalePurchaseSub", "TrnLedger"}
                    Assert.Equal(0, Count(t & " Where EntType='INW'"))
                Next
            End If
            ' Each entry window is closed before the loop opens the next kind.
            f.Close()
        Next
        LogOff()
    End Sub
#End Region

End Class
