''' <summary>
''' Brings a database's schema and seed rows up to structure level 196 by running numbered upgrade
''' steps in order. DbStructure reads the stored level from MstVersion and jumps to the Database
''' label to set the target. It then returns to CheckProcedure, which exits at once when the stored
''' level already meets the target. Otherwise the counter starts at the stored level, and each If
''' block whose number matches makes its column, index, setting or data changes and adds one, so the
''' blocks chain up to the target, which is then written back. MenuItemList and AddMenuItem rebuild
''' the menu and fill missing user-right pairs; steps 100 and 110 run them.
''' </summary>
Module modStructure
    ''' <summary>
    ''' Rebuilds the menu list from nothing, then fills gaps in user rights. Every MstMenu row is
    ''' deleted first, so the 25 AddMenuItem calls below define the whole menu. MstUserRights rows
    ''' that already exist are kept as they are; only missing user and menu pairs are added. The
    ''' method needs the MstMenu and MstUserRights columns that step 97 of DbStructure requests, and
    ''' steps 100 and 110 run it.
    ''' </summary>
    Private Sub MenuItemList()
        ' With the table emptied here, the existence check inside AddMenuItem finds no row for any
        ' of the 25 ids below, which are all distinct, so each call inserts its item.
        ExecuteNonQuery("Delete From MstMenu")
        ' Arguments are MenuId, Sr1, Sr2, the main menu caption, the sub menu caption and Visible.
        ' Items 1101 to 1109 share Sr1 1100 and take Sr2 1 to 9, so sorting on Sr1 then Sr2 lists
        ' them in the order written.
        AddMenuItem(1101, 1100, 1, "Master", "Test Master", 1)
        AddMenuItem(1102, 1100, 2, "Master", "Sub Group Master", 1)
        AddMenuItem(1103, 1100, 3, "Master", "Group Master", 1)
        AddMenuItem(1104, 1100, 4, "Master", "Profile Master", 1)
        AddMenuItem(1105, 1100, 5, "Master", "Profile Set", 1)
        AddMenuItem(1106, 1100, 6, "Master", "Unit Master", 1)
        AddMenuItem(1107, 1100, 7, "Master", "Reference Master", 1)
        AddMenuItem(1108, 1100, 8, "Master", "Lab Master", 1)
        AddMenuItem(1109, 1100, 9, "Master", "Rate Master", 1)
        ' Items 1110 to 1114 keep the Master caption but use Sr1 1101, and their Sr2 starts again
        ' at 1. Sorted on Sr1 then Sr2, they therefore follow all nine 1100 items.
        AddMenuItem(1110, 1101, 1, "Master", "User Master", 1)
        AddMenuItem(1111, 1101, 2, "Master", "Company Master", 1)
        AddMenuItem(1112, 1101, 3, "Master", "Account Master", 1)
        AddMenuItem(1113, 1101, 4, "Master", "Item Master", 1)
        ' Tax Master (1114) belongs to this list, and step 110 requests the MstTax columns and
        ' then calls MenuItemList again. A database upgraded past step 110 therefore has this item
        ' in its rebuilt menu.
        AddMenuItem(1114, 1101, 5, "Master", "Tax Master", 1)
        ' In the Entry group the Sr2 order differs from the id order: 1203 is second and 1202 is
        ' third. A listing sorted on Sr2 shows Patient Report Entry before Purchase Entry.
        AddMenuItem(1201, 1200, 1, "Entry", "Patient Entry", 1)
        AddMenuItem(1203, 1200, 2, "Entry", "Patient Report Entry", 1)
        AddMenuItem(1202, 1200, 3, "Entry", "Purchase Entry", 1)
        ' Report items use Sr1 1300 and Utility items use Sr1 1400. Outside the 1110 to 1114
        ' block, each Sr1 is its MenuId rounded down to the hundred; for example, 1302 has Sr1
        ' 1300.
        AddMenuItem(1301, 1300, 1, "Report", "Patient Report", 1)
        AddMenuItem(1302, 1300, 2, "Report", "Patient Bill", 1)
        AddMenuItem(1303, 1300, 3, "Report", "Collection Report", 1)
        AddMenuItem(1304, 1300, 4, "Report", "Commission Report", 1)
        AddMenuItem(1401, 1400, 1, "Utility", "Settings", 1)
        AddMenuItem(1402, 1400, 2, "Utility", "Set System Date", 1)
        AddMenuItem(1403, 1400, 3, "Utility", "Backup Database", 1)
        AddMenuItem(1404, 1400, 4, "Utility", "User Rights", 1)

        ' The rights half loads every MenuId and every distinct UserId into two named tables of
        ' one DataSet, then checks each user and menu pair against MstUserRights.
        Dim ds As New DataSet
        ' adp is a shared adapter that is reassigned for each query. Fill copies the rows into the
        ' DataSet, so the Menu table stays filled when adp is pointed at the user query.
        adp = DataAdapter("Select MenuId From MstMenu")
        adp.Fill(ds, "Menu")
        ' Only users who already hold at least one MstUserRights row appear in this list. A user
        ' with no rights rows at all gets nothing from the loops below.
        adp = DataAdapter("Select Distinct UserId From MstUserRights")
        adp.Fill(ds, "User")
        Dim MenuId As Integer = 0
        Dim UserId As Integer = 0
        ' Worked example: with 2 listed users and the 25 menu items, the nested loops run 50
        ' existence queries. They insert a row only for pairs that are absent, so at most 50
        ' inserts.
        For i As Integer = 0 To ds.Tables("User").Rows.Count - 1
            UserId = ds.Tables("User").Rows(i).Item("UserId")
            For k As Integer = 0 To ds.Tables("Menu").Rows.Count - 1
                MenuId = ds.Tables("Menu").Rows(k).Item("MenuId")
                ' The select yields Nothing only when no row matches both UserId and MenuId. A
                ' pair that already has one or more rows is left as it stands.
                If ExecuteScalar("Select UserId From MstUserRights Where UserId = " & UserId & " and MenuId = " & MenuId & "") Is Nothing Then
                    ' The new row sets only UserId and MenuId. ModuleType, CmpId, YearId and the U
                    ' permission bits are not given, so they take whatever the table supplies for
                    ' omitted columns.
                    ExecuteNonQuery("Insert Into MstUserRights (UserId,MenuId) Values (" & UserId & "," & MenuId & ")")
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Inserts one MstMenu row unless a row with the same MenuId is already there, so two calls
    ''' with one id leave a single row. Values are joined straight into the SQL text: numbers as
    ''' written, the two captions between single quotes, and Visible as its byte value. No caption
    ''' passed by MenuItemList contains a quote. The lookup text is kept in the shared sql variable.
    ''' </summary>
    Private Sub AddMenuItem(ByVal MenuId As Integer, ByVal Sr1 As Integer, ByVal Sr2 As Integer, ByVal MainMenu As String, ByVal SubMenu As String, ByVal Visible As Byte)
        sql = "Select MenuId  From MstMenu Where MenuId =" & MenuId
        If ExecuteScalar(sql) Is Nothing Then
            ' The six columns match the ones step 97 requests. Visible is a Byte parameter going
            ' into a Bit column, and every caller passes 1.
            ExecuteNonQuery("Insert Into MstMenu (MenuId,Sr1,Sr2,MainMenu,SubMenu,Visible) Values (" & MenuId & "," & Sr1 & "," & Sr2 & ",'" & MainMenu & "','" & SubMenu & "'," & Visible & ")")
        End If
    End Sub

    ''' <summary>
    ''' Upgrades the schema from the stored level to the target level 196. Control does not run top
    ''' to bottom. It reads the level, jumps down to Database to set the target, jumps back to
    ''' CheckProcedure and runs the matching steps. It then falls into Database again, where
    ''' FirstTime is now False, and records the level. Blocks must stay in ascending order, because
    ''' each block tests only for the exact number the block before it leaves in i.
    ''' </summary>
    Public Sub DbStructure()
        ' i is the step counter. It is set to the stored level before any step runs and to the
        ' target 196 each time Database is reached.
        Dim i As Integer = 0
        ' AppVersion holds the level read from MstVersion and is not reassigned, so the final
        ' comparison still sees the starting level.
        Dim AppVersion As Integer = 0
        ' FirstTime sends the first arrival at Database back into the steps, and lets the second
        ' arrival go on to record the level.
        Dim FirstTime As Boolean = True
        ' Temp is scratch text, used by the MstLab seed in the base block and by step 187.
        Dim Temp As String

        ' The AppVersion column is requested before it is read, so the select below has a column
        ' to read on a database that has never been upgraded.
        AddField("MstVersion", "AppVersion", "Integer")
        ' If the query yields Nothing, for example when MstVersion has no rows, the conversion to
        ' Integer gives 0. The base block and every step after it then run.
        AppVersion = ExecuteScalar("Select AppVersion From MstVersion")
        ' Jumps past all steps to Database, which puts the target in i and comes back to
        ' CheckProcedure. This keeps the target number in one place, just after the last step.
        GoTo Database

CheckProcedure:
        ' Worked example: a stored level of 150 against a target of 196 gives 150 < 196, so steps
        ' 150 to 195 run. A stored level of 196 or higher leaves here and changes nothing: not the
        ' label, the tables or MstVersion.
        If AppVersion < i Then
            ' The label on frmLogin is shown before any change is made. It is hidden again only at
            ' the end of the method, after the level has been written.
            frmLogin.lblStructure.Visible = True
            frmLogin.lblStructure.Text = "Wait While Updating Structure ! ! !"
            ' MsgBox blocks until the user dismisses it, so no structure change starts before the
            ' message is closed.
            MsgBox("Updating Structure ! ! !")
            ' Steps start from the stored level. Every block numbered below it is skipped, because
            ' each block after the base one tests for one exact value of i.
            i = AppVersion
        Else
            Exit Sub
        End If

        '-----------------------------------------------------------------------
        If i < 79 Then
            ' Base block: runs for any stored level below 79, including 0 on a new database. It
            ' requests every column of the original tables in one pass and then sets i straight to
            ' 79. Later blocks request more columns on several of these tables, such as
            ' MstPatient, MstTest and MstCatagory.
            AddField("MstUser", "CdUser", "Integer")
            AddField("MstUser", "NmUser", "CHAR(50)")
            AddField("MstUser", "Pwd", "CHAR(255)")
            AddField("MstUser", "UserTy", "Varchar(50)")
            AddField("MstUser", "Desig", "varchar (50)")
            AddField("MstUser", "BirthDate", "smalldatetime")
            AddField("MstUser", "Mobile", "varchar(50)")
            AddField("MstUser", "Phone", "varchar (50)")
            AddField("MstUser", "Add1", "varchar (50)")
            AddField("MstUser", "Add2", "varchar (50)")
            AddField("MstUser", "City", "varchar (50)")
            AddField("MstUser", "State", "varchar (50)")
            AddField("MstUser", "Email", "varchar (50)")
            AddField("MstUser", "cdus", "int")
            AddField("MstUser", "Userdt", "smalldatetime")
            ' MstUser, MstCmp and MstRegistry each carry a Host column; MstHost, requested next,
            ' holds only a host name.
            AddField("MstUser", "Host", "int")

            AddField("MstHost", "HostNm", "Varchar(50)")

            'These Field Are Informate Of MstCmp 
            AddField("MstCmp", "CdCmp", "int")
            AddField("MstCmp", "CmpNo", "varchar (15)")
            AddField("MstCmp", "CmpNmE", "varchar (50)")
            AddField("MstCmp", "CmpNmG", "varchar (50)")
            AddField("MstCmp", "CmpAliasE", "varchar(50)")
            AddField("MstCmp", "CmpAliasG", "varchar(50)")
            AddField("MstCmp", "Sno", "smallint")
            AddField("MstCmp", "RegCd", "varchar(50)")
            AddField("MstCmp", "Add1", "varchar(70)")
            AddField("MstCmp", "Add2", "varchar(70)")
            AddField("MstCmp", "Add3", "varchar(70)")
            AddField("MstCmp", "City", "varchar(50)")
            AddField("MstCmp", "Phone", "varchar(50)")
            AddField("MstCmp", "Mobile", "varchar(50)")
            AddField("MstCmp", "Email", "varchar(50)")
            AddField("MstCmp", "OAdd1", "varchar(50)")
            AddField("MstCmp", "OAdd2", "varchar(50)")
            AddField("MstCmp", "OAdd3", "varchar(50)")
            AddField("MstCmp", "OCity", "varchar(50)")
            AddField("MstCmp", "OPhone", "varchar(50)")
            AddField("MstCmp", "OMobile", "varchar(50)")
            AddField("MstCmp", "OEmail", "varchar(50)")
            AddField("MstCmp", "GstNo", "varchar(50)")
            AddField("MstCmp", "GstDt", "smalldatetime")
            AddField("MstCmp", "CstNo", "varchar(50)")
            AddField("MstCmp", "CstDt", "smalldatetime")
            AddField("MstCmp", "RegNo", "varchar(50)")
            AddField("MstCmp", "RegDt", "smalldatetime")
            AddField("MstCmp", "StxNo", "varchar(50)")
            AddField("MstCmp", "StxDt", "smalldatetime")
            AddField("MstCmp", "LicNo", "varchar(50)")
            AddField("MstCmp", "PlaNo", "varchar(50)")
            AddField("MstCmp", "PanNo", "varchar(50)")
            AddField("MstCmp", "Per1", "smalldatetime")
            AddField("MstCmp", "Per2", "smalldatetime")
            AddField("MstCmp", "CmpTyp", "varchar(50)")
            AddField("MstCmp", "Status", "nvarchar(1)")
            AddField("MstCmp", "SysStatus", "nvarchar(1)")
            AddField("MstCmp", "CdUser", "int")
            AddField("MstCmp", "UserDt", "smalldatetime")
            AddField("MstCmp", "Host", "int")
            AddField("MstCmp", "Remk", "varchar(50)")
            AddField("MstCmp", "slip", "tinyint")
            AddField("MstCmp", "Database1", "int")
            AddField("MstCmp", "hide1", "tinyint")
            AddField("MstCmp", "Version", "int")
            ' ShortName starts as varchar(15) here. Step 168 widens it to 50 with a direct Alter
            ' Table.
            AddField("MstCmp", "ShortName", "varchar(15)")
            ' OnlineLabId and OnlinePathologistId use varchar(25), the same width as the matching
            ' columns of MstUploadReport, as does OnlineDoctorId on MstDoctor.
            AddField("MstCmp", "OnlineLabId", "varchar(25)")
            AddField("MstCmp", "OnlinePathologistId", "varchar(25)")

            ' MstDoctor's money columns use Numeric(9,2). Step 166 adds NoCommission, and step 189
            ' onward keeps per-category commission rows for a DoctorId in MstReferenceCommission.
            AddField("MstDoctor", "DoctorId", "Int")
            AddField("MstDoctor", "DoctorName", "Varchar(100)")
            AddField("MstDoctor", "ReferenceType", "Varchar(1)")
            AddField("MstDoctor", "Degree", "Varchar(100)")
            AddField("MstDoctor", "Speciality", "Varchar(100)")
            AddField("MstDoctor", "Address", "Varchar(250)")
            AddField("MstDoctor", "MobileNo", "Varchar(100)")
            AddField("MstDoctor", "PhoneHome", "Varchar(100)")
            AddField("MstDoctor", "ClinicName", "Varchar(100)")
            AddField("MstDoctor", "ClinicAddress", "Varchar(250)")
            AddField("MstDoctor", "ClinicPhone", "Varchar(100)")
            AddField("MstDoctor", "Fax", "Varchar(100)")
            AddField("MstDoctor", "Email", "Varchar(100)")
            AddField("MstDoctor", "Remarks", "Varchar(250)")
            ' Numeric(9,2) is the money type used throughout: nine digits with two after the
            ' point, so amounts run up to 9999999.99.
            AddField("MstDoctor", "Commission", "Numeric(9,2)")
            AddField("MstDoctor", "OnlineDoctorId", "varchar(25)")
            AddField("MstDoctor", "IsActive", "Bit")

            ' MstTestGroup and MstTestGroupSub both carry TestGroupId and Revision. TrnTestSub and
            ' MstBioChemistry also store that pair, and step 136 indexes both columns on both
            ' group tables.
            AddField("MstTestGroup", "TestGroupId", "Int")
            AddField("MstTestGroup", "Revision", "Int")
            AddField("MstTestGroup", "GroupDate", "smalldatetime")
            AddField("MstTestGroup", "TestGroupName", "varchar (100)")
            AddField("MstTestGroup", "PrintingName", "varchar (100)")
            AddField("MstTestGroup", "Remarks", "Varchar(255)")
            AddField("MstTestGroup", "Cost", "Numeric(9,2)")
            AddField("MstTestGroup", "LabCharge", "Numeric(9,2)")
            AddField("MstTestGroup", "UrgentCharge", "Numeric(9,2)")
            AddField("MstTestGroup", "Expenses", "Numeric(9,2)")
            AddField("MstTestGroup", "Commission", "Numeric(9,2)")
            AddField("MstTestGroup", "GroupFooter", "Memo")
            AddField("MstTestGroup", "GroupFooterhtml", "Memo")
            AddField("MstTestGroup", "IsActive", "Bit")

            AddField("MstTestGroupSub", "TestGroupId", "Int")
            AddField("MstTestGroupSub", "Revision", "Int")
            ' SrNo is requested as Byte, which in Access is an unsigned 0 to 255 type. TestId is
            ' Long, matching MstTest.TestId.
            AddField("MstTestGroupSub", "SrNo", "Byte")
            AddField("MstTestGroupSub", "TestId", "Long")

            AddField("MstHeader", "HeaderId", "Int")
            AddField("MstHeader", "HeaderName", "varchar (100)")
            AddField("MstHeader", "HeaderDesc", "Memo")

            AddField("MstFooter", "FooterId", "Int")
            AddField("MstFooter", "FooterName", "varchar (100)")
            AddField("MstFooter", "FooterDesc", "Memo")

            AddField("MstUnit", "UnitId", "Int")
            AddField("MstUnit", "UnitName", "varchar (100)")
            AddField("MstUnit", "Remarks", "Varchar(255)")

            ' CaseNoSeries sits on the lab row, while MstPatient stores LabId next to CdCaseNo and
            ' CaseNo.
            AddField("MstLab", "LabId", "Int")
            AddField("MstLab", "LabName", "varchar (100)")
            AddField("MstLab", "CaseNoSeries", "Int")
            AddField("MstLab", "Remarks", "Varchar(255)")

            ' Seeds one lab when MstLab has no rows. The Top 1 select yields Nothing only for an
            ' empty table, so an existing lab list is left untouched.
            If ExecuteScalar("Select Top 1 * From MstLab") Is Nothing Then
                ' Temp holds what Get_Id returns for MstLab and LabId, and becomes the new LabId.
                ' The seeded lab is named '1', with CaseNoSeries 1 and empty Remarks.
                Temp = Get_Id("MstLab", "LabId")
                ExecuteNonQuery("Insert Into MstLab (LabId,LabName,CaseNoSeries,Remarks) Values(" & Temp & ",'1',1,'')")
            End If


            ' Category columns repeat the charge set of MstTestGroup: Cost, LabCharge,
            ' UrgentCharge, Expenses and Commission. MstCatagorySet gets the same five at step 92,
            ' and both gain Discount at step 119.
            AddField("MstCatagory", "CatagoryId", "Int")
            AddField("MstCatagory", "CatagoryName", "varchar (100)")
            AddField("MstCatagory", "PrintingName", "varchar (100)")
            AddField("MstCatagory", "Remarks", "Varchar(255)")
            AddField("MstCatagory", "Cost", "Numeric(9,2)")
            AddField("MstCatagory", "LabCharge", "Numeric(9,2)")
            AddField("MstCatagory", "UrgentCharge", "Numeric(9,2)")
            AddField("MstCatagory", "Expenses", "Numeric(9,2)")
            AddField("MstCatagory", "Commission", "Numeric(9,2)")
            AddField("MstCatagory", "CatagoryNote", "Memo")
            AddField("MstCatagory", "CatagoryNoteHtml", "Memo")
            AddField("MstCatagory", "ExistNote", "Varchar(1)")
            AddField("MstCatagory", "IsActive", "Bit")

            ' MstCatagorySub lists the test groups of a category in Sr order. Step 145 adds
            ' Revision to it.
            AddField("MstCatagorySub", "Sr", "Int")
            AddField("MstCatagorySub", "CatagoryId", "Int")
            AddField("MstCatagorySub", "TestGroupId", "Int")

            ' The C, M and F prefixed blocks below each hold a normal-range text, lower and upper
            ' limits, min and max values, and a validation bit. TextRange with TValidation is the
            ' text counterpart.
            AddField("MstTest", "TestId", "Long")
            AddField("MstTest", "TestCode", "varchar (25)")
            AddField("MstTest", "TestName", "varchar (100)")
            AddField("MstTest", "PrintingName", "varchar (100)")
            AddField("MstTest", "AdditionalDescription", "varchar(255)")
            AddField("MstTest", "SubGroupId", "Int")
            AddField("MstTest", "TestFor", "Varchar(1)")
            ' AgeRange is a Bit that sits with AgeFrom and AgeTo, which are Byte columns and so
            ' hold 0 to 255.
            AddField("MstTest", "AgeRange", "Bit")
            AddField("MstTest", "AgeFrom", "Byte")
            AddField("MstTest", "AgeTo", "Byte")
            AddField("MstTest", "NorT", "Varchar(1)")
            AddField("MstTest", "CNormalRange", "Varchar(250)")
            AddField("MstTest", "CLowerRange", "Double")
            AddField("MstTest", "CUpperRange", "Double")
            AddField("MstTest", "CMinRange", "Double")
            AddField("MstTest", "CMaxRange", "Double")
            AddField("MstTest", "CValidation", "Bit")
            AddField("MstTest", "MNormalRange", "Varchar(250)")
            AddField("MstTest", "MLowerRange", "Double")
            AddField("MstTest", "MUpperRange", "Double")
            AddField("MstTest", "MMinRange", "Double")
            AddField("MstTest", "MMaxRange", "Double")
            AddField("MstTest", "MValidation", "Bit")
            AddField("MstTest", "FNormalRange", "Varchar(250)")
            AddField("MstTest", "FLowerRange", "Double")
            AddField("MstTest", "FUpperRange", "Double")
            AddField("MstTest", "FMinRange", "Double")
            AddField("MstTest", "FMaxRange", "Double")
            AddField("MstTest", "FValidation", "Bit")
            AddField("MstTest", "TextRange", "Varchar(250)")
            AddField("MstTest", "TValidation", "Bit")
            ' SqlData picks the long-text type: Varchar(2000) when set, otherwise Memo, the Access
            ' long-text type. The same switch chooses types for TrnTestSub results, MstRegistry
            ' Data1 and MstBioChemistry Result.
            If SqlData Then
                AddField("MstTest", "TValue", "Varchar(2000)")
                AddField("MstTest", "DefaultValue", "Varchar(2000)")
            Else
                AddField("MstTest", "TValue", "Memo")
                AddField("MstTest", "DefaultValue", "Memo ")
            End If

            AddField("MstTest", "Unit", "Varchar(25)")
            AddField("MstTest", "Cost", "Numeric(9,2)")
            AddField("MstTest", "Formula", "Varchar(250)")
            AddField("MstTest", "Display", "Varchar(1)")
            AddField("MstTest", "EncryptFormula", "Bit")
            AddField("MstTest", "Remarks", "Varchar(255)")
            AddField("MstTest", "IsActive", "Bit")
            AddField("MstTest", "PrintInReport", "Bit")
            AddField("MstTest", "IsSubGroup", "Varchar(1)")

            ' All billing amounts on the patient row use Numeric(9,2). ServiceChargePer and
            ' ServiceCharge are requested again at step 162 and filled with 0 at step 163 where
            ' Null.
            AddField("MstPatient", "PatientId", "Long")
            AddField("MstPatient", "EntDate", "SmallDateTime")
            AddField("MstPatient", "PatientType", "Varchar(1)")
            AddField("MstPatient", "LabId", "Int")
            AddField("MstPatient", "CdCaseNo", "Int")
            AddField("MstPatient", "CaseNo", "Int")
            AddField("MstPatient", "PatientName", "Varchar(100)")
            AddField("MstPatient", "Address", "Varchar(250)")
            AddField("MstPatient", "MobNo", "Varchar(50)")
            ' Age is Numeric(6,2), so up to 9999.99. Step 194 adds Months and Days with the same
            ' type.
            AddField("MstPatient", "Age", "Numeric(6,2)")
            AddField("MstPatient", "AgeType", "Varchar(1)")
            AddField("MstPatient", "Gender", "Varchar(1)")
            AddField("MstPatient", "CatagoryId", "Int")
            AddField("MstPatient", "DoctorId", "Int")
            AddField("MstPatient", "ReferredId", "Int")
            AddField("MstPatient", "CostOn", "Varchar(1)")
            AddField("MstPatient", "ChargeType", "Varchar(1)")
            AddField("MstPatient", "CatagoryCost", "Numeric(9,2)")
            AddField("MstPatient", "Cost", "Numeric(9,2)")
            AddField("MstPatient", "DoctorCharge", "Numeric(9,2)")
            AddField("MstPatient", "DiscPer", "Numeric(9,2)")
            AddField("MstPatient", "Discount", "Numeric(9,2)")
            AddField("MstPatient", "ServiceChargePer", "Numeric(9,2)")
            AddField("MstPatient", "ServiceCharge", "Numeric(9,2)")
            AddField("MstPatient", "PayableAmount", "Numeric(9,2)")
            AddField("MstPatient", "Advance", "Numeric(9,2)")
            AddField("MstPatient", "DueAmount", "Numeric(9,2)")
            AddField("MstPatient", "Expenses", "Numeric(9,2)")
            AddField("MstPatient", "Commission", "Numeric(9,2)")
            AddField("MstPatient", "TestDone", "Varchar(1)")
            AddField("MstPatient", "PageBreak", "Varchar(1)")

            ' TrnTest keeps one row per patient with its date and category cost. TrnTestSub, next,
            ' holds the individual test lines for the same PatientId.
            AddField("TrnTest", "PatientId", "Long")
            AddField("TrnTest", "EntDate", "SmallDateTime")
            AddField("TrnTest", "CatagoryCost", "Numeric(9,2)")

            ' Each TrnTestSub line stores UnitName, NormalRange and the limits next to TestId and
            ' the result. The result row thus carries its own copy of the range values.
            AddField("TrnTestSub", "PatientId", "Long")
            AddField("TrnTestSub", "Sr", "Int")
            AddField("TrnTestSub", "CatagoryId", "Int")
            AddField("TrnTestSub", "TestGroupId", "Int")
            AddField("TrnTestSub", "Revision", "Int")
            AddField("TrnTestSub", "TestId", "Long")
            AddField("TrnTestSub", "UnitName", "varchar (100)")
            AddField("TrnTestSub", "NormalRange", "Varchar(250)")
            AddField("TrnTestSub", "LowerRange", "Double")
            AddField("TrnTestSub", "UpperRange", "Double")
            AddField("TrnTestSub", "Validation", "Bit")
            If SqlData Then
                AddField("TrnTestSub", "Result", "Varchar(2000)")
                AddField("TrnTestSub", "Result2", "Varchar(2000)")
            Else
                AddField("TrnTestSub", "Result", "Memo")
                AddField("TrnTestSub", "Result2", "Memo")
            End If

            AddField("TrnTestSub", "NA", "Varchar(1)")
            AddField("TrnTestSub", "Cost", "Int")
            AddField("TrnTestSub", "Remarks", "Varchar(255)")
            AddField("TrnTestSub", "AdditionalDescription", "varchar(255)")

            ' TrnTestImage attaches any number of titled image paths to a PatientId.
            AddField("TrnTestImage", "PatientId", "Long")
            AddField("TrnTestImage", "ImagePath", "varchar(255)")
            AddField("TrnTestImage", "ImageTitle", "varchar(100)")
            AddField("TrnTestImage", "Remarks", "varchar(255)")

            ' MstMail keeps the SMTP host, port, SSL flag and sign-in for mail; step 118 adds up
            ' to three extra recipient addresses, each with its own check bit.
            AddField("MstMail", "MailId", "varchar (100)")
            AddField("MstMail", "MailPassword", "varchar (100)")
            AddField("MstMail", "SmtpPort", "Integer")
            AddField("MstMail", "SmtpHost", "varchar (100)")
            AddField("MstMail", "SmtpSsl", "Bit")

            ' MstUploadReport records report files per patient together with the online lab,
            ' pathologist and doctor ids and an upload status letter.
            AddField("MstUploadReport", "PatientId", "Int")
            AddField("MstUploadReport", "PatientName", "Varchar(100)")
            AddField("MstUploadReport", "OnlineLabId", "varchar(25)")
            AddField("MstUploadReport", "BranchId", "smallint")
            AddField("MstUploadReport", "OnlinePathologistId", "varchar(25)")
            AddField("MstUploadReport", "OnlineDoctorId", "varchar(25)")
            AddField("MstUploadReport", "ReportDate", "DateTime")
            AddField("MstUploadReport", "ReportFileName", "varchar(255)")
            AddField("MstUploadReport", "HtmlFileName", "varchar(50)")
            AddField("MstUploadReport", "ReportGeneratedDate", "DateTime")
            AddField("MstUploadReport", "UploadStatus", "varchar(1)")
            AddField("MstUploadReport", "UploadDateTime", "DateTime")

            ' MstRegistry rows are addressed by Section and Key1. Steps 179 and 187 read and write
            ' rows such as Section 'Application' with Key1 'Ldt'.
            AddField("MstRegistry", "Section", "varchar(100)")
            AddField("MstRegistry", "Key1", "varchar(100)")
            If SqlData Then
                AddField("MstRegistry", "Data1", "Varchar(1000)")
            Else
                AddField("MstRegistry", "Data1", "Memo")
            End If
            AddField("MstRegistry", "Host", "varchar(100)")
            ' Sets the counter to 79 in one go, so the next block, which tests i = 79, runs right
            ' after the base columns.
            i = 79
        End If

        '-----------------------------------------------------------------------
        If i = 79 Then
            ' Step 79: category sets. MstCatagorySetSub links a set to its categories through
            ' CatagorySetId and CatagoryId in Sr order; step 181 joins on these columns.
            AddField("MstCatagorySet", "CatagorySetId", "Int")
            AddField("MstCatagorySet", "CatagorySetName", "varchar (100)")
            AddField("MstCatagorySet", "PrintingName", "varchar (100)")
            AddField("MstCatagorySet", "IsActive", "Bit")

            AddField("MstCatagorySetSub", "Sr", "Int")
            AddField("MstCatagorySetSub", "CatagorySetId", "Int")
            AddField("MstCatagorySetSub", "CatagoryId", "Int")

            ' Each later block ends by adding one, which hands control to the block numbered next.
            ' Drop this line and the chain stops here, yet the end of the method still records
            ' 196.
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 80 Then
            ' Step 80: PrintTestHeading is set to -1 on rows that have no value. Access stores
            ' True as -1 in a Yes/No field, so existing categories start with the flag on.
            AddField("MstCatagory", "PrintTestHeading", "Bit")
            ExecuteNonQuery("Update MstCatagory Set PrintTestHeading=-1 Where PrintTestHeading is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 81 Then
            ' Step 81: one flag column on MstTest, with no fill for existing rows.
            AddField("MstTest", "PrintFullLength", "Bit")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 82 Then
            ' Step 82 adds ResultDecimal; step 83 fills it.
            AddField("MstTest", "ResultDecimal", "Int")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 83 Then
            ' Step 83: existing tests get 0 decimals where ResultDecimal is Null. Rows that
            ' already hold a value keep it.
            ExecuteNonQuery("Update MstTest Set ResultDecimal=0 Where ResultDecimal is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 84 Then
            ' Step 84: HematologyAnalyser is added and blank-filled. ReportFormat is requested on
            ' MstRegistry here and again at step 90, which also fills Nulls with 1.
            AddField("MstTest", "HematologyAnalyser", "Varchar (10)")
            ExecuteNonQuery("Update MstTest Set HematologyAnalyser='' Where HematologyAnalyser is Null")
            AddField("MstRegistry", "ReportFormat", "int")
            ' The first two arguments follow the Section and Key1 naming of MstRegistry. Every
            ' Set_Setting call in this method passes 1, 0, 0, 0 after the value.
            Set_Setting("Hematology", "IsEnabled", 0, 1, 0, 0, 0)
            i = i + 1
        End If


        '-----------------------------------------------------------------------
        If i = 85 Then
            ' Step 85: new text column, filled with an empty string on existing rows so they hold
            ' no Null.
            AddField("MstTest", "HematologyCalculation", "Varchar (50)")
            ExecuteNonQuery("Update MstTest Set HematologyCalculation='' Where HematologyCalculation is Null")
            i = i + 1
        End If
        '-----------------------------------------------------------------------
        If i = 86 Then
            ' Step 86: new integer column, filled with 0 where Null.
            AddField("MstTest", "HematologyDecimal", "Int")
            ExecuteNonQuery("Update MstTest Set HematologyDecimal=0 Where HematologyDecimal is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 87 Then
            ' Step 87: seeds 17 fixed account groups with ids 100001 to 100017, all under HeadId
            ' 100001. Each insert has its own existence check, so a group already present keeps
            ' its stored name and DrCr.
            AddField("MstAccGroup", "HeadId", "Int")
            AddField("MstAccGroup", "GroupId", "Int")
            AddField("MstAccGroup", "GroupName", "Varchar(100)")
            AddField("MstAccGroup", "DrCr", "Varchar(2)")

            ' Control Account is its own head, with HeadId and GroupId both 100001. Its DrCr is
            ' '**' rather than Dr or Cr.
            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100001") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100001,'Control Account','**')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100002") Is Nothing Then
                ' The remaining groups are Dr or Cr side by side with their names; step 107 later
                ' adds a three-letter AcType to each of them.
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100002,'Debitors For Goods','Dr')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100003") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100003,'Bank Balance','Dr')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100004") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100004,'Cash Balance','Dr')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100005") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100005,'Creditors For Goods','Cr')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100006") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100006,'Opening Stock','Dr')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100007") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100007,'Purchase Account','Dr')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100008") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100008,'Return Purchase Account','Cr')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100009") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100009,'Trading Expenses','Dr')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100010") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100010,'Profit & Loss Expenses','Dr')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100011") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100011,'Return Sales Account','Dr')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100012") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100012,'Sales Account','Cr')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100013") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100013,'Closing Stock','Cr')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100014") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100014,'Trading Income','Cr')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100015") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100015,'Profit & Loss Income','Cr')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100016") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100016,'Capital Account','Cr')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100017") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr) Values (100001,100017,'Fixed Assets','Dr')")
            End If
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 88 Then
            ' Step 88: seeds three accounts. Sales Account goes in group 100012 and Purchase
            ' Account in 100007. Cash Book has id and GroupId 100101, a group id that is not among
            ' the 17 seeded at step 87.
            AddField("MstAccount", "GroupId", "Int")
            AddField("MstAccount", "AccountId", "Int")
            AddField("MstAccount", "AccountName", "Varchar(100)")
            AddField("MstAccount", "Alias", "Varchar(100)")
            AddField("MstAccount", "DrCr", "Varchar(2)")
            AddField("MstAccount", "Address", "Varchar(250)")
            AddField("MstAccount", "MobileNo", "Varchar(100)")
            AddField("MstAccount", "PhoneNo", "Varchar(100)")
            AddField("MstAccount", "Email", "Varchar(100)")
            AddField("MstAccount", "TIN", "Varchar(25)")
            AddField("MstAccount", "TINDate", "Datetime")
            AddField("MstAccount", "TINCST", "Varchar(25)")
            AddField("MstAccount", "TINCSTDate", "Datetime")
            AddField("MstAccount", "PAN", "Varchar(25)")
            AddField("MstAccount", "IsActive", "Bit")

            If ExecuteScalar("Select AccountId From MstAccount Where AccountId=100001") Is Nothing Then
                ' Date columns go in as Null and text columns as empty strings; IsActive gets '1'.
                ExecuteNonQuery("Insert Into MstAccount (GroupId,AccountId,AccountName,Alias,DrCr,Address,MobileNo,PhoneNo,Email,TIN,TINDate,TINCST,TINCSTDate,PAN,IsActive)  Values (100012,100001,'Sales Account','Sales Account','Cr','','','','','',Null,'',Null,'','1')")
            End If

            If ExecuteScalar("Select AccountId From MstAccount  Where AccountId=100002") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccount (GroupId,AccountId,AccountName,Alias,DrCr,Address,MobileNo,PhoneNo,Email,TIN,TINDate,TINCST,TINCSTDate,PAN,IsActive)  Values (100007,100002,'Purchase Account','Purchase Account','Dr','','','','','',Null,'',Null,'','1')")
            End If

            If ExecuteScalar("Select AccountId From MstAccount  Where AccountId=100101") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccount (GroupId,AccountId,AccountName,Alias,DrCr,Address,MobileNo,PhoneNo,Email,TIN,TINDate,TINCST,TINCSTDate,PAN,IsActive)  Values (100101,100101,'Cash Book','Cash Book','Dr','','','','','',Null,'',Null,'','1')")
            End If
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 89 Then
            ' Step 89: MstSendMail tracks mails per patient and lab number, with upload status and
            ' time, alongside the upload table from the base block.
            AddField("MstSendMail", "PatientId", "Int")
            AddField("MstSendMail", "LabNo", "Int")
            AddField("MstSendMail", "EntDate", "DateTime")
            AddField("MstSendMail", "DoctorId", "Int")
            AddField("MstSendMail", "MailId01", "Varchar(25)")
            AddField("MstSendMail", "MailId02", "smallint")
            AddField("MstSendMail", "MailId03", "varchar(25)")
            AddField("MstSendMail", "ReportDate", "DateTime")
            AddField("MstSendMail", "ReportFileName", "Varchar(255)")
            AddField("MstSendMail", "UploadStatus", "varchar(1)")
            AddField("MstSendMail", "UploadDateTime", "DateTime")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 90 Then
            ' Step 90: ReportFormat is requested again and set to 1 on rows where it is Null.
            AddField("MstRegistry", "ReportFormat", "int")
            ExecuteNonQuery("Update MstRegistry Set ReportFormat=1 Where ReportFormat is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 91 Then
            ' Step 91: item groups and items. One group, 100001 'Lab Item', is seeded under itself
            ' as head, guarded like the account groups.
            AddField("MstItemGroup", "ItemHeadId", "Int")
            AddField("MstItemGroup", "ItemGroupId", "Int")
            AddField("MstItemGroup", "ItemGroupName", "Varchar(100)")
            If ExecuteScalar("Select ItemGroupId From MstItemGroup Where ItemGroupId=100001") Is Nothing Then
                ExecuteNonQuery("Insert Into MstItemGroup (ItemHeadId,ItemGroupId,ItemGroupName) Values (100001,100001,'Lab Item')")
            End If

            ' Several of these MstItem columns are requested again at steps 106, 112 and 178.
            AddField("MstItem", "ItemGroupId", "Int")
            AddField("MstItem", "ItemId", "Int")
            AddField("MstItem", "ItemCode", "Varchar(25)")
            AddField("MstItem", "ItemName", "Varchar(100)")
            AddField("MstItem", "Alias", "Varchar(100)")
            AddField("MstItem", "Unit", "Varchar(15)")
            AddField("MstItem", "Rate", "Numeric(9,2)")
            AddField("MstItem", "RatePer", "Varchar(1)")
            AddField("MstItem", "CalculativeUnit", "Varchar(100)")
            AddField("MstItem", "CheckLowerLimit", "Bit")
            AddField("MstItem", "LowerLimit", "Numeric(9,2)")
            AddField("MstItem", "CheckUpperLimit", "Bit")
            AddField("MstItem", "UpperLimit", "Numeric(9,2)")
            AddField("MstItem", "IsActive", "Bit")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 92 Then
            ' Step 92: category sets gain the same five charge columns as MstCatagory.
            AddField("MstCatagorySet", "Cost", "Numeric(9,2)")
            AddField("MstCatagorySet", "LabCharge", "Numeric(9,2)")
            AddField("MstCatagorySet", "UrgentCharge", "Numeric(9,2)")
            AddField("MstCatagorySet", "Expenses", "Numeric(9,2)")
            AddField("MstCatagorySet", "Commission", "Numeric(9,2)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 93 Then
            ' Step 93: both integer columns are added first, and then each gets 0 where Null, so
            ' the updates have columns to write.
            AddField("MstTest", "ResultInteger", "Int")
            AddField("MstTest", "HematologyInteger", "Int")
            ExecuteNonQuery("Update MstTest Set ResultInteger=0 Where ResultInteger is Null")
            ExecuteNonQuery("Update MstTest Set HematologyInteger=0 Where HematologyInteger is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 94 Then
            ' Step 94: one Bit column on MstTest, with no fill.
            AddField("MstTest", "UnitIfNumeric", "Bit")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 95 Then
            ' Step 95: existing patients get CollectionType 'C' where Null. New rows depend on
            ' whatever code writes them.
            AddField("MstPatient", "CollectionType", "Varchar(1)")
            ExecuteNonQuery("Update MstPatient Set CollectionType='C' Where CollectionType is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 96 Then
            ' Step 96: one text flag on MstPatient, with no fill.
            AddField("MstPatient", "ReportPrinted", "Varchar(1)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 97 Then
            ' Step 97: menu and user-rights tables. These must exist before step 100, whose
            ' MenuItemList deletes from, inserts into and reads both tables.
            AddField("MstMenu", "MenuId", "Int")
            AddField("MstMenu", "Sr1", "Int")
            AddField("MstMenu", "Sr2", "Int")
            AddField("MstMenu", "MainMenu", "Varchar(50)")
            AddField("MstMenu", "SubMenu", "Varchar(50)")
            AddField("MstMenu", "Visible", "Bit")

            ' Each rights row pairs a UserId and a MenuId with eight permission bits, plus
            ' ModuleType, CmpId and YearId.
            AddField("MstUserRights", "ModuleType", "Varchar(1)")
            AddField("MstUserRights", "CmpId", "Int")
            AddField("MstUserRights", "YearId", "Int")
            AddField("MstUserRights", "UserId", "Int")
            AddField("MstUserRights", "MenuId", "Int")
            AddField("MstUserRights", "UFormShow", "Bit")
            AddField("MstUserRights", "UAddNew", "Bit")
            AddField("MstUserRights", "UEdit", "Bit")
            AddField("MstUserRights", "UView", "Bit")
            AddField("MstUserRights", "UDelete", "Bit")
            AddField("MstUserRights", "UShowReport", "Bit")
            AddField("MstUserRights", "UPrintReport", "Bit")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 98 Then
            ' Step 98 changes nothing; it only moves the counter on so that step 99 follows.
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 99 Then
            ' Step 99: the user whose NmUser is 'DEMOUSER' gets UserTy 'Admin'. No rows change if
            ' there is no such user.
            ExecuteNonQuery("Update MstUser Set UserTy='Admin' Where NmUser='DEMOUSER'")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 100 Then
            ' Step 100: first menu build and rights fill, run after step 97 has requested the
            ' needed columns.
            MenuItemList()
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 101 Then
            ' Step 101: MstRS232 holds raw text records with a sequence number, a date and a lab
            ' number. Step 102 adds a status letter.
            AddField("MstRS232", "SeqNo", "Int")
            AddField("MstRS232", "RDate", "DateTime")
            AddField("MstRS232", "LabNo", "Int")
            AddField("MstRS232", "Data", "Memo")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 102 Then
            ' Step 102: one status column, with no fill.
            AddField("MstRS232", "Status", "Varchar(1)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 103 Then
            ' Step 103: MstPrint keeps a printed flag per patient and category. DefaultValuePaste
            ' is filled with '0' where Null.
            AddField("MstPrint", "PatientId", "Int")
            AddField("MstPrint", "CatagoryId", "Int")
            AddField("MstPrint", "ReportPrinted", "Varchar(1)")
            AddField("MstTest", "DefaultValuePaste", "Bit")
            ExecuteNonQuery("Update MstTest Set DefaultValuePaste='0' Where DefaultValuePaste is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 104 Then
            ' Step 104: the new Bit column is filled with '0' where Null.
            AddField("MstTest", "AbNormal", "Bit")
            ExecuteNonQuery("Update MstTest Set AbNormal='0' Where AbNormal is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 105 Then
            ' Step 105: same pattern as step 104, for Compulsory.
            AddField("MstTest", "Compulsory", "Bit")
            ExecuteNonQuery("Update MstTest Set Compulsory='0' Where Compulsory is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 106 Then
            ' Step 106: requests again four MstItem columns first asked for at step 91.
            AddField("MstItem", "RatePer", "Varchar(1)")
            AddField("MstItem", "CheckLowerLimit", "Bit")
            AddField("MstItem", "CheckUpperLimit", "Bit")
            AddField("MstItem", "CalculativeUnit", "Varchar(100)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 107 Then
            ' Step 107: adds a three-letter AcType to groups and accounts. Of the 17 groups,
            ' eleven get OTH and six get their own code: BNK, CAS, PUR, RPR, RSL and SAL.
            AddField("MstAccGroup", "AcType", "Varchar(3)")
            ' These updates run through ExecuteScalar and its return value is dropped; only the
            ' update itself matters.
            ExecuteScalar("Update MstAccGroup Set AcType='OTH' Where GroupId=100001")
            ExecuteScalar("Update MstAccGroup Set AcType='OTH' Where GroupId=100002")
            ExecuteScalar("Update MstAccGroup Set AcType='BNK' Where GroupId=100003")
            ExecuteScalar("Update MstAccGroup Set AcType='CAS' Where GroupId=100004")
            ExecuteScalar("Update MstAccGroup Set AcType='OTH' Where GroupId=100005")
            ExecuteScalar("Update MstAccGroup Set AcType='OTH' Where GroupId=100006")
            ExecuteScalar("Update MstAccGroup Set AcType='PUR' Where GroupId=100007")
            ExecuteScalar("Update MstAccGroup Set AcType='RPR' Where GroupId=100008")
            ExecuteScalar("Update MstAccGroup Set AcType='OTH' Where GroupId=100009")
            ExecuteScalar("Update MstAccGroup Set AcType='OTH' Where GroupId=100010")
            ExecuteScalar("Update MstAccGroup Set AcType='RSL' Where GroupId=100011")
            ExecuteScalar("Update MstAccGroup Set AcType='SAL' Where GroupId=100012")
            ExecuteScalar("Update MstAccGroup Set AcType='OTH' Where GroupId=100013")
            ExecuteScalar("Update MstAccGroup Set AcType='OTH' Where GroupId=100014")
            ExecuteScalar("Update MstAccGroup Set AcType='OTH' Where GroupId=100015")
            ExecuteScalar("Update MstAccGroup Set AcType='OTH' Where GroupId=100016")
            ExecuteScalar("Update MstAccGroup Set AcType='OTH' Where GroupId=100017")

            ' Accounts take the code of their GroupId. Tracing the step 88 seeds: Sales Account
            ' (group 100012) gets SAL and Purchase Account (100007) gets PUR. Cash Book (100101)
            ' matches none of these updates, so its AcType keeps whatever it held.
            AddField("MstAccount", "AcType", "Varchar(3)")
            ExecuteScalar("Update MstAccount Set AcType='OTH' Where GroupId=100001")
            ExecuteScalar("Update MstAccount Set AcType='OTH' Where GroupId=100002")
            ExecuteScalar("Update MstAccount Set AcType='BNK' Where GroupId=100003")
            ExecuteScalar("Update MstAccount Set AcType='CAS' Where GroupId=100004")
            ExecuteScalar("Update MstAccount Set AcType='OTH' Where GroupId=100005")
            ExecuteScalar("Update MstAccount Set AcType='OTH' Where GroupId=100006")
            ExecuteScalar("Update MstAccount Set AcType='PUR' Where GroupId=100007")
            ExecuteScalar("Update MstAccount Set AcType='RPR' Where GroupId=100008")
            ExecuteScalar("Update MstAccount Set AcType='OTH' Where GroupId=100009")
            ExecuteScalar("Update MstAccount Set AcType='OTH' Where GroupId=100010")
            ExecuteScalar("Update MstAccount Set AcType='RSL' Where GroupId=100011")
            ExecuteScalar("Update MstAccount Set AcType='SAL' Where GroupId=100012")
            ExecuteScalar("Update MstAccount Set AcType='OTH' Where GroupId=100013")
            ExecuteScalar("Update MstAccount Set AcType='OTH' Where GroupId=100014")
            ExecuteScalar("Update MstAccount Set AcType='OTH' Where GroupId=100015")
            ExecuteScalar("Update MstAccount Set AcType='OTH' Where GroupId=100016")
            ExecuteScalar("Update MstAccount Set AcType='OTH' Where GroupId=100017")
            i = i + 1
        End If


        '-----------------------------------------------------------------------
        If i = 108 Then
            ' Step 108: these inserts name the AcType column, so they rely on step 107 having run
            ' first. The new groups get INW and OUT.
            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100018") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr,AcType) Values (100001,100018,'Inward Account','Dr','INW')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100019") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr,AcType) Values (100001,100019,'Outward Account','Dr','OUT')")
            End If
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 109 Then
            ' Step 109: two challan groups, SCL and PCL, with the same guard and the same HeadId
            ' 100001.
            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100020") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr,AcType) Values (100001,100020,'Sales Challan','Dr','SCL')")
            End If

            If ExecuteScalar("Select GroupId From MstAccGroup Where GroupId=100021") Is Nothing Then
                ExecuteNonQuery("Insert Into MstAccGroup (HeadId,GroupId,GroupName,DrCr,AcType) Values (100001,100021,'Purchase Challan','Dr','PCL')")
            End If
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 110 Then
            ' Step 110: the tax master columns are requested, and then the menu is rebuilt.
            ' MenuItemList empties MstMenu and adds all 25 items again, and its rights loop only
            ' adds pairs still missing.
            AddField("MstTax", "Catagory", "Varchar(25)")
            AddField("MstTax", "TaxId", "Int")
            AddField("MstTax", "TaxName", "varchar (25)")
            AddField("MstTax", "Remarks", "Varchar(255)")
            MenuItemList()
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 111 Then
            ' Step 111: MstTaxSetting holds ordered tax lines per BookId, each with a tax id, an
            ' operator, a percentage, a formula and a round-off flag. Numeric(7,2) allows up to
            ' 99999.99.
            AddField("MstTaxSetting", "BookId", "Int")
            AddField("MstTaxSetting", "Sr", "Int")
            AddField("MstTaxSetting", "TaxCode", "Varchar(5)")
            AddField("MstTaxSetting", "TaxId", "Int")
            AddField("MstTaxSetting", "Operator", "Varchar(1)")
            AddField("MstTaxSetting", "Percentage", "Numeric(7,2)")
            AddField("MstTaxSetting", "Formula", "Varchar(100)")
            AddField("MstTaxSetting", "RoundOff", "Bit")
            AddField("MstTaxSetting", "DisplayOrder", "Int")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 112 Then
            ' Step 112: ItemCode was already requested at step 91 and is requested again here.
            AddField("MstItem", "ItemCode", "Varchar(25)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 113 Then
            ' Step 113: item units get their own table, separate from the MstUnit table of the
            ' base block.
            AddField("MstItemUnit", "UnitId", "Int")
            AddField("MstItemUnit", "UnitName", "varchar (100)")
            AddField("MstItemUnit", "Remarks", "Varchar(255)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 114 Then
            ' Step 114: sale and purchase header rows. Ten fixed groups of TaxId, Operator,
            ' Percentage and Amount, numbered 01 to 10, give each entry up to ten tax lines.
            AddField("TrnSalePurchase", "EntType", "Varchar(3)")
            AddField("TrnSalePurchase", "EntNo", "Long")
            AddField("TrnSalePurchase", "Sr", "Int")
            AddField("TrnSalePurchase", "BillDate", "DateTime")
            AddField("TrnSalePurchase", "BillNo", "Varchar(25)")
            AddField("TrnSalePurchase", "ChallanDate", "DateTime")
            AddField("TrnSalePurchase", "ChallanNo", "Varchar(25)")
            AddField("TrnSalePurchase", "BookId", "Int")
            AddField("TrnSalePurchase", "PartyId", "Int")
            ' Quantities use Numeric(18,3), three places after the point; amounts use
            ' Numeric(18,2).
            AddField("TrnSalePurchase", "TotalQuantity", "Numeric(18,3)")
            AddField("TrnSalePurchase", "TotalPieces", "Numeric(18,2)")
            AddField("TrnSalePurchase", "GrossAmount", "Numeric(18,2)")
            AddField("TrnSalePurchase", "TaxId01", "Int")
            AddField("TrnSalePurchase", "Operator01", "Varchar(1)")
            AddField("TrnSalePurchase", "Percentage01", "Numeric(18,2)")
            AddField("TrnSalePurchase", "Amount01", "Numeric(18,2)")
            AddField("TrnSalePurchase", "TaxId02", "Int")
            AddField("TrnSalePurchase", "Operator02", "Varchar(1)")
            AddField("TrnSalePurchase", "Percentage02", "Numeric(18,2)")
            AddField("TrnSalePurchase", "Amount02", "Numeric(18,2)")
            AddField("TrnSalePurchase", "TaxId03", "Int")
            AddField("TrnSalePurchase", "Operator03", "Varchar(1)")
            AddField("TrnSalePurchase", "Percentage03", "Numeric(18,2)")
            AddField("TrnSalePurchase", "Amount03", "Numeric(18,2)")
            AddField("TrnSalePurchase", "TaxId04", "Int")
            AddField("TrnSalePurchase", "Operator04", "Varchar(1)")
            AddField("TrnSalePurchase", "Percentage04", "Numeric(18,2)")
            AddField("TrnSalePurchase", "Amount04", "Numeric(18,2)")
            AddField("TrnSalePurchase", "TaxId05", "Int")
            AddField("TrnSalePurchase", "Operator05", "Varchar(1)")
            AddField("TrnSalePurchase", "Percentage05", "Numeric(18,2)")
            AddField("TrnSalePurchase", "Amount05", "Numeric(18,2)")
            AddField("TrnSalePurchase", "TaxId06", "Int")
            AddField("TrnSalePurchase", "Operator06", "Varchar(1)")
            AddField("TrnSalePurchase", "Percentage06", "Numeric(18,2)")
            AddField("TrnSalePurchase", "Amount06", "Numeric(18,2)")
            AddField("TrnSalePurchase", "TaxId07", "Int")
            AddField("TrnSalePurchase", "Operator07", "Varchar(1)")
            AddField("TrnSalePurchase", "Percentage07", "Numeric(18,2)")
            AddField("TrnSalePurchase", "Amount07", "Numeric(18,2)")
            AddField("TrnSalePurchase", "TaxId08", "Int")
            AddField("TrnSalePurchase", "Operator08", "Varchar(1)")
            AddField("TrnSalePurchase", "Percentage08", "Numeric(18,2)")
            AddField("TrnSalePurchase", "Amount08", "Numeric(18,2)")
            AddField("TrnSalePurchase", "TaxId09", "Int")
            AddField("TrnSalePurchase", "Operator09", "Varchar(1)")
            AddField("TrnSalePurchase", "Percentage09", "Numeric(18,2)")
            AddField("TrnSalePurchase", "Amount09", "Numeric(18,2)")
            AddField("TrnSalePurchase", "TaxId10", "Int")
            AddField("TrnSalePurchase", "Operator10", "Varchar(1)")
            AddField("TrnSalePurchase", "Percentage10", "Numeric(18,2)")
            AddField("TrnSalePurchase", "Amount10", "Numeric(18,2)")
            AddField("TrnSalePurchase", "RoundOff", "Numeric(18,2)")
            AddField("TrnSalePurchase", "NetAmount", "Numeric(18,2)")
            AddField("TrnSalePurchase", "Remarks", "Varchar(255)")
            AddField("TrnSalePurchase", "AcountEffect", "Bit")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 115 Then
            ' Step 115: line items repeat the header's EntType, EntNo, bill, challan, book and
            ' party columns, so each line carries its header keys.
            AddField("TrnSalePurchaseSub", "EntType", "Varchar(3)")
            AddField("TrnSalePurchaseSub", "EntNo", "Long")
            AddField("TrnSalePurchaseSub", "Sr", "Int")
            AddField("TrnSalePurchaseSub", "BillDate", "DateTime")
            AddField("TrnSalePurchaseSub", "BillNo", "Varchar(25)")
            AddField("TrnSalePurchaseSub", "ChallanDate", "DateTime")
            AddField("TrnSalePurchaseSub", "ChallanNo", "Varchar(25)")
            AddField("TrnSalePurchaseSub", "BookId", "Int")
            AddField("TrnSalePurchaseSub", "PartyId", "Int")
            AddField("TrnSalePurchaseSub", "Operator", "Varchar(1)")
            AddField("TrnSalePurchaseSub", "ItemId", "Int")
            AddField("TrnSalePurchaseSub", "ItemDescription", "Varchar(255)")
            AddField("TrnSalePurchaseSub", "Unit", "Varchar(15)")
            AddField("TrnSalePurchaseSub", "Pieces", "Numeric(18,2)")
            AddField("TrnSalePurchaseSub", "Quantity", "Numeric(18,3)")
            ' Rate allows six places after the point, finer than the two-place Amount it sits
            ' beside.
            AddField("TrnSalePurchaseSub", "Rate", "Numeric(18,6)")
            AddField("TrnSalePurchaseSub", "RatePer", "Varchar(1)")
            AddField("TrnSalePurchaseSub", "Amount", "Numeric(18,2)")

            ' TrnLedger rows pair a DebitId and a CreditId with their amounts, keyed by the same
            ' EntType, EntNo and Sr as the sale and purchase rows.
            AddField("TrnLedger", "EntType", "Varchar(3)")
            AddField("TrnLedger", "EntNo", "Long")
            AddField("TrnLedger", "Sr", "Int")
            AddField("TrnLedger", "BillDate", "DateTime")
            AddField("TrnLedger", "BillNo", "Varchar(25)")
            AddField("TrnLedger", "BookId", "Int")
            AddField("TrnLedger", "DebitId", "Int")
            AddField("TrnLedger", "CreditId", "Int")
            AddField("TrnLedger", "DebitAmount", "Numeric(18,2)")
            AddField("TrnLedger", "CreditAmount", "Numeric(18,2)")
            i = i + 1
        End If


        '-----------------------------------------------------------------------
        If i = 116 Then
            ' Step 116: MstItemSetting links a TestId to an ItemId with a Quantity and a kit name,
            ' in Sr order.
            AddField("MstItemSetting", "Sr", "Int")
            AddField("MstItemSetting", "TestId", "Int")
            AddField("MstItemSetting", "KitName", "varchar (100)")
            AddField("MstItemSetting", "ItemId", "Int")
            AddField("MstItemSetting", "Quantity", "Numeric(18,3)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 117 Then
            ' Step 117: a TestId column on sale and purchase lines.
            AddField("TrnSalePurchaseSub", "TestId", "Int")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 118 Then
            ' Step 118: three optional recipient addresses, each with its own check bit, plus a
            ' reference-doctor flag and a sender name.
            AddField("MstMail", "ChkMailId1", "Bit")
            AddField("MstMail", "MailId1", "varchar (100)")
            AddField("MstMail", "ChkMailId2", "Bit")
            AddField("MstMail", "MailId2", "varchar (100)")
            AddField("MstMail", "ChkMailId3", "Bit")
            AddField("MstMail", "MailId3", "varchar (100)")
            AddField("MstMail", "ChkReferenceDoctor", "Bit")
            AddField("MstMail", "SenderName", "varchar (200)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 119 Then
            ' Step 119 adds Discount to categories and category sets; step 120 fills it.
            AddField("MstCatagory", "Discount", "Numeric(9,2)")
            AddField("MstCatagorySet", "Discount", "Numeric(9,2)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 120 Then
            ' Step 120: Discount becomes '0' where Null on both tables.
            ExecuteNonQuery("Update MstCatagory Set Discount='0' Where Discount is Null")
            ExecuteNonQuery("Update MstCatagorySet Set Discount='0' Where Discount is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 121 Then
            ' Step 121: InvoiceNo is added and set to '0' where Null.
            AddField("MstPatient", "InvoiceNo", "Int")
            ExecuteNonQuery("Update MstPatient Set InvoiceNo='0' Where InvoiceNo is Null")
            i = i + 1
        End If


        '-----------------------------------------------------------------------
        If i = 122 Then
            ' Step 122: the value is passed as the string "1" here, while some other calls pass
            ' the number 1.
            Set_Setting("Collection", "IsEnabled", "1", 1, 0, 0, 0)
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 123 Then
            ' Step 123: three SMS numbers with names and check bits, a reference-doctor flag, and
            ' send and read port names.
            AddField("MstSMS", "ChkSMSNo1", "Bit")
            AddField("MstSMS", "SMSNo1", "varchar (100)")
            AddField("MstSMS", "SMSNo1Name", "varchar (100)")
            AddField("MstSMS", "ChkSMSNo2", "Bit")
            AddField("MstSMS", "SMSNo2", "varchar (100)")
            AddField("MstSMS", "SMSNo2Name", "varchar (100)")
            AddField("MstSMS", "ChkSMSNo3", "Bit")
            AddField("MstSMS", "SMSNo3", "varchar (100)")
            AddField("MstSMS", "SMSNo3Name", "varchar (100)")
            AddField("MstSMS", "ChkReferenceDoctor", "Bit")
            AddField("MstSMS", "SMSSendPort", "varchar (25)")
            AddField("MstSMS", "SMSReadPort", "varchar (25)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 124 Then
            ' Step 124: SMSText on MstTest, up to 100 characters.
            AddField("MstTest", "SMSText", "varchar (100)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 125 Then
            ' Step 125: TrnSMS keeps each message with the patient details it was built from, a
            ' status letter, and release and delivery times.
            AddField("TrnSMS", "MobNo", "Varchar(50)")
            AddField("TrnSMS", "SendTo", "Varchar(100)")
            AddField("TrnSMS", "CaseNo", "Int")
            AddField("TrnSMS", "EntDate", "DateTime")
            AddField("TrnSMS", "PatientName", "Varchar(100)")
            AddField("TrnSMS", "Gender", "Varchar(1)")
            AddField("TrnSMS", "Age", "Numeric(6,2)")
            AddField("TrnSMS", "AgeType", "Varchar(1)")
            AddField("TrnSMS", "SMSText", "Memo")
            AddField("TrnSMS", "SMSStatus", "Varchar(1)")
            AddField("TrnSMS", "ReleaseDateTime", "DateTime")
            AddField("TrnSMS", "DeliveryDateTime", "DateTime")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 126 Then
            ' Step 126: a SendSMS Bit on MstTest, with no fill.
            AddField("MstTest", "SendSMS", "Bit")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 127 Then
            ' Step 127: SMS content switches under SMSSetting. DateFormat gets the text 'dd/MM';
            ' the other keys get 0 or 1.
            Set_Setting("SMSSetting", "LabNo", 0, 1, 0, 0, 0)
            Set_Setting("SMSSetting", "Date", 1, 1, 0, 0, 0)
            Set_Setting("SMSSetting", "DateFormat", "dd/MM", 1, 0, 0, 0)
            Set_Setting("SMSSetting", "PatientName", 1, 1, 0, 0, 0)
            Set_Setting("SMSSetting", "Gender", 0, 1, 0, 0, 0)
            Set_Setting("SMSSetting", "Age", 0, 1, 0, 0, 0)
            Set_Setting("SMSSetting", "AgeType", 0, 1, 0, 0, 0)
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 128 Then
            ' Step 128: SMSSize starts at 160.
            Set_Setting("SMSSetting", "SMSSize", 160, 1, 0, 0, 0)
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 129 Then
            ' Step 129: MstInvoice pairs a PatientId with an InvoiceNo; InvoiceNo is set to '0'
            ' where Null.
            AddField("MstInvoice", "PatientId", "Int")
            AddField("MstInvoice", "InvoiceNo", "Int")
            ExecuteNonQuery("Update MstInvoice Set InvoiceNo='0' Where InvoiceNo is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 130 Then
            ' Step 130: a ChkPatient Bit on MstSMS.
            AddField("MstSMS", "ChkPatient", "Bit")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 131 Then
            ' Step 131: PatientHistory IsEnabled is set to "1".
            Set_Setting("PatientHistory", "IsEnabled", "1", 1, 0, 0, 0)
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 132 Then
            ' Step 132: together the four keys give 0 days, 0 hours, 5 minutes and 0 seconds.
            Set_Setting("SMSSetting", "CancelDays", 0, 1, 0, 0, 0)
            Set_Setting("SMSSetting", "CancelHours", 0, 1, 0, 0, 0)
            Set_Setting("SMSSetting", "CancelMinutes", "5", 1, 0, 0, 0)
            Set_Setting("SMSSetting", "CancelSeconds", 0, 1, 0, 0, 0)
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 133 Then
            ' Step 133: requests again columns from steps 123 and 125, then replaces Null SMS
            ' names with empty strings.
            AddField("TrnSMS", "SendTo", "Varchar(100)")
            AddField("MstSMS", "SMSNo1Name", "varchar (100)")
            AddField("MstSMS", "SMSNo2Name", "varchar (100)")
            AddField("MstSMS", "SMSNo3Name", "varchar (100)")
            ExecuteNonQuery("Update MstSMS Set SMSNo1Name='' Where SMSNo1Name is Null")
            ExecuteNonQuery("Update MstSMS Set SMSNo2Name='' Where SMSNo2Name is Null")
            ExecuteNonQuery("Update MstSMS Set SMSNo3Name='' Where SMSNo3Name is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 134 Then
            ' Step 134: together the four keys give 30 days, 0 hours, 0 minutes and 0 seconds.
            Set_Setting("SMSSetting", "DeleteDays", "30", 1, 0, 0, 0)
            Set_Setting("SMSSetting", "DeleteHours", 0, 1, 0, 0, 0)
            Set_Setting("SMSSetting", "DeleteMinutes", 0, 1, 0, 0, 0)
            Set_Setting("SMSSetting", "DeleteSeconds", 0, 1, 0, 0, 0)
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 135 Then
            ' Step 135: ShowPrintDialog IsEnabled is set to "1".
            Set_Setting("ShowPrintDialog", "IsEnabled", "1", 1, 0, 0, 0)
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 136 Then
            ' Step 136: indexes on key and date columns of tables requested by earlier steps. Each
            ' call passes the table, then the same column name twice. TrnUserLog, added at step
            ' 142, gets its index in that step.
            AddIndex("MstCatagory", "CatagoryId", "CatagoryId")
            AddIndex("MstCatagorySub", "CatagoryId", "CatagoryId")
            AddIndex("MstCatagorySub", "Sr", "Sr")
            AddIndex("MstCatagorySet", "CatagorySetId", "CatagorySetId")
            AddIndex("MstCatagorySetSub", "CatagorySetId", "CatagorySetId")
            AddIndex("MstCatagorySetSub", "Sr", "Sr")
            AddIndex("MstCmp", "CdCmp", "CdCmp")
            AddIndex("MstDoctor", "DoctorId", "DoctorId")
            AddIndex("MstHost", "HostNm", "HostNm")
            AddIndex("MstInvoice", "PatientId", "PatientId")
            AddIndex("MstInvoice", "InvoiceNo", "InvoiceNo")
            AddIndex("MstPatient", "PatientId", "PatientId")
            AddIndex("MstPatient", "EntDate", "EntDate")
            AddIndex("MstPatient", "CaseNo", "CaseNo")
            AddIndex("MstPrint", "PatientId", "PatientId")
            AddIndex("MstRegistry", "ReportFormat", "ReportFormat")
            AddIndex("MstRegistry", "Key1", "Key1")
            AddIndex("MstRS232", "RDate", "RDate")
            AddIndex("MstSendMail", "PatientId", "PatientId")
            AddIndex("MstSendMail", "EntDate", "EntDate")
            AddIndex("MstSendMail", "LabNo", "LabNo")
            AddIndex("MstSMS", "AutoNo", "AutoNo")
            AddIndex("MstTest", "TestId", "TestId")
            AddIndex("MstTestGroup", "TestGroupId", "TestGroupId")
            AddIndex("MstTestGroup", "Revision", "Revision")
            AddIndex("MstTestGroupSub", "TestGroupId", "TestGroupId")
            AddIndex("MstTestGroupSub", "Revision", "Revision")
            AddIndex("MstTestGroupSub", "SrNo", "SrNo")
            AddIndex("MstUnit", "UnitId", "UnitId")
            AddIndex("MstUser", "CdUser", "CdUser")
            AddIndex("MstUserRights", "UserId", "UserId")
            AddIndex("MstUserRights", "MenuId", "MenuId")
            AddIndex("TrnSMS", "EntDate", "EntDate")
            AddIndex("TrnSMS", "CaseNo", "CaseNo")
            AddIndex("TrnSMS", "MobNo", "MobNo")
            AddIndex("TrnTest", "PatientId", "PatientId")
            AddIndex("TrnTest", "EntDate", "EntDate")
            AddIndex("TrnTestSub", "PatientId", "PatientId")
            AddIndex("TrnTestSub", "Sr", "Sr")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 137 Then
            ' Step 137: PartSend is added as Byte and set to '0' where Null.
            AddField("TrnSMS", "PartSend", "Byte")
            ExecuteNonQuery("Update TrnSMS Set PartSend='0' Where PartSend is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 138 Then
            ' Step 138: same pattern on TrnTestSub, for BioChemistry.
            AddField("TrnTestSub", "BioChemistry", "Byte")
            ExecuteNonQuery("Update TrnTestSub Set BioChemistry='0' Where BioChemistry is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 139 Then
            ' Step 139: this update has no Where clause, so AutoSearchPort becomes '0' on every
            ' MstSMS row.
            AddField("MstSMS", "AutoSearchPort", "Bit")
            ExecuteNonQuery("Update MstSms Set AutoSearchPort='0'")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 140 Then
            ' Step 140: DoctorId2 is set to '0' on every patient row, since the update has no
            ' Where clause.
            AddField("MstPatient", "DoctorId2", "Int")
            ExecuteNonQuery("Update MstPatient Set DoctorId2='0'")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 141 Then
            ' Step 141: a FullName column on MstUser, with no fill.
            AddField("MstUser", "FullName", "varchar(50)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 142 Then
            ' Step 142: TrnUserLog records entry type, patient, user, a status letter and a time,
            ' indexed on PatientId.
            AddField("TrnUserLog", "EntryType", "varchar(50)")
            AddField("TrnUserLog", "PatientId", "int")
            AddField("TrnUserLog", "UserId", "int")
            AddField("TrnUserLog", "Status", "Varchar(1)")
            AddField("TrnUserLog", "EntryTime", "DateTime")
            AddIndex("TrnUserLog", "PatientId", "PatientId")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 143 Then
            ' Step 143: user and time columns for the P and R pairs on each patient, with no fill.
            AddField("MstPatient", "PUserId", "int")
            AddField("MstPatient", "PEntryTime", "DateTime")
            AddField("MstPatient", "RUserId", "int")
            AddField("MstPatient", "REntryTime", "DateTime")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 144 Then
            ' Step 144: MstBioChemistry repeats the TrnTestSub line columns, with the same SqlData
            ' switch for Result and a BioChemistry Byte.
            AddField("MstBioChemistry", "PatientId", "Long")
            AddField("MstBioChemistry", "Sr", "Int")
            AddField("MstBioChemistry", "CatagoryId", "Int")
            AddField("MstBioChemistry", "TestGroupId", "Int")
            AddField("MstBioChemistry", "Revision", "Int")
            AddField("MstBioChemistry", "TestId", "Long")
            AddField("MstBioChemistry", "UnitName", "varchar (100)")
            AddField("MstBioChemistry", "NormalRange", "Varchar(250)")
            AddField("MstBioChemistry", "LowerRange", "Double")
            AddField("MstBioChemistry", "UpperRange", "Double")
            AddField("MstBioChemistry", "NA", "Varchar(1)")
            If SqlData Then
                AddField("MstBioChemistry", "Result", "Varchar(2000)")
            Else
                AddField("MstBioChemistry", "Result", "Memo")
            End If
            AddField("MstBioChemistry", "BioChemistry", "Byte")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 145 Then
            ' Step 145: Revision on MstCatagorySub, matching the Revision column of the test group
            ' tables.
            AddField("MstCatagorySub", "Revision", "Int")
            i = i + 1
        End If


        '-----------------------------------------------------------------------
        If i = 146 Then
            ' Step 146: BioChemistry becomes 0 on every patient row, since there is no Where
            ' clause.
            AddField("MstPatient", "BioChemistry", "Byte")
            ExecuteNonQuery("Update MstPatient Set BioChemistry=0")
            i = i + 1
        End If


        '-----------------------------------------------------------------------
        If i = 147 Then
            ' Step 147: CatagorySetId becomes 0 on every TrnTestSub row.
            AddField("TrnTestSub", "CatagorySetId", "Int")
            ExecuteNonQuery("Update TrnTestSub Set CatagorySetId=0")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 148 Then
            ' Step 148: TrnCharges keeps charges per patient by set and category. Step 193 adds
            ' the commission columns.
            AddField("TrnCharges", "PatientId", "Int")
            AddField("TrnCharges", "CatagorySetId", "Int")
            AddField("TrnCharges", "CatagoryId", "Int")
            AddField("TrnCharges", "Cost", "Numeric(9,2)")
            AddField("TrnCharges", "LabCharge", "Numeric(9,2)")
            AddField("TrnCharges", "UrgentCharge", "Numeric(9,2)")
            AddField("TrnCharges", "Expenses", "Numeric(9,2)")
            AddField("TrnCharges", "Discount", "Numeric(9,2)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 149 Then
            ' Step 149: an index on patient name.
            AddIndex("MstPatient", "PatientName", "PatientName")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 150 Then
            ' Step 150: a LockRecord letter on MstPatient, with no fill.
            AddField("MstPatient", "LockRecord", "Varchar(1)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 151 Then
            ' Step 151: report definitions. MstReportConfiguration is the header, and
            ' MstReportConfigurationSub lists its fields in Sr order, each with its source table,
            ' alias, type, format, alignment and grouping and totalling options.
            AddField("MstReportConfiguration", "CdReportConfiguration", "Integer")
            AddField("MstReportConfiguration", "ReportType", "Varchar(3)")
            AddField("MstReportConfiguration", "DetailSummary", "Varchar(3)")
            AddField("MstReportConfiguration", "Sr", "Integer")
            AddField("MstReportConfiguration", "ReportName", "Varchar(250)")
            AddField("MstReportConfiguration", "ReportTitle", "Varchar(250)")

            AddField("MstReportConfigurationSub", "CdReportConfiguration", "Integer")
            AddField("MstReportConfigurationSub", "Sr", "Integer")
            AddField("MstReportConfigurationSub", "TableName", "Varchar(25)")
            AddField("MstReportConfigurationSub", "TableShortName", "Varchar(5)")
            AddField("MstReportConfigurationSub", "FieldName", "Varchar(25)")
            AddField("MstReportConfigurationSub", "AsFieldName", "Varchar(25)")
            AddField("MstReportConfigurationSub", "Description", "Varchar(100)")
            AddField("MstReportConfigurationSub", "DataType", "Varchar(10)")
            AddField("MstReportConfigurationSub", "Length", "Numeric(9,2)")
            AddField("MstReportConfigurationSub", "Deci", "Integer")
            AddField("MstReportConfigurationSub", "Format", "Varchar(25)")
            AddField("MstReportConfigurationSub", "Alignment", "Varchar(10)")
            AddField("MstReportConfigurationSub", "GroupOrder", "Integer")
            AddField("MstReportConfigurationSub", "GroupTotal", "Varchar(10)")
            AddField("MstReportConfigurationSub", "LastTotal", "Varchar(10)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 152 Then
            ' Step 152: a Repeat letter on report fields.
            AddField("MstReportConfigurationSub", "Repeat", "Varchar(1)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 153 Then
            ' Step 153: a GroupBreak letter on report fields.
            AddField("MstReportConfigurationSub", "GroupBreak", "Varchar(1)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 154 Then
            ' Step 154: requests again DetailSummary from step 151.
            AddField("MstReportConfiguration", "DetailSummary", "Varchar(3)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 155 Then
            ' Step 155: requests again two columns from step 151.
            AddField("MstReportConfigurationSub", "TableShortName", "Varchar(5)")
            AddField("MstReportConfigurationSub", "AsFieldName", "Varchar(25)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 156 Then
            ' Step 156: a Visible letter on report fields.
            AddField("MstReportConfigurationSub", "Visible", "Varchar(1)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 157 Then
            ' Step 157: Enable is added and set to 'Y' where Null, then seven page-layout columns
            ' are added.
            AddField("MstReportConfiguration", "Enable", "Varchar(1)")
            sql = "Update MstReportConfiguration Set Enable = 'Y' Where Enable is Null"
            ExecuteNonQuery(sql)
            AddField("MstReportConfiguration", "PaperSize", "Varchar(25)")
            AddField("MstReportConfiguration", "MLeft", "Numeric(9,2)")
            AddField("MstReportConfiguration", "MRight", "Numeric(9,2)")
            AddField("MstReportConfiguration", "MTop", "Numeric(9,2)")
            AddField("MstReportConfiguration", "MBottom", "Numeric(9,2)")
            AddField("MstReportConfiguration", "Width", "Numeric(9,2)")
            AddField("MstReportConfiguration", "Height", "Numeric(9,2)")
            AddField("MstReportConfiguration", "Orientation", "Varchar(1)")

            ' Only rows whose PaperSize is still Null are touched, and all eight values go in one
            ' statement: Letter, 8.5 by 11, margins of 0.14, orientation 'P'.
            sql = "Update MstReportConfiguration Set PaperSize = 'Letter',MLeft=0.14,MRight=0.14,MTop=0.14,MBottom=0.14,Width=8.5,Height=11,Orientation='P' Where PaperSize is Null"
            ExecuteNonQuery(sql)
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 158 Then
            ' Step 158: MstReportConfigurationGroup has the same columns as
            ' MstReportConfigurationSub after steps 151 to 156, including Repeat, GroupBreak and
            ' Visible.
            AddField("MstReportConfigurationGroup", "CdReportConfiguration", "Integer")
            AddField("MstReportConfigurationGroup", "Sr", "Integer")
            AddField("MstReportConfigurationGroup", "TableName", "Varchar(25)")
            AddField("MstReportConfigurationGroup", "TableShortName", "Varchar(5)")
            AddField("MstReportConfigurationGroup", "FieldName", "Varchar(25)")
            AddField("MstReportConfigurationGroup", "AsFieldName", "Varchar(25)")
            AddField("MstReportConfigurationGroup", "Description", "Varchar(100)")
            AddField("MstReportConfigurationGroup", "DataType", "Varchar(10)")
            AddField("MstReportConfigurationGroup", "Length", "Numeric(9,2)")
            AddField("MstReportConfigurationGroup", "Deci", "Integer")
            AddField("MstReportConfigurationGroup", "Format", "Varchar(25)")
            AddField("MstReportConfigurationGroup", "Alignment", "Varchar(10)")
            AddField("MstReportConfigurationGroup", "GroupOrder", "Integer")
            AddField("MstReportConfigurationGroup", "GroupTotal", "Varchar(10)")
            AddField("MstReportConfigurationGroup", "LastTotal", "Varchar(10)")
            AddField("MstReportConfigurationGroup", "Repeat", "Varchar(1)")
            AddField("MstReportConfigurationGroup", "GroupBreak", "Varchar(1)")
            AddField("MstReportConfigurationGroup", "Visible", "Varchar(1)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 159 Then
            ' Step 159: a Temp letter column on both report tables.
            AddField("MstReportConfigurationSub", "Temp", "Varchar(1)")
            AddField("MstReportConfigurationGroup", "Temp", "Varchar(1)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 160 Then
            ' Step 160: font settings plus P1, P2, S1 and S2 header and footer descriptions on the
            ' group table.
            AddField("MstReportConfigurationGroup", "FName", "Varchar(50)")
            AddField("MstReportConfigurationGroup", "FSize", "Varchar(10)")
            AddField("MstReportConfigurationGroup", "FStyle", "Varchar(25)")
            AddField("MstReportConfigurationGroup", "FUnderLine", "Varchar(1)")
            AddField("MstReportConfigurationGroup", "FItalic", "Varchar(1)")
            AddField("MstReportConfigurationGroup", "FColor", "Varchar(10)")
            AddField("MstReportConfigurationGroup", "P1HeaderDescription", "Varchar(100)")
            AddField("MstReportConfigurationGroup", "P2HeaderDescription", "Varchar(100)")
            AddField("MstReportConfigurationGroup", "S1HeaderDescription", "Varchar(100)")
            AddField("MstReportConfigurationGroup", "S2HeaderDescription", "Varchar(100)")
            AddField("MstReportConfigurationGroup", "P1FooterDescription", "Varchar(100)")
            AddField("MstReportConfigurationGroup", "P2FooterDescription", "Varchar(100)")
            AddField("MstReportConfigurationGroup", "S1FooterDescription", "Varchar(100)")
            AddField("MstReportConfigurationGroup", "S2FooterDescription", "Varchar(100)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 161 Then
            ' Step 161: fills Nulls with defaults, for example FSize '8.75' and 'N' for the style
            ' flags. Only the P1 and S1 descriptions are filled; P2 and S2 stay as they are.
            ExecuteNonQuery("Update MstReportConfigurationGroup Set FName='' Where FName is Null")
            ExecuteNonQuery("Update MstReportConfigurationGroup Set FSize='8.75' Where FSize is Null")
            ExecuteNonQuery("Update MstReportConfigurationGroup Set FStyle='N' Where FStyle is Null")
            ExecuteNonQuery("Update MstReportConfigurationGroup Set FUnderLine='N' Where FUnderLine is Null")
            ExecuteNonQuery("Update MstReportConfigurationGroup Set FItalic='N' Where FItalic is Null")
            ExecuteNonQuery("Update MstReportConfigurationGroup Set FColor='' Where FColor is Null")
            ExecuteNonQuery("Update MstReportConfigurationGroup Set P1HeaderDescription='' Where P1HeaderDescription is Null")
            ExecuteNonQuery("Update MstReportConfigurationGroup Set S1HeaderDescription='' Where S1HeaderDescription is Null")
            ExecuteNonQuery("Update MstReportConfigurationGroup Set P1FooterDescription='' Where P1FooterDescription is Null")
            ExecuteNonQuery("Update MstReportConfigurationGroup Set S1FooterDescription='' Where S1FooterDescription is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 162 Then
            ' Step 162: both columns were first requested in the base block; step 163 fills them.
            AddField("MstPatient", "ServiceChargePer", "Numeric(9,2)")
            AddField("MstPatient", "ServiceCharge", "Numeric(9,2)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 163 Then
            ' Step 163: both service-charge columns become 0 where Null.
            ExecuteNonQuery("Update MstPatient Set ServiceChargePer=0 Where ServiceChargePer is Null")
            ExecuteNonQuery("Update MstPatient Set ServiceCharge=0 Where ServiceCharge is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 164 Then
            ' Step 164: ContactPerson on MstCmp; step 165 requests it again.
            AddField("MstCmp", "ContactPerson", "Varchar(100)")
            i = i + 1
        End If
        '-----------------------------------------------------------------------
        If i = 165 Then
            ' Step 165: the same request as step 164.
            AddField("MstCmp", "ContactPerson", "Varchar(100)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 166 Then
            ' Step 166: NoCommission is added and set to 0 where Null.
            AddField("MstDoctor", "NoCommission", "Numeric(9,2)")
            ExecuteNonQuery("Update MstDoctor Set NoCommission=0 Where NoCommission is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 167 Then
            ' Step 167: NoNegativeCommission IsEnabled is set to 1.
            Set_Setting("NoNegativeCommission", "IsEnabled", 1, 1, 0, 0, 0)
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 168 Then
            ' Step 168: ShortName was created as varchar(15) in the base block; this direct Alter
            ' Table widens it to 50.
            ExecuteNonQuery("Alter Table MstCmp Alter Column ShortName Varchar(50)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 169 Then
            ' Step 169: both print flags are added and set to '0' where Null.
            AddField("MstCatagory", "NoPrintUnit", "Bit")
            AddField("MstCatagory", "NoPrintNormalRange", "Bit")
            ExecuteNonQuery("Update MstCatagory Set NoPrintUnit='0' Where NoPrintUnit is Null")
            ExecuteNonQuery("Update MstCatagory Set NoPrintNormalRange='0' Where NoPrintNormalRange is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 170 Then
            ' Step 170: MstProfileNote holds named notes. The DoctorSortOrder value is stored as
            ' the text 'Alphabatic', exactly as written.
            AddField("MstProfileNote", "ProfileNoteId", "Int")
            AddField("MstProfileNote", "ProfileNoteName", "varchar (100)")
            AddField("MstProfileNote", "ProfileNoteDesc", "Memo")
            Set_Setting("Application", "DoctorSortOrder", "Alphabatic", 1, 0, 0, 0)
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 171 Then
            ' Step 171 adds ProfileNoteId; step 173 fills it with 0.
            AddField("MstCatagory", "ProfileNoteId", "Int")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 172 Then
            ' Step 172: GoToNext is added and set to 0 where Null.
            AddField("MstTest", "GoToNext", "Int")
            ExecuteNonQuery("Update MstTest Set GoToNext=0 Where GoToNext is Null")
            i = i + 1
        End If


        '-----------------------------------------------------------------------
        If i = 173 Then
            ' Step 173: fills the ProfileNoteId column added at step 171.
            ExecuteNonQuery("Update MstCatagory Set ProfileNoteId=0 Where ProfileNoteId is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 174 Then
            ' Step 174: Image uses OleObject, the Access type for binary data.
            AddField("MstRegistry", "Image", "OleObject")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 175 Then
            ' Step 175: ResultSMSText on MstTest, up to 100 characters.
            AddField("MstTest", "ResultSMSText", "varchar (100)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 176 Then
            ' Step 176: MstStaffExpenses keeps an amount and remarks per MonthName, which is a
            ' DateTime.
            AddField("MstStaffExpenses", "MonthName", "DateTime")
            AddField("MstStaffExpenses", "Expenses", "Numeric(9,2)")
            AddField("MstStaffExpenses", "Remarks", "Varchar(255)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 177 Then
            ' Step 177: HSNCode and GST columns on MstItem.
            AddField("MstItem", "HSNCode", "Varchar(25)")
            AddField("MstItem", "GST", "Numeric(9,2)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 178 Then
            ' Step 178: requests again LowerLimit from step 91.
            AddField("MstItem", "LowerLimit", "Numeric(9,2)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 179 Then
            ' Step 179: gives the Application rows for Type and Ldt a fixed Host text. Section is
            ' written in brackets in the SQL.
            ExecuteNonQuery("Update MstRegistry set Host ='-\NoHost/-' Where [Section]='Application' and Key1='Type'")
            ExecuteNonQuery("Update MstRegistry set Host ='-\NoHost/-' Where [Section]='Application' and Key1='Ldt'")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 180 Then
            ' Step 180: the new flag is set to '0' where Null on every category set.
            AddField("MstCatagorySet", "PrintProfileSetNameInBIll", "Bit")
            ExecuteNonQuery("Update MstCatagorySet Set PrintProfileSetNameInBill='0' Where PrintProfileSetNameInBill is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 181 Then
            ' Step 181: BioChemistry is added to categories and set to '0' where Null. The join
            ' below then marks chosen categories '1'.
            AddField("MstCatagory", "BioChemistry", "Bit")
            ExecuteNonQuery("Update MstCatagory Set BioChemistry='0' Where BioChemistry is Null")
            ' A category gets '1' when it belongs to a set whose name begins with one of three
            ' prefixes. Example: a set named 'BIO-CHEM PANEL' matches LEFT(name,8)='BIO-CHEM', so
            ' each of its categories is marked. Sub rows with no matching set have a Null name and
            ' fail every test.
            sql = "UPDATE (MstCatagorySetSub A Left Outer Join MstCatagorySet B On A.CatagorySetId=B.CatagorySetId) inner Join MstCatagory C On A.CatagoryId=C.CatagoryId  SET C.Biochemistry='1' Where (LEFT(B.CatagorySetName,8)='BIO-CHEM' or LEFT(B.CatagorySetName,7)='BIOCHEM' or  LEFT(B.CatagorySetName,10)='BIO - CHEM')"
            ExecuteNonQuery(sql)
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 182 Then
            ' Step 182: MstCollectionman holds an id, a name and remarks.
            AddField("MstCollectionman", "CollectionmanId", "Int")
            AddField("MstCollectionman", "CollectionmanName", "varchar (100)")
            AddField("MstCollectionman", "Remarks", "Varchar(255)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 183 Then
            ' Step 183: CollectionmanId is added to patients and set to 0 where Null.
            AddField("MstPatient", "CollectionmanId", "Int")
            ExecuteNonQuery("Update MstPatient Set CollectionmanId=0 Where CollectionmanId is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 184 Then
            ' Step 184: widens the table, field and alias name columns of both report field tables
            ' to varchar(50); step 151 and step 158 created them at 25.
            ExecuteNonQuery("Alter Table MstReportConfigurationSub Alter Column TableName Varchar(50)")
            ExecuteNonQuery("Alter Table MstReportConfigurationSub Alter Column FieldName Varchar(50)")
            ExecuteNonQuery("Alter Table MstReportConfigurationSub Alter Column AsFieldName Varchar(50)")
            ExecuteNonQuery("Alter Table MstReportConfigurationGroup Alter Column TableName Varchar(50)")
            ExecuteNonQuery("Alter Table MstReportConfigurationGroup Alter Column FieldName Varchar(50)")
            ExecuteNonQuery("Alter Table MstReportConfigurationGroup Alter Column AsFieldName Varchar(50)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 185 Then
            ' Step 185: SoftwareType is set to 'Laboratory' where Null.
            AddField("MstCmp", "SoftwareType", "Varchar(25)")
            ExecuteNonQuery("Update MstCmp Set SoftwareType='Laboratory' Where SoftwareType is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 186 Then
            ' Step 186: Sr on MstTax is Varchar(2), filled with '' where Null.
            AddField("MstTax", "Sr", "Varchar(2)")
            ExecuteNonQuery("Update MstTax Set Sr='' Where Sr is Null")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 187 Then
            ' Step 187: reads the Application Ldt setting, with "" as the value passed in the
            ' third position. An empty result skips the write.
            Temp = Get_Setting("Application", "Ldt", "", 1, 0, 0, 0, 0)
            If Temp <> "" Then
                ' Elrania_crypt receives the Ldt text and 32, and its result is saved under
                ' Application CNP. The Ldt row itself is not changed here.
                Set_Setting("Application", "CNP", Elrania_crypt(Temp, 32), 1, 0, 0, 0)
            End If
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 188 Then
            ' Step 188: four company flags are added, then set on every MstCMP row, since there is
            ' no Where clause: 'Y' for the three letters and 1 for MultiPC.
            AddField("MstCMP", "IsSMS", "Varchar(1)")
            AddField("MstCMP", "IsEmail", "Varchar(1)")
            AddField("MstCMP", "IsInterface", "Varchar(1)")
            AddField("MstCMP", "MultiPC", "Byte")
            ExecuteNonQuery("Update MstCMP Set IsSMS='Y',IsEmail='Y',IsInterface='Y',MultiPC=1")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 189 Then
            ' Step 189: per-doctor, per-category commission rows with a percent and an amount.
            AddField("MstReferenceCommission", "DoctorId", "Int")
            AddField("MstReferenceCommission", "CatagoryId", "Int")
            AddField("MstReferenceCommission", "CommissionPercent", "Numeric(9,2)")
            AddField("MstReferenceCommission", "CommissionAmount", "Numeric(9,2)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 190 Then
            ' Step 190: adds the category charge columns to the same table.
            AddField("MstReferenceCommission", "Cost", "Numeric(9,2)")
            AddField("MstReferenceCommission", "LabCharge", "Numeric(9,2)")
            AddField("MstReferenceCommission", "UrgentCharge", "Numeric(9,2)")
            AddField("MstReferenceCommission", "Expenses", "Numeric(9,2)")
            AddField("MstReferenceCommission", "Commission", "Numeric(9,2)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 191 Then
            ' Step 191: requests again every column from steps 189 and 190 and adds Discount,
            ' which is the only new one.
            AddField("MstReferenceCommission", "DoctorId", "Int")
            AddField("MstReferenceCommission", "CatagoryId", "Int")
            AddField("MstReferenceCommission", "CommissionPercent", "Numeric(9,2)")
            AddField("MstReferenceCommission", "CommissionAmount", "Numeric(9,2)")
            AddField("MstReferenceCommission", "Cost", "Numeric(9,2)")
            AddField("MstReferenceCommission", "LabCharge", "Numeric(9,2)")
            AddField("MstReferenceCommission", "UrgentCharge", "Numeric(9,2)")
            AddField("MstReferenceCommission", "Expenses", "Numeric(9,2)")
            AddField("MstReferenceCommission", "Discount", "Numeric(9,2)")
            AddField("MstReferenceCommission", "Commission", "Numeric(9,2)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 192 Then
            ' Step 192: a Temp Bit on MstCatagory.
            AddField("MstCatagory", "Temp", "Bit")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 193 Then
            ' Step 193: commission percent and amount on TrnCharges.
            AddField("TrnCharges", "CommissionPercent", "Numeric(9,2)")
            AddField("TrnCharges", "CommissionAmount", "Numeric(9,2)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 194 Then
            ' Step 194 adds Months and Days; step 195 fills them.
            AddField("MstPatient", "Months", "Numeric(6,2)")
            AddField("MstPatient", "Days", "Numeric(6,2)")
            i = i + 1
        End If

        '-----------------------------------------------------------------------
        If i = 195 Then
            ' Step 195: Months and Days become 0 where Null. This is the last block, and it leaves
            ' i at 196.
            ExecuteNonQuery("Update MstPatient Set Months=0 Where Months is Null")
            ExecuteNonQuery("Update MstPatient Set Days=0 Where Days is Null")
            i = i + 1
        End If

' Reached twice: first from the jump near the top, before any step, and then by falling through
' after step 195.
Database:
        ' 196 is the target level, one past the last block. A new step goes just above this label
        ' as a block testing i = 196, and this number must rise to 197; otherwise databases
        ' already at 196 exit at CheckProcedure and never run it.
        i = 196
        ' On the first arrival FirstTime is cleared and control goes back to the steps; on the
        ' second arrival it is False and the method carries on.
        If FirstTime Then
            FirstTime = False
            GoTo CheckProcedure
        End If

        ' Compares the starting level with the target. For a start at 150, MstVersion gets 196.
        ' Update changes only existing rows, so the level is stored only where MstVersion holds a
        ' row. The level is written once, here, so a run that stops part way keeps the old level
        ' and the next start repeats every step from it.
        If AppVersion < i Then
            ExecuteNonQuery("Update MstVersion Set AppVersion=" & i)
            ' SendCustomerDetail is set only when the stored level was below the target, that is,
            ' when steps ran.
            SendCustomerDetail = True
        End If

        ' Hides the label shown at CheckProcedure. On the early exit it was never shown.
        frmLogin.lblStructure.Visible = False
    End Sub

End Module
