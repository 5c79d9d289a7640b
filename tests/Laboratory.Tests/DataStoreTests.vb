Imports Laboratory

''' <summary>
''' The Jet SQL the program sends, read back through its own data helpers (Module1) on the database
''' its DbStructure built.
''' </summary>
Public Class DataStoreTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so this seeding runs before every test. It adds
    ''' doctor 20, a D reference, and doctor 21, an O reference. It adds patient 1, case 7, on 7
    ''' March with 500 payable and nothing due, and patient 2, case 8, on 9 March with 250.5 payable
    ''' and 100 due.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
        ExecuteNonQuery("Insert Into MstDoctor (DoctorId,DoctorName,ReferenceType) Values (20,'Shah','D')")
        ExecuteNonQuery("Insert Into MstDoctor (DoctorId,DoctorName,ReferenceType) Values (21,'City Clinic','O')")
        ExecuteNonQuery("Insert Into MstPatient (PatientId,CaseNo,PatientName,DoctorId,EntDate,PayableAmount,DueAmount) Values (1,7,'Asha',20,#2026/03/07#,500,0)")
        ExecuteNonQuery("Insert Into MstPatient (PatientId,CaseNo,PatientName,DoctorId,EntDate,PayableAmount,DueAmount) Values (2,8,'Ravi',21,#2026/03/09#,250.5,100)")
    End Sub

    <Fact>
    Public Sub DateLiteralsCompareAndReadBackAsDates()
        ' Only patient 1's 7 March matches this date literal.
        Assert.Equal(1, CInt(ExecuteScalar("Select Count(*) From MstPatient Where EntDate = #" & OurDateFormat(New Date(2026, 3, 7), "yyyy/MM/dd") & "#")))
        ' Both patients' dates, 7 and 9 March, fall inside this range.
        Assert.Equal(2, CInt(ExecuteScalar("Select Count(*) From MstPatient Where EntDate >=#2026/03/01# And EntDate<=#2026/03/31#")))
        ' Max of a date column comes back as a Date, not as text.
        Assert.Equal(New Date(2026, 3, 9), ExecuteScalar("Select Max(EntDate) From MstPatient"))
        ' The day comes first in this format, so 9 March reads 09/03/2026.
        Assert.Equal("09/03/2026", ExecuteScalar("Select Format(EntDate,'dd/MM/yyyy') From MstPatient Where PatientId=2"))
    End Sub

    <Fact>
    Public Sub TextJoinsSwitchAndTop()
        ' The collection report's reference name: "Dr." only for doctors.
        Dim Name As String = ExecuteScalar("Select Top 1 SWITCH(B.ReferenceType='D','Dr.' & B.DoctorName,B.ReferenceType<>'D',B.DoctorName) From MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId Order By A.PatientId")
        ' Patient 1's doctor 20 has type D, so the name gets "Dr." with no space.
        Assert.Equal("Dr.Shah", Name)
        Assert.Equal("Ravi", ExecuteScalar("Select Top 1 PatientName From MstPatient Order By PatientId Desc"))
        ' Jet's & joins Null as an empty string, so the name is kept.
        Assert.Equal("Asha-", ExecuteScalar("Select PatientName & '-' & Null From MstPatient Where PatientId=1"))
    End Sub

    <Fact>
    Public Sub NumbersComeBackAsTheProgramReadsThem()
        ' 500 + 250.5 = 750.5.
        Assert.Equal(750.5D, CDec(ExecuteScalar("Select Sum(PayableAmount) From MstPatient")))
        Assert.Equal(8, CInt(ExecuteScalar("Select Max(CaseNo) From MstPatient")))
        ' Only patient 2's due of 100 is above 0.
        Assert.Equal(1, CInt(ExecuteScalar("Select Count(*) From MstPatient Where Val(DueAmount) > 0")))
    End Sub

    <Fact>
    Public Sub SettingsAndNumberingFollowTheirSeries()
        ' A setting not stored gives the default; a stored one is replaced, not added again.
        Assert.Equal("x", Get_Setting("Test", "Key", "x", 1, 0, 0, 0, 0))
        Set_Setting("Test", "Key", "1", 1)
        Set_Setting("Test", "Key", "2", 1)
        Assert.Equal("2", Get_Setting("Test", "Key", "", 1, 0, 0, 0, 0))
        Assert.Equal(1, CInt(ExecuteScalar("Select Count(*) From MstRegistry Where [Section]='Test'")))

        Set_Setting("Application", "LabNo", "Single", 1)
        ' In a single series the test expects the highest case number, 8, plus one.
        Assert.Equal(9, New_LabNo_Or_Invoice("CaseNo", New Date(2026, 3, 9)))
        Set_Setting("Application", "LabNo", "Datewise", 1)
        ' In a date-wise series no case exists on 8 March, so 1 is expected. On 7 March case 7
        ' exists, so 8 is expected.
        Assert.Equal(1, New_LabNo_Or_Invoice("CaseNo", New Date(2026, 3, 8)))
        Assert.Equal(8, New_LabNo_Or_Invoice("CaseNo", New Date(2026, 3, 7)))
        ' Case 7 on 7 March belongs to patient 1, so another id (5) counts as a duplicate and
        ' patient 1's own id does not.
        Assert.True(Duplicate_Invoice("MstPatient", "CaseNo", "7", 5, New Date(2026, 3, 7)))
        Assert.False(Duplicate_Invoice("MstPatient", "CaseNo", "7", 1, New Date(2026, 3, 7)))
    End Sub

End Class
