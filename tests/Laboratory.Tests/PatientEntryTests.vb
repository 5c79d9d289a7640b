Imports System.Reflection
Imports Laboratory

''' <summary>
''' Patient Entry (frmTestResultEntry), opened from Entry > Patient Entry: a patient registered with
''' two profiles, billed, resulted, saved, reopened, edited and deleted.
''' </summary>
Public Class PatientEntryTests
    Implements IDisposable

    ''' <summary>After each test, pass or fail: the entry closed without saving ("Want to Save ?" answered No), then log off.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No answers the save question for any entry a test left open, so a failed test never
        ' saves its half-done patient; Yes is then put back for the other tests.
        Answer = DialogResult.No
        ' ToList walks a copy, since each Close takes the form out of Application.OpenForms.
        For Each f In Application.OpenForms.OfType(Of frmTestResultEntry).ToList()
            f.Close()
        Next
        Application.DoEvents()
        Answer = DialogResult.Yes
        LogOff()
    End Sub

    ''' <summary>
    ''' Signs in and lays down the masters by SQL: HB, PCV, MCHC ([HB]*100/[PCV]) in the CBC PROFILE
    ''' (cost 300, lab charge 200), FBS in SUGAR (100, 80), and DR SHARMA. Saving does not print.
    ''' </summary>
    Private Shared Function OpenEntry() As frmTestResultEntry
        SignedIn()
        ' Each tuple is id, code, name (also the printing name), unit, low, high and formula. It
        ' is split on commas, so no field may hold one.
        For Each t In {"1001,'HB','HAEMOGLOBIN','g/dL',13,17,''", "1002,'PCV','PACKED CELL VOLUME','%',40,50,''", "1003,'MCHC','MCHC','g/dL',32,36,'[HB]*100/[PCV]'", "1004,'FBS','FASTING BLOOD SUGAR','mg/dL',70,110,''"}
            Dim v() As String = t.Split(","c)
            ' Normal-range text, lower, upper, min 0, max 1000 and validation 0; for HB it reads
            ' '13 - 17',13,17,0,1000,0, and it is written three times, once for each of the C, M
            ' and F column sets.
            Dim Range As String = "'" & v(4) & " - " & v(5) & "'," & v(4) & "," & v(5) & ",0,1000,0,"
            ' Each test is for both sexes with no age range, shows one decimal (ResultDecimal 1)
            ' and costs 0 on its own; only MCHC has a formula.
            ExecuteNonQuery("Insert Into MstTest (TestId,TestCode,TestName,PrintingName,TestFor,AgeRange,AgeFrom,AgeTo,NorT,CNormalRange,CLowerRange,CUpperRange,CMinRange,CMaxRange,CValidation,MNormalRange,MLowerRange,MUpperRange,MMinRange,MMaxRange,MValidation,FNormalRange,FLowerRange,FUpperRange,FMinRange,FMaxRange,FValidation,TextRange,TValue,DefaultValue,Unit,Cost,Formula,Display,IsActive,PrintInReport,IsSubGroup,ResultDecimal,ResultInteger,UnitIfNumeric,DefaultValuePaste,AbNormal,Compulsory,GoToNext,Remarks,SendSMS) Values (" &
                v(0) & "," & v(1) & "," & v(2) & "," & v(2) & ",'B',0,0,0,'N'," & Range & Range & Range & "'','',''," & v(3) & ",0," & v(6) & ",'N',1,1,'N',1,0,0,0,0,0,0,'',1)")
        Next
        ' The groups carry no prices of their own; billing comes from the profiles below.
        ExecuteNonQuery("Insert Into MstTestGroup (TestGroupId,Revision,TestGroupName,PrintingName,Cost,LabCharge,UrgentCharge,Expenses,Commission,IsActive) Values (1,0,'CBC','COMPLETE BLOOD COUNT',0,0,0,0,0,1)")
        ExecuteNonQuery("Insert Into MstTestGroup (TestGroupId,Revision,TestGroupName,PrintingName,Cost,LabCharge,UrgentCharge,Expenses,Commission,IsActive) Values (2,0,'SUGAR','BLOOD SUGAR',0,0,0,0,0,1)")
        ' CBC holds HB, PCV and MCHC as serial numbers 1 to 3, and SUGAR holds FBS.
        For Each s In {"1,0,1,1001", "1,0,2,1002", "1,0,3,1003", "2,0,1,1004"}
            ExecuteNonQuery("Insert Into MstTestGroupSub (TestGroupId,Revision,SrNo,TestId) Values (" & s & ")")
        Next
        ' CBC PROFILE costs 300, with lab charge 200 and expenses 50; SUGAR costs 100, with 80 and
        ' 10. Both together give a 400 charge and 60 expenses.
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,Cost,LabCharge,UrgentCharge,Expenses,Commission,Discount,IsActive) Values (1,'CBC PROFILE','HAEMATOLOGY',300,200,400,50,10,0,1)")
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,Cost,LabCharge,UrgentCharge,Expenses,Commission,Discount,IsActive) Values (2,'SUGAR','BIOCHEMISTRY',100,80,150,10,10,0,1)")
        ' Each profile reaches its test group at revision 0.
        ExecuteNonQuery("Insert Into MstCatagorySub (Sr,CatagoryId,TestGroupId,Revision) Values (1,1,1,0)")
        ExecuteNonQuery("Insert Into MstCatagorySub (Sr,CatagoryId,TestGroupId,Revision) Values (1,2,2,0)")
        ExecuteNonQuery("Insert Into MstDoctor (DoctorId,DoctorName,ReferenceType,Commission,IsActive) Values (20,'DR SHARMA','D',0,1)")
        Set_Setting("ReportSaveButton", "SavePrint", "S", 1, 0)
        Forms.mdiParent1.TestResultEntryVedicToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Return Forms.frmTestResultEntry
    End Function

    ''' <summary>Raises one of the form's private handlers, as its event would.</summary>
    Private Shared Sub Raise(ByVal f As frmTestResultEntry, ByVal Handler As String, ByVal sender As Object, ByVal e As EventArgs)
        ' GetMethod returns Nothing for a misspelt handler name, and the Invoke then fails with
        ' NullReferenceException; DoEvents runs whatever the handler queued.
        f.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {sender, e})
        Application.DoEvents()
    End Sub

    ''' <summary>Enter on a profile of the catagory grid picks it (or drops a picked one).</summary>
    Private Shared Sub Pick(ByVal f As frmTestResultEntry, ByVal Profile As String)
        f.dgvCatagory.Focus()
        ' First throws when no row has that CatName, which stops the test at a missing profile.
        f.dgvCatagory.CurrentCell = f.dgvCatagory.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("CatName").Value = Profile).Cells("CatName")
        Raise(f, "dgvCatagory_KeyDown", f.dgvCatagory, New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>Types an amount into a bill box that has the focus.</summary>
    Private Shared Sub Amount(ByVal Box As TextBox, ByVal Value As String)
        ' Unlike a user's typing, the text is set at once after Focus, with DoEvents only
        ' afterwards.
        Box.Focus()
        Box.Text = Value
        Application.DoEvents()
    End Sub

    ''' <summary>Opens the test's result box with Enter in the test grid, types the value and presses Enter.</summary>
    Private Shared Sub Result(ByVal f As frmTestResultEntry, ByVal Code As String, ByVal Value As String)
        f.dgvTest.Focus()
        ' The current cell is the TestResult cell of the row with that code, so the Enter that
        ' follows opens the result box for that very test.
        f.dgvTest.CurrentCell = f.dgvTest.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("TestCode").Value = Code).Cells("TestResult")
        Raise(f, "dgvTest_KeyDown", f.dgvTest, New KeyEventArgs(Keys.Enter))
        f.txtResult.Text = Value
        ' Keys.Return and Keys.Enter are the same value; after this Enter the grid shows the value
        ' and any formula or band it feeds.
        Raise(f, "txtResult_KeyDown", f.txtResult, New KeyEventArgs(Keys.Return))
    End Sub

    Private Shared Function Cell(ByVal f As frmTestResultEntry, ByVal Code As String) As String
        ' & "" turns an empty (Nothing) cell into an empty string.
        Return f.dgvTest.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("TestCode").Value = Code).Cells("TestResult").Value & ""
    End Function

    ''' <summary>RAMESH KUMAR, 35, male, his mobile, DR SHARMA (typed in the doctor lookup), with both profiles.</summary>
    Private Shared Sub NewPatient(ByVal f As frmTestResultEntry)
        ' Name, age, gender and mobile go straight into the controls; only the reference and the
        ' profiles go through their key handlers.
        f.txtPatientName.Text = "RAMESH KUMAR"
        f.txtAge.Text = "35"
        f.cmbGender.Text = "Male"
        f.txtMobNo.Text = "9876543210"
        ' Enter in the collection type goes on to the doctor lookup; leaving it for the profiles takes the name.
        Raise(f, "cmbCollectionType_KeyPress", f.cmbCollectionType, New KeyPressEventArgs(Chr(13)))
        f.gridDoctor.TextBox1.Text = "DR SHARMA"
        Pick(f, "CBC PROFILE")
        Pick(f, "SUGAR")
    End Sub

    Private Shared Function Patient(ByVal Fields As String) As String
        ' Reads the first MstPatient row; callers pass an expression joining columns with & and
        ' '|' to check several fields in one string, and & "" turns Nothing into "".
        Return ExecuteScalar("Select " & Fields & " From MstPatient") & ""
    End Function

    <Fact>
    Public Sub PatientWithTwoProfilesIsSavedWithItsChargesAndDue()
        Dim f As frmTestResultEntry = OpenEntry()
        Assert.True(f.Visible)
        NewPatient(f)
        Amount(f.txtAdvance, "100")
        f.btnSave.PerformClick()
        Application.DoEvents()

        Assert.Contains("Data Inserted Successfully", Messages)
        Assert.Equal("RAMESH KUMAR|35|M|9876543210|20", Patient("PatientName & '|' & Age & '|' & Gender & '|' & MobNo & '|' & DoctorId"))
        ' Both profiles at full cost give 300 + 100 = 400 charge and payable, 400 - 100 = 300 due,
        ' and expenses 50 + 10 = 60.
        Assert.Equal("400|400|100|300|60", Patient("Cost & '|' & PayableAmount & '|' & Advance & '|' & DueAmount & '|' & Expenses"))
        Assert.Equal(400, CInt(ExecuteScalar("Select Sum(Cost) From TrnCharges Where PatientId=1")))
        ' HB, PCV, MCHC and FBS give four rows; TestId > 0 leaves out any TestId 0 row.
        Assert.Equal(4, CInt(ExecuteScalar("Select Count(*) From TrnTestSub Where PatientId=1 And TestId>0")))
        ' The form is ready for the next patient under the next lab number.
        Assert.Equal("New", f.txtId.Text)
        Assert.Equal("2", f.cmbCaseNo.Text)
    End Sub

    <Fact>
    Public Sub RangeValidationIsSavedWithTheTests()
        Dim f As frmTestResultEntry = OpenEntry()
        ' Only HB gets male validation; the patient is male, so HB's saved row carries the flag
        ' while PCV keeps the 0 laid down in OpenEntry.
        ExecuteNonQuery("Update MstTest Set MValidation=True Where TestId=1001")
        NewPatient(f)
        f.btnSave.PerformClick()
        Application.DoEvents()
        Assert.True(CBool(ExecuteScalar("Select Validation From TrnTestSub Where TestId=1001")))
        Assert.False(CBool(ExecuteScalar("Select Validation From TrnTestSub Where TestId=1002")))
    End Sub

    <Fact>
    Public Sub PatientPickedFromTheSearchListKeepsHisAgeInDays()
        Dim f As frmTestResultEntry = OpenEntry()
        ' An earlier patient, dated yesterday, lab number 7, aged 20 days and female.
        ExecuteNonQuery("Insert Into MstPatient (PatientId,EntDate,CaseNo,PatientName,MobNo,Age,AgeType,Gender,DoctorId) Values (1,#" & Format(Date.Today.AddDays(-1), "yyyy/MM/dd") & "#,7,'BABY ROY','9876500000',20,'D','F',20)")
        f.txtPatientName.Text = "BABY"
        ' SearchPatient is private and takes no arguments, hence Invoke with Nothing.
        f.GetType().GetMethod("SearchPatient", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
        f.dgvPatient.CurrentCell = f.dgvPatient.Rows(0).Cells("PatientName")
        ' Enter on the found row brings the patient into the entry, and the age type must come
        ' over as Day.
        Raise(f, "dgvPatient_KeyDown", f.dgvPatient, New KeyEventArgs(Keys.Enter))
        Assert.Equal("Day", f.cmbAgeType.SelectedItem & "")
        Raise(f, "cmbCollectionType_KeyPress", f.cmbCollectionType, New KeyPressEventArgs(Chr(13)))
        f.gridDoctor.TextBox1.Text = "DR SHARMA"
        Pick(f, "SUGAR")
        f.btnSave.PerformClick()
        Application.DoEvents()
        ' The save adds a second patient row, PatientId 2, with the copied age 20, age type D and
        ' gender F.
        Assert.Equal("BABY ROY|20|D|F", ExecuteScalar("Select PatientName & '|' & Age & '|' & AgeType & '|' & Gender From MstPatient Where PatientId=2"))
    End Sub

    <Fact>
    Public Sub ReferenceMadeInReferenceMasterIsKeptOnceByItsPatients()
        Dim f As frmTestResultEntry = OpenEntry()
        ExecuteNonQuery("Delete From MstDoctor Where DoctorName='DR SHARMA'")
        Forms.mdiParent1.ReferenceMasterToolStripMenuItem.PerformClick()
        ' Made through frmDoctorMaster, so this row is the one the entry must reuse.
        Forms.frmDoctorMaster.txtDoctorName.Text = "DR MEHTA"
        Forms.frmDoctorMaster.btnsave.PerformClick()
        Forms.frmDoctorMaster.Close()
        For Each Name As String In {"RAMESH KUMAR", "SITA DEVI"}
            f.txtPatientName.Text = Name
            f.txtAge.Text = "35"
            Raise(f, "cmbCollectionType_KeyPress", f.cmbCollectionType, New KeyPressEventArgs(Chr(13)))
            f.gridDoctor.TextBox1.Text = "DR MEHTA"
            Pick(f, "SUGAR")
            f.btnSave.PerformClick()
            Application.DoEvents()
        Next
        ' Both saves reuse the single DR MEHTA row and both patients point at it.
        Assert.Equal(1, CInt(ExecuteScalar("Select Count(*) From MstDoctor Where DoctorName='DR MEHTA'")))
        Assert.Equal(2, CInt(ExecuteScalar("Select Count(*) From MstPatient A Inner Join MstDoctor B On A.DoctorId=B.DoctorId Where B.DoctorName='DR MEHTA'")))
    End Sub

    <Fact>
    Public Sub SelfTypedOrPickedIsTheOneSelfOfANewDatabase()
        Dim f As frmTestResultEntry = OpenEntry()
        ' Three casings of Self, one patient each.
        For Each Name As String In {"Self", "SELF", "self"}
            f.txtPatientName.Text = "PATIENT " & Name
            Raise(f, "cmbCollectionType_KeyPress", f.cmbCollectionType, New KeyPressEventArgs(Chr(13)))
            f.gridDoctor.TextBox1.Text = Name
            Pick(f, "SUGAR")
            f.btnSave.PerformClick()
            Application.DoEvents()
        Next
        ' Case 1 is reopened and saved again, so an edit must not add a Self row either.
        f.cmbCaseNo.Text = "1"
        Raise(f, "cmbCaseNo_KeyPress", f.cmbCaseNo, New KeyPressEventArgs(Chr(13)))
        f.btnSave.PerformClick()
        Application.DoEvents()
        ' One Self row, id 10, holds all three patients whatever casing was typed.
        Assert.Equal("10|1", ExecuteScalar("Select Max(DoctorId) & '|' & Count(*) From MstDoctor Where DoctorName='Self'"))
        Assert.Equal(3, CInt(ExecuteScalar("Select Count(*) From MstPatient Where DoctorId=10")))
    End Sub

    <Fact>
    Public Sub PrintPanelTicksAreBooleansThatOneClickTurns()
        Dim f As frmTestResultEntry = OpenEntry()
        ' SUGAR is marked as bio-chemistry, which puts it unticked beside a ticked "Bio -
        ' Chemistry" row in the print panel.
        ExecuteNonQuery("Update MstCatagory Set BioChemistry=True Where CatagoryId=2")
        NewPatient(f)
        f.btnPrintReport.PerformClick()
        Application.DoEvents()
        ' Read as objects, so Assert.Equal matches only Boolean values; a string or integer true
        ' would fail.
        Dim Ticks = Function() f.dgvPrint.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Chk1").Value).ToArray()
        ' CBC PROFILE ticked, SUGAR (bio-chemistry) unticked beside the ticked "Bio - Chemistry" row.
        Assert.Equal(New Object() {True, False, True}, Ticks())
        ' One click per Chk1 cell turns each cell once: rows 0, 2 and 1 go True to False, True to
        ' False and False to True.
        For Each Row As Integer In {0, 2, 1}
            f.dgvPrint.CurrentCell = f.dgvPrint("Chk1", Row)
            Raise(f, "dgvPrint_MouseClick", f.dgvPrint, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Next
        Assert.Equal(New Object() {False, True, False}, Ticks())
    End Sub

    <Fact>
    Public Sub SaveRefusedOnClosingLeavesTheTestsToTheNextSave()
        Dim f As frmTestResultEntry = OpenEntry()
        NewPatient(f)
        f.gridDoctor.TextBox1.Text = ""
        ' txtDoctor is found by name among nested controls; clearing it and the lookup box leaves
        ' no reference at all.
        f.Controls.Find("txtDoctor", True)(0).Text = ""
        ' Closing asks to save (answered Yes); the save is refused for the missing reference and the entry stays open.
        f.btnClose.PerformClick()
        Application.DoEvents()
        Assert.Contains("Select Reference By Name", Messages)
        ' The reference is filled in again and saved; all four test rows must still be there, none
        ' lost to the refused save.
        f.gridDoctor.TextBox1.Text = "DR SHARMA"
        f.Controls.Find("txtDoctor", True)(0).Text = "DR SHARMA"
        f.btnSave.PerformClick()
        Application.DoEvents()
        Assert.Contains("Data Inserted Successfully", Messages)
        Assert.Equal(4, CInt(ExecuteScalar("Select Count(*) From TrnTestSub Where PatientId=1 And TestId>0")))
    End Sub

    <Fact>
    Public Sub ChargeDiscountServiceChargeAdvanceGiveTheDue()
        Dim f As frmTestResultEntry = OpenEntry()
        NewPatient(f)
        Assert.Equal({"400", "400", "400", "60"}, {f.txtCharge.Text, f.txtPayableAmount.Text, f.txtDueAmount.Text, f.txtExpenses.Text})
        ' 10 % off, 100 paid.
        Amount(f.txtDiscPer, "10")
        Amount(f.txtAdvance, "100")
        ' 10 % of 400 is 40, so 360 is payable and 260 due after the 100 paid.
        Assert.Equal({"40", "360", "260"}, {f.txtDiscount.Text, f.txtPayableAmount.Text, f.txtDueAmount.Text})
        ' A discount amount gives its percentage; a payable amount gives the discount.
        Amount(f.txtDiscount, "50")
        ' 50 of 400 is 12.5 %, giving 350 payable and 250 due.
        Assert.Equal({"12.5", "350", "250"}, {f.txtDiscPer.Text, f.txtPayableAmount.Text, f.txtDueAmount.Text})
        Amount(f.txtPayableAmount, "300")
        ' 400 - 300 = 100 off, which is 25 %, leaving 200 due.
        Assert.Equal({"100", "25", "200"}, {f.txtDiscount.Text, f.txtDiscPer.Text, f.txtDueAmount.Text})
        ' A 5 % service charge is added on the charge.
        Amount(f.txtServiceChargePer, "5")
        ' 5 % of the 400 charge is 20, added to the payable: 400 - 100 + 20 = 320, and 220 due.
        Assert.Equal({"20", "320", "220"}, {f.txtServiceCharge.Text, f.txtPayableAmount.Text, f.txtDueAmount.Text})
        ' Dropping a profile, or billing at lab rates, works the bill out again at the same percentages.
        Pick(f, "SUGAR")
        ' CBC alone charges 300; 25 % off is 75 and 5 % service is 15, so payable is 300 - 75 + 15
        ' = 240 and due 140, with expenses 50.
        Assert.Equal({"300", "75", "15", "240", "140", "50"}, {f.txtCharge.Text, f.txtDiscount.Text, f.txtServiceCharge.Text, f.txtPayableAmount.Text, f.txtDueAmount.Text, f.txtExpenses.Text})
        ' Lab Charge bills the profile's lab charge, 200; 25 % off is 50 and 5 % service is 10, so
        ' 160 is payable and 60 due.
        f.cmbChargeType.Text = "Lab Charge"
        Application.DoEvents()
        Assert.Equal({"200", "160", "60"}, {f.txtCharge.Text, f.txtPayableAmount.Text, f.txtDueAmount.Text})
    End Sub

    <Fact>
    Public Sub FormulaResultIsWorkedOutFromTheEnteredResults()
        Dim f As frmTestResultEntry = OpenEntry()
        NewPatient(f)
        Result(f, "HB", "14")
        Result(f, "PCV", "42")
        ' ResultDecimal 1 shows 14 as 14.0.
        Assert.Equal("14.0", Cell(f, "HB"))
        ' MCHC = 14 * 100 / 42 = 33.33, shown as 33.3.
        Assert.Equal("33.3", Cell(f, "MCHC"))
        ' A changed operand works the formula out again.
        Result(f, "HB", "12")
        ' 12 * 100 / 42 = 28.57, shown as 28.6.
        Assert.Equal("28.6", Cell(f, "MCHC"))
    End Sub

    ''' <summary>Tests 1005 on of the CBC group, with the settings the test master saves (both sexes, no ranges).</summary>
    Private Shared Sub MoreCbcTests(ByVal ParamArray Tests As String())
        For Each t In Tests
            ' Each entry is id|code|name|NorT|TValue|IsSubGroup, split on '|', so no field may
            ' hold a '|' or a quote.
            Dim v() As String = t.Split("|"c)
            ExecuteNonQuery("Insert Into MstTest (TestId,TestCode,TestName,PrintingName,NorT,TValue,IsSubGroup,SendSMS,SMSText) Values (" & v(0) & ",'" & v(1) & "','" & v(2) & "','" & v(2) & "','" & v(3) & "','" & v(4) & "','" & v(5) & "',False,'')")
            ' The serial number is the id less 1000, so 1005 comes at 5, after MCHC's 3.
            ExecuteNonQuery("Insert Into MstTestGroupSub (TestGroupId,Revision,SrNo,TestId) Values (1,0," & Val(v(0)) - 1000 & "," & v(0) & ")")
        Next
        ' Fills the other columns of the tests added here, every TestId above 1004, with zeros and
        ' empty text.
        ExecuteNonQuery("Update MstTest Set TestFor='B',AgeRange=0,AgeFrom=0,AgeTo=0,Cost=0,DefaultValuePaste=0,DefaultValue='',Remarks='',TextRange='',GoToNext=0,ResultInteger=0,ResultDecimal=0,AbNormal=0,Compulsory=0,UnitIfNumeric=0,PrintInReport=1,Formula='',HematologyCalculation='',CValidation=0,MValidation=0,FValidation=0,CNormalRange='',MNormalRange='',FNormalRange='',CLowerRange=0,CUpperRange=0,MLowerRange=0,MUpperRange=0,FLowerRange=0,FUpperRange=0,CMinRange=0,CMaxRange=0,MMinRange=0,MMaxRange=0,FMinRange=0,FMaxRange=0 Where TestId>1004")
    End Sub

    <Fact>
    Public Sub PlateletCountGivesTheSmearWordingOfItsBand()
        Dim f As frmTestResultEntry = OpenEntry()
        ' Eight band lines joined by line feeds; each holds its wording, a carriage return, and N
        ' for ADEQUATE or A for the others.
        Dim Smear As String = String.Join(vbLf, {"MARKED DIMINISHED", "MODERATE DIMINISHED", "DIMINISHED", "MILD DIMINISHED", "ADEQUATE", "MILD INCREASED", "INCREASED", "MARKED INCREASED"}.Select(Function(w) w & vbCr & If(w = "ADEQUATE", "N", "A")))
        MoreCbcTests("1005|platelatec|PLATELET COUNT|N||N", "1006|pltismear|PLATELETS ON SMEAR|T|" & Smear & "|N")
        NewPatient(f)
        ' The count just typed, not the one the cell held before, picks the band.
        Result(f, "platelatec", "20000")
        Assert.Equal("MARKED DIMINISHED", Cell(f, "pltismear"))
        Result(f, "platelatec", "40000")
        Assert.Equal("MODERATE DIMINISHED", Cell(f, "pltismear"))
        f.btnSave.PerformClick()
        Application.DoEvents()
        ' The saved smear result is the band of the last count typed.
        Assert.Equal("MODERATE DIMINISHED", ExecuteScalar("Select Result From TrnTestSub Where TestId=1006"))
    End Sub

    <Fact>
    Public Sub SubGroupHeadingKeepsItsColumnsAndIsSavedWithoutRemarks()
        Dim f As frmTestResultEntry = OpenEntry()
        MoreCbcTests("1005|rbcind|RBC INDICES|N||Y")
        NewPatient(f)
        ' Val of the text turns an empty TestId into 0, so rows without an id don't break the
        ' search.
        Dim Heading As DataGridViewRow = f.dgvTest.Rows.Cast(Of DataGridViewRow).First(Function(r) Val(r.Cells("TestId").Value & "") = 1005)
        Assert.Equal({"Y", "CBC PROFILE", ""}, {Heading.Cells("IsSubGroup").Value & "", Heading.Cells("CatagoryName").Value & "", Heading.Cells("TRemarks").Value & ""})
        f.btnSave.PerformClick()
        Application.DoEvents()
        Assert.Equal("", ExecuteScalar("Select Remarks From TrnTestSub Where TestId=1005") & "")
    End Sub

    <Fact>
    Public Sub SavedPatientReopensByLabNumberAndIsEdited()
        Dim f As frmTestResultEntry = OpenEntry()
        NewPatient(f)
        Result(f, "HB", "14")
        Result(f, "PCV", "42")
        f.btnSave.PerformClick()
        Application.DoEvents()

        f.cmbCaseNo.Text = "1"
        Raise(f, "cmbCaseNo_KeyPress", f.cmbCaseNo, New KeyPressEventArgs(Chr(13)))
        ' Reopening loads id 1 and the bill as saved: 400 charged and, with nothing paid, 400 due.
        Assert.Equal({"1", "RAMESH KUMAR", "400", "400"}, {f.txtId.Text, f.txtPatientName.Text, f.txtCharge.Text, f.txtDueAmount.Text})
        ' The formula result is loaded back from the saved rows.
        Assert.Equal("33.3", Cell(f, "MCHC"))
        f.txtPatientName.Text = "RAMESH KUMAR SINGH"
        Amount(f.txtAdvance, "300")
        Result(f, "HB", "12")
        ' Earlier messages are cleared, so the Updated message must come from this save.
        Messages.Clear()
        f.btnSave.PerformClick()
        Application.DoEvents()

        Assert.Contains("Data Updated Successfully", Messages)
        ' Still one patient, and 400 - 300 paid leaves 100 due.
        Assert.Equal("1|RAMESH KUMAR SINGH|300|100", Patient("Count(*) & '|' & Max(PatientName) & '|' & Max(Advance) & '|' & Max(DueAmount)"))
        Assert.Equal("12.0", ExecuteScalar("Select Result From TrnTestSub Where TestId=1001"))
        ' MCHC is worked out again from HB 12 and PCV 42, giving 28.6.
        Assert.Equal("28.6", ExecuteScalar("Select Result From TrnTestSub Where TestId=1003"))
    End Sub

    <Fact>
    Public Sub DeleteAsksFirstAndRemovesThePatientWithItsTestsAndCharges()
        Dim f As frmTestResultEntry = OpenEntry()
        NewPatient(f)
        f.btnDelete.PerformClick()
        ' On an entry not yet saved, Delete only shows this message.
        Assert.Contains("Can't Delete, Entry Not Yet Saved ! ! ! ", Messages)
        f.btnSave.PerformClick()
        Application.DoEvents()
        f.cmbCaseNo.Text = "1"
        Raise(f, "cmbCaseNo_KeyPress", f.cmbCaseNo, New KeyPressEventArgs(Chr(13)))
        ' No declines the delete confirmation and the patient stays; Yes is put back at once for
        ' the next delete.
        Answer = DialogResult.No
        f.btnDelete.PerformClick()
        Answer = DialogResult.Yes
        Assert.Equal("1", Patient("Count(*)"))

        f.btnDelete.PerformClick()
        Application.DoEvents()
        Assert.Contains("Data Deleted Successfully", Messages)
        For Each Table In {"MstPatient", "TrnTestSub", "TrnCharges"}
            Assert.Equal(0, CInt(ExecuteScalar("Select Count(*) From " & Table)))
        Next
        ' After the delete the form is back to a new entry.
        Assert.Equal("New", f.txtId.Text)
    End Sub

End Class
