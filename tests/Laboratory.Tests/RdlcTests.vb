Imports System.Reflection
Imports System.Xml.Linq
Imports Laboratory

''' <summary>
''' RDLC reports generated from a configuration, the collection and commission reports and
''' change charges.
''' </summary>
Public Class RdlcTests

    ''' <summary>The 10th of last month: inside the range the commission and RDLC reports open with.</summary>
    Private Shared ReadOnly LastMonth As String = "#" & Format(DateSerial(Year(Date.Today), Month(Date.Today) - 1, 10), "yyyy/MM/dd") & "#"
    Private Shared ReadOnly Today As String = "#" & Format(Date.Today, "yyyy/MM/dd") & "#"
    Private Shared ReadOnly EarlierDay As Date = DateSerial(Year(Date.Today), Month(Date.Today) - 2, 10)

    ''' <summary>
    ''' References Asha Mehta (doctor, 10 %) and City Clinic (5 %, no commission from a 10 %
    ''' discount), and patients shaped the way Patient Entry writes them: four of Asha Mehta's and
    ''' two of City Clinic's last month, two today and one the month before.
    ''' </summary>
    Private Shared Function Start() As mdiParent1
        Dim Main As mdiParent1 = SignedIn()
        ExecuteNonQuery("Insert Into MstDoctor (DoctorId,DoctorName,ReferenceType,Degree,Commission,NoCommission,IsActive) Values (11,'Asha Mehta','D','MD',10,0,True)")
        ExecuteNonQuery("Insert Into MstDoctor (DoctorId,DoctorName,ReferenceType,Degree,Commission,NoCommission,IsActive) Values (12,'City Clinic','R','',5,10,True)")
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,Cost) Values (1,'CBC','Complete Blood Count',500)")
        ExecuteNonQuery("Insert Into MstCatagory (CatagoryId,CatagoryName,PrintingName,Cost) Values (2,'Sugar','Blood Sugar',100)")
        ' Id, date, lab no., name, reference, cost, discount, payable, paid, expenses, profiles
        Patient(1, LastMonth, 1, "Ravi Kumar", 11, 1000, 0, 1000, 600, 300, 1)
        Patient(2, LastMonth, 2, "Sita Devi", 11, 125, 0, 125, 125, 0, 1)
        Patient(3, LastMonth, 3, "Kiran Shah", 11, 200, 0, 200, 200, 300, 1)
        Patient(4, LastMonth, 4, "Nisha Rao", 11, 500, 50, 450, 450, 0, 1)
        Patient(5, LastMonth, 5, "Mohan Lal", 12, 1000, 150, 850, 850, 0, 1)
        Patient(6, LastMonth, 6, "Geeta Bai", 12, 400, 0, 400, 400, 0, 1)
        Patient(7, Today, 1, "Asha Rao", 11, 500, 0, 500, 200, 0, 1)
        Patient(8, Today, 2, "Vijay Singh", 12, 600, 0, 600, 600, 0, 2)
        Patient(9, "#" & Format(EarlierDay, "yyyy/MM/dd") & "#", 1, "Old Visit", 11, 100, 0, 100, 100, 0, 1)
        Return Main
    End Function

    Private Shared Sub Patient(ByVal Id As Integer, ByVal EntDate As String, ByVal CaseNo As Integer, ByVal Name As String, ByVal DoctorId As Integer, ByVal Cost As Integer, ByVal Discount As Integer, ByVal Payable As Integer, ByVal Advance As Integer, ByVal Expenses As Integer, ByVal Profiles As Integer)
        ExecuteNonQuery("Insert Into MstPatient (PatientId,EntDate,PatientType,CaseNo,InvoiceNo,PatientName,Age,AgeType,Gender,DoctorId,DoctorId2,Cost,DiscPer,Discount,PayableAmount,DoctorCharge,Advance,DueAmount,Expenses,PUserId,RUserId) Values (" &
                        Id & "," & EntDate & ",'O'," & CaseNo & ",0,'" & Name & "',30,'Y','M'," & DoctorId & ",0," & Cost & "," & (Discount * 100 \ Cost) & "," & Discount & "," & Payable & "," & Payable & "," & Advance & "," & (Payable - Advance) & "," & Expenses & ",10001,10001)")
        ExecuteNonQuery("Insert Into TrnTest (PatientId) Values (" & Id & ")")
        For c As Integer = 1 To Profiles
            ExecuteNonQuery("Insert Into TrnTestSub (PatientId,Sr,CatagoryId,TestGroupId,Revision,TestId,Result,CatagorySetId) Values (" & Id & "," & (2 * c - 1) & "," & c & ",0,0,0,'',0)")
            ExecuteNonQuery("Insert Into TrnTestSub (PatientId,Sr,CatagoryId,TestGroupId,Revision,TestId,Result,CatagorySetId) Values (" & Id & "," & (2 * c) & "," & c & "," & c & ",0," & (10 + c) & ",'5',0)")
            ExecuteNonQuery("Insert Into TrnCharges (PatientId,CatagorySetId,CatagoryId,Cost) Values (" & Id & ",0," & c & "," & IIf(c = 1, 500, 100) & ")")
        Next
    End Sub

    ''' <summary>Lets the forms' Shown and other posted events run.</summary>
    Private Shared Sub Pump(Optional ByVal Ms As Integer = 300)
        Dim Until As Date = Now.AddMilliseconds(Ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < Until
    End Sub

    ''' <summary>Calls a form's event handler with the event args, as the event would.</summary>
    Private Shared Sub Raise(ByVal Target As Object, ByVal Handler As String, ByVal ParamArray Args() As Object)
        Target.GetType().GetMethod(Handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Target, Args)
    End Sub

    ''' <summary>A control of the form by its name (some are private to the form).</summary>
    Private Shared Function Ctl(Of T As Control)(ByVal Form As Form, ByVal Name As String) As T
        Return CType(Form.Controls.Find(Name, True).Single(), T)
    End Function

    ''' <summary>The grid's rows as name → value of one column, keyed by the patient's name.</summary>
    Private Shared Function Column(ByVal Grid As DataGridView, ByVal Name As String) As Dictionary(Of String, String)
        Return Grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToDictionary(Function(r) CStr(r.Cells("PatientName").Value), Function(r) Convert.ToString(r.Cells(Name).Value))
    End Function

    ''' <summary>
    ''' Report > Reports > Collection Report: adds a report named Monthly Collection with the patient
    ''' fields given, as the user picks them (Enter on the field list), and returns the window.
    ''' </summary>
    Private Shared Function Configure(ByVal Main As mdiParent1, ByVal ParamArray Fields() As String) As frmReportConfiguration
        Main.CollectionReportToolStripMenuItem2.PerformClick()
        Pump()
        Dim Config As frmReportConfiguration = Application.OpenForms.OfType(Of frmReportConfiguration).Single()
        Config.btnAddView.PerformClick()
        For Each Text As String In {"Monthly Collection", "Collection Statement"}
            Config.txtTitle.Text = Text
            Raise(Config, "txtTitle_KeyPress", Config.txtTitle, New KeyPressEventArgs(Chr(13)))
        Next
        For Each Field As String In Fields
            PickField(Config, Field)
            Raise(Config, "dgvPatient_KeyDown", Config.dgvPatient, New KeyEventArgs(Keys.Enter))
        Next
        Return Config
    End Function

    Private Shared Sub PickField(ByVal Config As frmReportConfiguration, ByVal Field As String)
        Config.dgvPatient.CurrentCell = Config.dgvPatient.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("PFieldName").Value) = Field).Cells("PFieldName")
    End Sub

    ''' <summary>Saves the configuration, shows it, and returns the viewer it is shown in.</summary>
    Private Shared Function SaveAndShow(ByVal Config As frmReportConfiguration) As Microsoft.Reporting.WinForms.ReportViewer
        Ctl(Of Button)(Config, "btnSave").PerformClick()
        Assert.Contains("Report Format Saved Successfully ...", Messages)
        Ctl(Of Button)(Config, "btnShow").PerformClick()
        Pump()
        Return Forms.frmRDLC.rv
    End Function

    <Fact>
    Public Sub RdlcGeneratedFromAConfigurationHoldsItsFields()
        Dim Main As mdiParent1 = Start()
        Dim Config As frmReportConfiguration = Configure(Main, "EntDate", "PatientName", "DoctorName", "PayableAmount")
        Dim Viewer As Microsoft.Reporting.WinForms.ReportViewer = SaveAndShow(Config)
        Dim Id As Integer = Config.dgvTitle.CurrentRow.Cells("CdReportConfiguration").Value
        Assert.Equal("Monthly Collection", ExecuteScalar("Select ReportName From MstReportConfiguration Where CdReportConfiguration=" & Id & " And ReportType='CLR'"))
        Dim Rdlc As XDocument = XDocument.Load(Viewer.LocalReport.ReportPath.Replace("\", "/"))
        Dim Ns As XNamespace = Rdlc.Root.Name.Namespace
        Assert.Equal({"MPat1PatientId00", "MPat1EntDate10101", "MPat1PatientName10201", "MDoc1DoctorName10301", "MPat1PayableAmount10401"},
                     Rdlc.Descendants(Ns + "Field").Select(Function(f) f.Attribute("Name").Value).ToArray())
        Dim Headers As String() = Rdlc.Descendants(Ns + "Header").Descendants(Ns + "Value").Select(Function(v) v.Value).ToArray()
        Assert.Equal({"PatientId", "Patient Date", "Patient's Name", "Doctor's Name", "Payable Amount"}, Headers)
        ' The viewer is handed last month's patients under the data set name the file declares.
        Dim Data As DataTable = Viewer.LocalReport.DataSources.Single().Value
        Assert.Equal(Rdlc.Descendants(Ns + "DataSet").Single().Attribute("Name").Value, Viewer.LocalReport.DataSources.Single().Name)
        Assert.Equal({"Ravi Kumar|Asha Mehta|1000", "Sita Devi|Asha Mehta|125", "Kiran Shah|Asha Mehta|200", "Nisha Rao|Asha Mehta|450", "Mohan Lal|City Clinic|850", "Geeta Bai|City Clinic|400"},
                     Data.Rows.Cast(Of DataRow).Select(Function(r) r("MPat1PatientName10201") & "|" & r("MDoc1DoctorName10301") & "|" & r("MPat1PayableAmount10401")).ToArray())
        LogOff()
    End Sub

    <Fact>
    Public Sub RdlcForOneReferenceWithoutItsColumn()
        Dim Main As mdiParent1 = Start()
        Dim Config As frmReportConfiguration = Configure(Main, "EntDate", "PatientName", "PayableAmount")
        ' The reference chosen picks its patients though the report has no reference column.
        Config.grdDoctorName.TextBox1.Text = "City Clinic"
        Dim Data As DataTable = SaveAndShow(Config).LocalReport.DataSources.Single().Value
        Assert.Equal({"Mohan Lal|850", "Geeta Bai|400"},
                     Data.Rows.Cast(Of DataRow).Select(Function(r) r("MPat1PatientName10201") & "|" & r("MPat1PayableAmount10301")).ToArray())
        LogOff()
    End Sub

    <Fact>
    Public Sub ReportExportedAsScriptKeepsItsTextWhole()
        Dim Main As mdiParent1 = Start()
        Dim Config As frmReportConfiguration = Configure(Main, "PatientName", "PayableAmount")
        Config.dgvTitle.CurrentRow.Cells("ReportTitle").Value = "Collection ""Daily"""
        Ctl(Of Button)(Config, "btnSave").PerformClick()
        Dim Id As Integer = Config.dgvTitle.CurrentRow.Cells("CdReportConfiguration").Value
        Config.ExportReport.PerformClick()
        ' The script holds each row as Sql="Insert ...", so the title's quotes come out doubled.
        Dim Script As String = IO.File.ReadAllText(Application.StartupPath & "/Reports/Export/CLRDTL" & Id & ".acs")
        Assert.Contains(",'Monthly Collection','Collection """"Daily""""','Y',", Script)
        LogOff()
    End Sub

    <Fact>
    Public Sub RdlcGroupsAndTotalsAsConfigured()
        Dim Main As mdiParent1 = Start()
        Dim Config As frmReportConfiguration = Configure(Main, "PatientName", "PayableAmount")
        ' Group total and last total on the amount, chosen in the list put over each cell.
        Dim Amount As DataGridViewRow = Config.dgvReport.Rows(1)
        Dim Editor As ComboBox = Ctl(Of ComboBox)(Config, "cmbReport")
        For Each Total As String In {"RGroupTotal", "RLastTotal"}
            Config.dgvReport.CurrentCell = Amount.Cells(Total)
            Assert.True(Editor.Visible)
            Editor.SelectedItem = "Sum"
            Raise(Config, "cmbReport_Leave", Editor, EventArgs.Empty)
        Next
        ' Grouped by the reference, its heading prefixed with "Reference : ".
        Ctl(Of Button)(Config, "btnGroup").PerformClick()
        PickField(Config, "DoctorName")
        Raise(Config, "dgvPatient_MouseDoubleClick", Config.dgvPatient, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Config.dgvGroup.CurrentCell = Config.dgvGroup.Rows(0).Cells("GP1HeaderDescription")
        Dim Heading As TextBox = Ctl(Of TextBox)(Config, "txtGroup")
        Heading.Text = "Reference : "
        Raise(Config, "txtGroup_Leave", Heading, EventArgs.Empty)
        Dim Rdlc As XDocument = XDocument.Load(SaveAndShow(Config).LocalReport.ReportPath.Replace("\", "/"))
        Dim Ns As XNamespace = Rdlc.Root.Name.Namespace
        Dim Group As XElement = Rdlc.Descendants(Ns + "TableGroup").Single()
        Assert.Equal("=Fields!MDoc1DoctorName00100.Value", Group.Descendants(Ns + "GroupExpression").Single().Value)
        Assert.Equal("=""Reference : "" + Fields!MDoc1DoctorName00100.Value + """"", Group.Element(Ns + "Header").Descendants(Ns + "Value").Single().Value)
        Dim Totals = Function(Part As XElement) Part.Descendants(Ns + "Value").Select(Function(v) v.Value).Where(Function(v) v <> "").ToArray()
        Assert.Equal({"=Sum(Fields!MPat1PayableAmount10201.Value)"}, Totals(Group.Element(Ns + "Footer")))
        Assert.Equal({"=Sum(Fields!MPat1PayableAmount10201.Value)"}, Totals(Rdlc.Descendants(Ns + "Table").Single().Element(Ns + "Footer")))
        LogOff()
    End Sub

    <Fact>
    Public Sub FailedResaveKeepsTheSavedReport()
        Dim Main As mdiParent1 = Start()
        Dim Config As frmReportConfiguration = Configure(Main, "PatientName", "PayableAmount")
        Ctl(Of Button)(Config, "btnSave").PerformClick()
        Dim Id As Integer = Config.dgvTitle.CurrentRow.Cells("CdReportConfiguration").Value
        Dim Saved As Integer = ExecuteScalar("Select Count(*) From MstReportConfigurationSub Where CdReportConfiguration=" & Id)
        ' Edited again, the second field now without a group order (as a stored row without one
        ' loads), so its insert fails and the save stops there.
        Config.dgvTitle.CurrentCell = Config.dgvTitle.CurrentRow.Cells("EditReport")
        Raise(Config, "dgvTitle_MouseDoubleClick", Config.dgvTitle, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Config.dgvReport.Rows(1).Cells("RGroup").Value = DBNull.Value
        Assert.ThrowsAny(Of Exception)(Sub() Ctl(Of Button)(Config, "btnSave").PerformClick())
        ' The report as saved before is still whole.
        Assert.Equal("Monthly Collection", ExecuteScalar("Select ReportName From MstReportConfiguration Where CdReportConfiguration=" & Id))
        Assert.Equal(Saved, CInt(ExecuteScalar("Select Count(*) From MstReportConfigurationSub Where CdReportConfiguration=" & Id)))
        LogOff()
    End Sub

    <Fact>
    Public Sub ViewerSetupFailureIsShown()
        SignedIn()
        ' A parameter list without its P/T column cannot be read.
        Dim Parms As New DataTable
        Parms.Columns.Add("Name")
        Parms.Rows.Add("Title")
        Forms.frmRDLC.Show_Form(New DataSet, Parms, "DS", "Results", "", "Results.rdlc")
        Assert.Single(Messages, Function(m) m.Contains("parm_PorT"))
        LogOff()
    End Sub

    ''' <summary>
    ''' As Configure, for a summary report named Title whose last field is counted: Format "Count"
    ''' typed over that field's cell.
    ''' </summary>
    Private Shared Function ConfigureCount(ByVal Main As mdiParent1, ByVal Title As String, ByVal ParamArray Fields() As String) As frmReportConfiguration
        Main.CollectionReportToolStripMenuItem2.PerformClick()
        Pump()
        Dim Config As frmReportConfiguration = Application.OpenForms.OfType(Of frmReportConfiguration).Single()
        Ctl(Of RadioButton)(Config, "rdbSummary").Checked = True
        Config.btnAddView.PerformClick()
        For Each Text As String In {Title, Title}
            Config.txtTitle.Text = Text
            Raise(Config, "txtTitle_KeyPress", Config.txtTitle, New KeyPressEventArgs(Chr(13)))
        Next
        For Each Field As String In Fields
            PickField(Config, Field)
            Raise(Config, "dgvPatient_KeyDown", Config.dgvPatient, New KeyEventArgs(Keys.Enter))
        Next
        Config.dgvReport.CurrentCell = Config.dgvReport.Rows(Fields.Length - 1).Cells("RFormat")
        Config.txtReport.Text = "Count"
        Raise(Config, "txtReport_Leave", Config.txtReport, EventArgs.Empty)
        Return Config
    End Function

    <Fact>
    Public Sub RdlcSummaryCountsPerGroup()
        Dim Main As mdiParent1 = Start()
        ' The patients are counted per reference.
        Dim Data As DataTable = SaveAndShow(ConfigureCount(Main, "Patients per Reference", "DoctorName", "PatientName")).LocalReport.DataSources.Single().Value
        Assert.Equal({"Asha Mehta|4", "City Clinic|2"},
                     Data.Rows.Cast(Of DataRow).Select(Function(r) r("MDoc1DoctorName10101") & "|" & r("MPat1PatientName10201")).OrderBy(Function(t) t).ToArray())
        LogOff()
    End Sub

    <Fact>
    Public Sub RdlcSummaryCountsAllWhenNothingElseIsGrouped()
        Dim Main As mdiParent1 = Start()
        Dim Data As DataTable = SaveAndShow(ConfigureCount(Main, "Patients Seen", "PatientName")).LocalReport.DataSources.Single().Value
        Assert.Equal({"6"}, Data.Rows.Cast(Of DataRow).Select(Function(r) Convert.ToString(r("MPat1PatientName10101"))).ToArray())
        LogOff()
    End Sub

    <Fact>
    Public Sub CollectionListsTheDaysPatientsAndTheirAmounts()
        Dim Main As mdiParent1 = Start()
        Main.CollectionReportToolStripMenuItem.PerformClick()
        Pump()
        Dim Collection As frmCollection = Forms.frmCollection
        Dim Grid As DataGridView = Collection.dgvCollection
        ' One row per patient showing the amount due, its profiles in hidden rows beneath; the
        ' total counts the patients and sums what they pay.
        Dim Shown = Function() Grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Visible).Select(Function(r) r.Cells("PlusMinus").Value & r.Cells("PatientName").Value & "|" & r.Cells("ReferenceName").Value & "|" & r.Cells("Amount").Value).ToArray()
        Assert.Equal({"[+]Asha Rao|Dr.Asha Mehta|300", "[+]Vijay Singh|City Clinic|0"}, Shown())
        Assert.Equal("2", Collection.lblTotal.Text)
        Assert.Equal("Rs.1100", Collection.lblCol.Text)
        Grid.CurrentCell = Grid.Rows(Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("PatientName").Value) = "Vijay Singh").Index).Cells("PlusMinus")
        Raise(Collection, "dgvCollection_CellClick", Grid, New DataGridViewCellEventArgs(Grid.CurrentCell.ColumnIndex, Grid.CurrentCell.RowIndex))
        Assert.Equal({"[+]Asha Rao|Dr.Asha Mehta|300", "[-]Vijay Singh|City Clinic|0", "CBC||", "Sugar||"}, Shown())

        Collection.dtpDate.Value = EarlierDay
        Pump()
        Assert.Equal({"[+]Old Visit|Dr.Asha Mehta|0"}, Shown())
        Assert.Equal("Rs.100", Collection.lblCol.Text)
        LogOff()
    End Sub

    <Fact>
    Public Sub CommissionIsComputedPerReference()
        Dim Main As mdiParent1 = Start()
        Main.CommissionReportToolStripMenuItem.PerformClick()
        Pump()
        Dim Report As frmDoctorReport = Forms.frmDoctorReport
        Report.grdDoctorName.TextBox1.Text = "Asha Mehta"
        Pump()
        ' The reference's own percentage on what each of its patients paid last month, rounded;
        ' No Commission (on in a new database) gives a discounted patient none.
        Assert.Equal("10", Report.txtPercentage.Text)
        Assert.Equal(New Dictionary(Of String, String) From {{"Ravi Kumar", "100"}, {"Sita Devi", "12"}, {"Kiran Shah", "20"}, {"Nisha Rao", "0"}}, Column(Report.dgv1, "Commission"))
        Assert.Equal("132", Convert.ToString(Report.dgv2.Rows(0).Cells("SCommission").Value))
        Assert.Equal("1775", Convert.ToString(Report.dgv2.Rows(0).Cells("SPayableAmount").Value))
        LogOff()
    End Sub

    <Fact>
    Public Sub CommissionOnProfitDeductsExpensesAndNoCommissionSkipsDiscounts()
        Dim Main As mdiParent1 = Start()
        Main.CommissionReportToolStripMenuItem.PerformClick()
        Pump()
        Dim Report As frmDoctorReport = Forms.frmDoctorReport
        Report.grdDoctorName.TextBox1.Text = "Asha Mehta"
        Report.rdbTotalProfit.Checked = True
        Pump()
        ' Expenses come off first; expenses above the payable give the shortfall as a negative
        ' commission, and a discounted patient earns none while No Commission is on.
        Assert.Equal(New Dictionary(Of String, String) From {{"Ravi Kumar", "70"}, {"Sita Devi", "12"}, {"Kiran Shah", "-100"}, {"Nisha Rao", "0"}}, Column(Report.dgv1, "Commission"))
        Assert.Equal("-18", Convert.ToString(Report.dgv2.Rows(0).Cells("SCommission").Value))
        Set_Setting("NoCommission", "IsEnabled", "0", 1)
        Report.txtPercentage.Text = "10.0"
        Assert.Equal("45", Column(Report.dgv1, "Commission")("Nisha Rao"))
        Assert.Equal("27", Convert.ToString(Report.dgv2.Rows(0).Cells("SCommission").Value))
        LogOff()
    End Sub

    ''' <summary>
    ''' Show writes the commission page for printing, 26 rows to a page: 30 cases give one page
    ''' break and two totals.
    ''' </summary>
    <Fact>
    Public Sub CommissionPageOfThirtyCasesBreaksOnce()
        Dim Main As mdiParent1 = Start()
        For i As Integer = 1 To 26
            Patient(100 + i, LastMonth, 10 + i, "Case " & i, 11, 100, 0, 100, 100, 0, 0)
        Next
        Main.CommissionReportToolStripMenuItem.PerformClick()
        Pump()
        Dim Report As frmDoctorReport = Forms.frmDoctorReport
        Report.grdDoctorName.TextBox1.Text = "Asha Mehta"
        Pump()
        Dim Browser As New Timer With {.Interval = 50}
        AddHandler Browser.Tick, Sub() Application.OpenForms.OfType(Of FrmBrowser).ToList().ForEach(Sub(f) f.Close())
        Browser.Start()
        Try
            Report.btnShow.PerformClick()
        Finally
            Browser.Dispose()
        End Try
        Dim Html As String() = File.ReadAllLines(iERepoFileName.Replace("\", "/"))
        Assert.Equal({1, 2}, {Html.Count(Function(l) l.Contains("page-break-after")), Html.Count(Function(l) l.Contains("Total:"))})
        LogOff()
    End Sub

    <Fact>
    Public Sub ChangedChargeIsSavedAndReadBack()
        Dim Main As mdiParent1 = Start()
        Main.ChangeChargesToolStripMenuItem.PerformClick()
        Pump()
        Dim Change As frmChangeDoctorCharge = Forms.frmChangeDoctorCharge
        Change.grdDoctorName.TextBox1.Text = "City Clinic"
        Change.btnShow.PerformClick()
        ' The reference's patients of the accounting year.
        Assert.Equal(New Dictionary(Of String, String) From {{"Mohan Lal", "850"}, {"Geeta Bai", "400"}, {"Vijay Singh", "600"}}, Column(Change.dgv1, "Doctor Charges"))
        ' The charge is typed over the last row's cell and Enter puts it back in the grid.
        Change.dgv1.CurrentCell = Change.dgv1.Rows(Change.dgv1.RowCount - 1).Cells("Doctor Charges")
        Raise(Change, "dgv1_KeyDown", Change.dgv1, New KeyEventArgs(Keys.Enter))
        Assert.True(Change.txtCharges.Visible)
        Assert.Equal("600", Change.txtCharges.Text)
        Change.txtCharges.Text = "250"
        Raise(Change, "txtCharges_KeyDown", Change.txtCharges, New KeyEventArgs(Keys.Enter))
        Change.btnSave.PerformClick()
        Assert.Contains("Data Change Successfully ! ! !", Messages)
        Assert.Equal(250, CInt(ExecuteScalar("Select DoctorCharge From MstPatient Where PatientId=8")))
        Assert.Equal(400, CInt(ExecuteScalar("Select DoctorCharge From MstPatient Where PatientId=6")))
        Change.btnShow.PerformClick()
        Assert.Equal("250", Column(Change.dgv1, "Doctor Charges")("Vijay Singh"))
        LogOff()
    End Sub

    <Fact>
    Public Sub ChargeNotYetSetIsKeyedFromABlankBox()
        Dim Main As mdiParent1 = Start()
        ExecuteNonQuery("Update MstPatient Set DoctorCharge=Null Where PatientId=8")
        Main.ChangeChargesToolStripMenuItem.PerformClick()
        Pump()
        Dim Change As frmChangeDoctorCharge = Forms.frmChangeDoctorCharge
        Change.grdDoctorName.TextBox1.Text = "City Clinic"
        Change.btnShow.PerformClick()
        Change.dgv1.CurrentCell = Change.dgv1.Rows(Change.dgv1.RowCount - 1).Cells("Doctor Charges")
        Raise(Change, "dgv1_KeyDown", Change.dgv1, New KeyEventArgs(Keys.Enter))
        Assert.True(Change.txtCharges.Visible)
        Assert.Equal("", Change.txtCharges.Text)
        Change.txtCharges.Text = "300"
        Raise(Change, "txtCharges_KeyDown", Change.txtCharges, New KeyEventArgs(Keys.Enter))
        Change.btnSave.PerformClick()
        Assert.Equal(300, CInt(ExecuteScalar("Select DoctorCharge From MstPatient Where PatientId=8")))
        LogOff()
    End Sub

    <Fact>
    Public Sub CommissionRdlcGroupsByReferenceWithTotals()
        Dim Main As mdiParent1 = Start()
        Main.CommissionReportToolStripMenuItem1.PerformClick()
        Pump()
        Set_Setting("NoCommission", "IsEnabled", "0", 1)
        Dim ComCol As frmComCol = Forms.frmComCol
        ComCol.chkReferencewise.Checked = True
        ComCol.btnShow.PerformClick()
        Pump()
        Dim Viewer As Microsoft.Reporting.WinForms.ReportViewer = Forms.frmRDLC.rv
        ' With No Commission off and no reference chosen, each row takes its reference's own
        ' percentage, unrounded; City Clinic gives none on a discount of 10 % or more (Mohan Lal's).
        Dim Data As DataTable = Viewer.LocalReport.DataSources.Single().Value
        Assert.Equal({"Ravi Kumar|Dr.Asha Mehta|100", "Sita Devi|Dr.Asha Mehta|12.5", "Kiran Shah|Dr.Asha Mehta|20", "Nisha Rao|Dr.Asha Mehta|45", "Mohan Lal|City Clinic|0", "Geeta Bai|City Clinic|20"},
                     Data.Rows.Cast(Of DataRow).Select(Function(r) r("PatientName") & "|" & r("DoctorName") & "|" & Convert.ToDouble(r("Commission"))).ToArray())
        ' The generated report groups the rows by reference, with the amounts summed under each
        ' reference and at the end.
        Dim Rdlc As XDocument = XDocument.Load(Viewer.LocalReport.ReportPath.Replace("\", "/"))
        Dim Ns As XNamespace = Rdlc.Root.Name.Namespace
        Assert.Equal("=Fields!DoctorName.Value", Rdlc.Descendants(Ns + "GroupExpression").Single().Value)
        Dim Totals = Function(Part As XElement) Part.Descendants(Ns + "Value").Select(Function(v) v.Value).Where(Function(v) v.StartsWith("=")).ToArray()
        Dim Sums As String() = {"=Sum(Fields!TotalCharges.Value)", "=Sum(Fields!Discount.Value)", "=Sum(Fields!Charges.Value)", "=Sum(Fields!Commission.Value)"}
        Assert.Subset(Totals(Rdlc.Descendants(Ns + "TableGroup").Single().Element(Ns + "Footer")).ToHashSet(), Sums.ToHashSet())
        Assert.Equal(Sums, Totals(Rdlc.Descendants(Ns + "Table").Single().Element(Ns + "Footer")))
        LogOff()
    End Sub

End Class
