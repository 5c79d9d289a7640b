Imports System.Data.SqlClient
Imports System.Data.Common
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO.Ports
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOPDEntry
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmbAgeType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbGender As System.Windows.Forms.ComboBox
    Friend WithEvents txtMobNo As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblMobNo As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblGender As System.Windows.Forms.Label
    Friend WithEvents gridDoctor As gridtxt1
    Friend WithEvents cmbChargeType As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lblChargeType As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtSearchCatagory As System.Windows.Forms.TextBox
    Friend WithEvents pnlCharges As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents lblCatagory As System.Windows.Forms.Label
    Friend WithEvents lblmode As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents btnPrintBill As System.Windows.Forms.Button
    ''' <summary>
    ''' Any DataReceived handler on this port runs on a worker thread, not the UI thread, so it has
    ''' to reach the form's controls through Invoke or BeginInvoke.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents txtDoctor As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbCollectionType As System.Windows.Forms.ComboBox
    Friend WithEvents chkLabNo As System.Windows.Forms.CheckBox
    Friend WithEvents lblInvoiceNo As System.Windows.Forms.Label
    Friend WithEvents lblInvoiceColon As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents dgvPatient As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' This timer ticks on the UI thread, so a Tick handler can touch controls directly but holds
    ''' up user input for as long as it runs.
    ''' </summary>
    Friend WithEvents tmrCatagory As System.Windows.Forms.Timer
    Friend WithEvents pnlPatient As System.Windows.Forms.Panel
    Friend WithEvents txtDoctor2 As System.Windows.Forms.TextBox
    Friend WithEvents gridDoctor2 As gridtxt1
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblReference2 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtServiceCharge As System.Windows.Forms.TextBox
    Friend WithEvents txtServiceChargePer As System.Windows.Forms.TextBox
    Friend WithEvents gridProfileName As gridtxt1
    Friend WithEvents chkProfileName As System.Windows.Forms.CheckBox
    Friend WithEvents lblColCollectionman As System.Windows.Forms.Label
    Friend WithEvents lblCollectionMan As System.Windows.Forms.Label
    Friend WithEvents gridCollectionman As gridtxt1
    Friend WithEvents chkChangeLabNo As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dgvTest1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button

    Dim Doctor2Enabled As Boolean = False
    ''' <summary>
    ''' TempId starts as Nothing, not an empty string. Comparing it with "" through = gives True,
    ''' but calling a member such as Length on it throws.
    ''' </summary>
    Dim TempId As String
    ''' <summary>
    ''' Until assigned, ChangeDate holds Date.MinValue. Assigning that to a DateTimePicker's Value
    ''' throws, because it is below the picker's minimum date.
    ''' </summary>
    Dim ChangeDate As Date
    Dim Row As Integer = 0
    Dim EntNo As Integer = 0
    Dim Remarks As String = ""
    Dim Allow As Boolean = False
    Dim dgvRow As Integer = 0
    Dim ptSearch As Boolean = False

    ''' <summary>
    ''' Unlike the Dim fields around them, which are Private, these two flags are visible to other
    ''' code and can be read or set from outside the form.
    ''' </summary>
    Public EntryEditing As Boolean = False
    Public ResultFormLoaded As Boolean = False

    Dim RefreshData As Boolean = False
    Dim CndWhere As String = ""
    Dim AddResult As Boolean = False
    Dim HideTest As Boolean = False

    Dim DsCatagory As New DataSet
    Dim AddNewProfile As Boolean = False
    Dim LoadingData As Boolean = False

    Dim MailReport As Boolean = False

    ''' <summary>
    ''' CrSet is created once with the form. A DataAdapter Fill into it adds rows to tables already
    ''' present rather than replacing them, so rows from an earlier load remain unless the tables
    ''' are cleared.
    ''' </summary>
    Dim CrSet As New DataSet
    ''' <summary>
    ''' CrAdp is Nothing until assigned, so it cannot be used before a query sets it up.
    ''' </summary>
    Dim CrAdp As DbDataAdapter

    Dim PageUpPageDown As Boolean = False
    Dim CostOn As String = "I"

    Dim AskForResultSave As Boolean = False
    Dim AskForPatientSave As Boolean = False

    ''' <summary>
    ''' DtCharge starts with no columns or rows. Reading it by column name fails until a schema is
    ''' loaded or added.
    ''' </summary>
    Dim DtCharge As New DataTable
    Dim QuitFromSave As Boolean = False

    Dim BioChemistryExist As Boolean = False
    Dim SelectivePrintPatientId As String = ""
    Dim NewLabGenerated As Boolean = False

    Dim myCurrencyManager As CurrencyManager

    ''' <summary>
    ''' InitializeComponent must run before any control field is read. Every WithEvents field is
    ''' Nothing until it is assigned, and each assignment rewires that field's Handles clauses.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed members are disposed only on an explicit Dispose call, because from a finalizer
        ' they may already have been collected. The Nothing check lets disposal proceed when the
        ' component container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form's own window handle and base resources are
        ' still released.
        MyBase.Dispose(disposing)
    End Sub

    Private Const AmountFields As String = "Cost,DiscPer,Discount,ServiceChargePer,ServiceCharge,PayableAmount,Advance,DueAmount,Expenses"

    ''' <summary>The amount boxes in the order of AmountFields, the MstPatient columns they are saved in.</summary>
    Private Function AmountBoxes() As TextBox()
        Return {txtCharge, txtDiscPer, txtDiscount, txtServiceChargePer, txtServiceCharge, txtPayableAmount, txtAdvance, txtDueAmount, txtExpenses}
    End Function

    Private Function Amt(ByVal Value As Double) As String
        Return Math.Round(Value, 2).ToString(info)
    End Function

    ''' <summary>Enter and the arrow keys walk the visit's boxes in this order.</summary>
    Private Sub MoveFocus(ByVal sender As Object, ByVal [Step] As Integer)
        Dim Chain() As Control = {dtpDate, cmbCaseNo, txtPatientName, txtAge, dgvCatagory, txtCharge, txtDiscPer, txtDiscount, txtPayableAmount, txtAdvance, txtDueAmount, txtExpenses, btnSave}
        Dim i As Integer = Array.IndexOf(Chain, sender) + [Step]
        If i >= 0 AndAlso i < Chain.Length Then Chain(i).Focus()
    End Sub

    Private Sub frmOPDEntry_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' DtCharge has TrnCharges' columns in their order; they are added once per form instance.
        For Each c As String In "CataGorySetId,CataGoryId,Cost,LabCharge,UrgentCharge,Expenses,Discount,CommissionPercent,CommissionAmount".Split(","c)
            DtCharge.Columns.Add(c, IIf(c.StartsWith("CataGory"), GetType(Integer), GetType(Decimal)))
        Next
        Me.KeyPreview = True
        Dim ckbox As New DataGridViewCheckBoxColumn()
        ckbox.HeaderText = " "
        ckbox.Name = "CatChk"
        ckbox.Width = 20
        dgvCatagory.Columns.Add(ckbox)
        cmbChargeType.SelectedIndex = 0
        ' EntryEditing is set by a caller that opens a saved visit; its date and number are kept.
        If Not EntryEditing Then
            dtpDate.Value = Date.Today
            txtId.Text = "New"
            NewNumbers()
        End If
        ToolTip1.SetToolTip(chkChangeLabNo, "Tick For Change OPD No")
        ToolTip1.SetToolTip(chkLabNo, "Tick For Create Same Patient With Same OPD No")
    End Sub

    Private Sub frmOPDEntry_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' "S" gives a save-only button; anything else saves and prints the receipt.
        btnSave.Tag = IIf(Get_Setting("ReportSaveButton", "SavePrint", "", 1, 0, 0, 0, 0) = "S", "S", "SP")
        btnSave.Text = IIf(btnSave.Tag = "S", "&SAVE", "&SAVE && PRINT")
        lblInvoiceNo.Visible = InvoiceNoRequire
        lblInvoiceColon.Visible = InvoiceNoRequire
        txtInvoiceNo.Visible = InvoiceNoRequire
        btnNew.Enabled = Me.AccessibleDescription.Contains("N")
        ResultFormLoaded = True
        ' A visit handed over by the collection panel (its number in cmbCaseNo.Tag, or its id with txtId.Tag
        ' "Search") is opened once; the tags are then cleared.
        ptSearch = (txtId.Tag = "Search")
        If cmbCaseNo.Tag <> "" Then cmbCaseNo.Text = cmbCaseNo.Tag : cmbCaseNo.Tag = ""
        LoadData(dtpDate.Value, cmbCaseNo.Text, ptSearch, txtId.Text)
        txtId.Tag = ""
        EntryEditing = False
        txtPatientName.Focus()
    End Sub

    Private Sub frmOPDEntry_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If AskForPatientSave Then
            Select Case MsgBox("Data Not Saved ! ! ! Want to Save ? ", vbYesNoCancel)
                Case vbYes
                    ' The form stays open after saving, so the saved visit is seen before closing again.
                    e.Cancel = True
                    btnSave_Click(Me, EventArgs.Empty)
                Case vbCancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub frmOPDEntry_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape shuts the search panel, else the form; the charges grid and the patient list keep it.
            If pnlSearch.Visible Then
                e.Handled = True
                btnExit2_Click(Me, EventArgs.Empty)
            ElseIf Not dgvCatagory.Focused AndAlso Not pnlPatient.Visible Then
                btnClose_Click(Me, EventArgs.Empty)
            End If
        ElseIf e.Modifiers = Keys.Control AndAlso e.KeyCode = Keys.N Then
            btnNew_Click(Me, EventArgs.Empty)
        ElseIf e.Modifiers = Keys.Control AndAlso e.KeyCode = Keys.P Then
            btnPrintReport_Click(Me, EventArgs.Empty)
        ElseIf e.Modifiers = Keys.Alt AndAlso (e.KeyCode = Keys.PageUp OrElse e.KeyCode = Keys.PageDown) Then
            ' Alt+Page Up/Down open the previous or next visit in date and number order.
            e.Handled = True
            Dim Op As String = IIf(e.KeyCode = Keys.PageUp, "<", ">"), Ord As String = IIf(e.KeyCode = Keys.PageUp, " Desc", "")
            Dim T As DataTable = Tbl("Select Top 1 EntDate,CaseNo From MstPatient Where CaseNo>0 And (EntDate" & Op & "@D Or (EntDate=@D2 And CaseNo" & Op & "@C)) Order By EntDate" & Ord & ",CaseNo" & Ord, dtpDate.Value.Date, dtpDate.Value.Date, Val(cmbCaseNo.Text))
            If T.Rows.Count = 0 Then MsgBox("Data Not Found ! ! ! ") Else LoadData(T.Rows(0)("EntDate"), T.Rows(0)("CaseNo").ToString, False, "")
            cmbCaseNo.Focus()
        End If
    End Sub

    ''' <summary>Empties the visit; with chkLabNo ticked the patient's details stay for another visit.</summary>
    Private Sub Clr()
        txtId.Text = "New"
        lblmode.Text = "INS"
        If Not chkLabNo.Checked Then
            txtPatientName.Text = ""
            txtAddress.Text = ""
            txtAge.Text = ""
            txtMobNo.Text = ""
            cmbAgeType.Text = "Year"
            cmbGender.Text = "Male"
            cmbCollectionType.SelectedIndex = 0
            txtDoctor.Text = ""
            txtDoctor2.Text = ""
        End If
        For Each b As TextBox In AmountBoxes() : b.Text = "0" : Next
        cmbChargeType.SelectedIndex = 0
        btnDelete.Enabled = Me.AccessibleDescription.Contains("D")
        pnlPatient.Visible = False
        DtCharge.Clear()
        AddProfile()
    End Sub

    ''' <summary>A new visit takes the next OPD number, and the next invoice number when every bill has one.</summary>
    Private Sub NewNumbers()
        cmbCaseNo.Text = New_LabNo_Or_Invoice("CaseNo", dtpDate.Value)
        If InvoiceNoRequire AndAlso InvoiceNoOnEveryBill Then txtInvoiceNo.Text = New_LabNo_Or_Invoice("InvoiceNo", dtpDate.Value)
    End Sub

    ''' <summary>The charge types (MstCatagory) with their rates; CatSel marks those charged on this visit.</summary>
    Private Sub AddProfile()
        txtSearchCatagory.Text = ""
        Dim a As DbDataAdapter = DataAdapter("Select 0 As CatSel,CatagoryId As CatId,CatagoryName As CatName,Cost As CatCost,LabCharge As CatLabCharge,UrgentCharge As CatUrgentCharge,Expenses As CatExpenses,Commission As CatCommission,Discount As CatDiscount From MstCatagory Where IsActive<>0")
        DsCatagory.Clear()
        a.Fill(DsCatagory, "Catagory")
        dgvCatagory.DataSource = DsCatagory.Tables("Catagory")
        DsCatagory.Tables("Catagory").DefaultView.Sort = "CatName"
        For Each c As DataGridViewColumn In dgvCatagory.Columns
            c.Visible = (c.Name = "CatChk" OrElse c.Name = "CatName" OrElse c.Name = "CatCost")
            c.ReadOnly = True
        Next
        dgvCatagory.Columns("CatName").HeaderText = "Charges Type"
        dgvCatagory.Columns("CatName").Width = 250
        dgvCatagory.Columns("CatCost").HeaderText = "Charges"
        dgvCatagory.Columns("CatCost").Width = 70
        dgvCatagory.Columns("CatCost").DefaultCellStyle.Format = "N0"
        dgvCatagory.Columns("CatCost").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        RefreshChkBox()
    End Sub

    ''' <summary>The tick column is not bound, so it is set again from CatSel after each load or change.</summary>
    Private Sub RefreshChkBox()
        For Each r As DataGridViewRow In dgvCatagory.Rows
            r.Cells("CatChk").Value = (Val(r.Cells("CatSel").Value.ToString) = 1)
        Next
    End Sub

    ''' <summary>Ticks the current charge type for the visit or takes it off, and totals the charges again.</summary>
    Private Sub SelectCharge()
        If dgvCatagory.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataRow = CType(dgvCatagory.CurrentRow.DataBoundItem, DataRowView).Row
        r("CatSel") = IIf(Val(r("CatSel").ToString) = 1, 0, 1)
        RefreshChkBox()
        Cal_Charge()
        AskForPatientSave = True
    End Sub

    ''' <summary>The visit's charge is the sum of its ticked charge types; each one goes into DtCharge for TrnCharges.</summary>
    Private Sub Cal_Charge()
        Dim Total As Double = 0, Exp As Double = 0
        DtCharge.Clear()
        For Each r As DataRow In DsCatagory.Tables("Catagory").Select("CatSel=1")
            DtCharge.Rows.Add(0, r("CatId"), Dbl(r("CatCost")), Dbl(r("CatLabCharge")), Dbl(r("CatUrgentCharge")), Dbl(r("CatExpenses")), Dbl(r("CatDiscount")), 0, Dbl(r("CatCommission")))
            Total += Dbl(r("CatCost"))
            Exp += Dbl(r("CatExpenses"))
        Next
        txtCharge.Text = Amt(Total)
        txtExpenses.Text = Amt(Exp)
        Cal_Amount(txtCharge)
    End Sub

    ''' <summary>
    ''' The box typed in leads: the charge or the percentage gives the discount, the discount or the payable
    ''' amount gives the percentage, and payable = charge - discount + service charge. The due amount gives the
    ''' paid amount; otherwise due = payable - paid. Example: 500 at 10% gives 50 off, 450 payable, 400 paid, 50 due.
    ''' </summary>
    Private Sub Cal_Amount(ByVal sender As Object)
        Dim Charge As Double = Dbl(txtCharge.Text)
        If sender Is txtCharge OrElse sender Is txtDiscPer Then txtDiscount.Text = Amt(Charge * Dbl(txtDiscPer.Text) / 100)
        If sender Is txtPayableAmount Then txtDiscount.Text = Amt(Charge + Dbl(txtServiceCharge.Text) - Dbl(txtPayableAmount.Text))
        If (sender Is txtDiscount OrElse sender Is txtPayableAmount) AndAlso Charge > 0 Then txtDiscPer.Text = Amt(Dbl(txtDiscount.Text) * 100 / Charge)
        If sender IsNot txtPayableAmount Then txtPayableAmount.Text = Amt(Charge - Dbl(txtDiscount.Text) + Dbl(txtServiceCharge.Text))
        If sender Is txtDueAmount Then
            txtAdvance.Text = Amt(Dbl(txtPayableAmount.Text) - Dbl(txtDueAmount.Text))
        Else
            txtDueAmount.Text = Amt(Dbl(txtPayableAmount.Text) - Dbl(txtAdvance.Text))
        End If
    End Sub

    ''' <summary>
    ''' Opens a visit: a search or the collection panel hands over its id (Srch); otherwise it is found by its
    ''' number within its numbering period (a day, a month or the accounting period, as LabNoSeries says). A
    ''' number not found stays on screen as a new visit.
    ''' </summary>
    Private Sub LoadData(ByVal Dtp As Date, ByVal LabNo As String, ByVal Srch As Boolean, ByVal PtId As String)
        Dim F As Date = AccFrom, T As Date = AccTo, Id As Object = PtId
        If LabNoSeries = "Datewise" Then F = Dtp.Date : T = Dtp.Date
        If LabNoSeries = "Monthwise" Then F = New Date(Dtp.Year, Dtp.Month, 1) : T = F.AddMonths(1).AddDays(-1)
        If Not Srch Then Id = Qry("Select Top 1 PatientId From MstPatient Where CaseNo=@C And EntDate>=@F And EntDate<=@T Order By PatientId", Val(LabNo), F, T).ExecuteScalar()
        Clr()
        LoadingData = True
        Dim P As DataTable = Tbl("Select A.*,B.DoctorName As Doctor1,C.DoctorName As Doctor2 From (MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId) Left Outer Join MstDoctor C On A.DoctorId2=C.DoctorId Where A.PatientId=@P", Val(If(Id, "").ToString))
        If P.Rows.Count > 0 Then
            With P.Rows(0)
                txtId.Text = .Item("PatientId").ToString
                dtpDate.Value = .Item("EntDate")
                cmbCaseNo.Text = .Item("CaseNo").ToString
                txtInvoiceNo.Text = .Item("InvoiceNo").ToString
                txtPatientName.Text = .Item("PatientName").ToString
                txtAddress.Text = .Item("Address").ToString
                txtMobNo.Text = .Item("MobNo").ToString
                txtAge.Text = Dbl(.Item("Age"))
                cmbAgeType.SelectedIndex = Math.Max(0, "YMDN".IndexOf(.Item("AgeType").ToString))
                cmbGender.SelectedIndex = IIf(.Item("Gender").ToString = "F", 1, 0)
                cmbCollectionType.SelectedIndex = IIf(.Item("CollectionType").ToString = "R", 1, 0)
                cmbChargeType.SelectedIndex = Math.Max(0, "PLFU".IndexOf(.Item("ChargeType").ToString))
                txtDoctor.Text = .Item("Doctor1").ToString
                txtDoctor2.Text = .Item("Doctor2").ToString
                Dim Fields() As String = AmountFields.Split(","c)
                For i As Integer = 0 To Fields.Length - 1
                    AmountBoxes()(i).Text = Amt(Dbl(.Item(Fields(i))))
                Next
            End With
            ' The visit's charges come back ticked in the grid at the rate they were charged.
            For Each r As DataRow In Tbl("Select CatagorySetId,CatagoryId,Cost,LabCharge,UrgentCharge,Expenses,Discount,CommissionPercent,CommissionAmount From TrnCharges Where PatientId=@P", Val(txtId.Text)).Rows
                DtCharge.Rows.Add(r.ItemArray)
                For Each c As DataRow In DsCatagory.Tables("Catagory").Select("CatId=" & Val(r("CatagoryId").ToString))
                    c("CatSel") = 1
                    c("CatCost") = r("Cost")
                Next
            Next
            RefreshChkBox()
            lblmode.Text = "EDIT"
        Else
            cmbCaseNo.Text = LabNo
        End If
        LoadingData = False
        AskForPatientSave = False
    End Sub

    ''' <summary>The Reference Master id of a name; a name not there yet is added, as Patient Entry does.</summary>
    Private Function DoctorId(ByVal Name As String) As Integer
        If Name.Trim = "" Then Return 0
        Dim Id As Object = Qry("Select DoctorId From MstDoctor Where DoctorName=@N", Name.Trim).ExecuteScalar()
        If Id IsNot Nothing AndAlso Not IsDBNull(Id) Then Return Id
        DoctorId = Get_Id("MstDoctor", "DoctorId")
        Qry("Insert Into MstDoctor (DoctorId,DoctorName,ReferenceType,Degree,Speciality,Address,MobileNo,PhoneHome,ClinicName,ClinicAddress,ClinicPhone,Fax,Email,Remarks,Commission,OnlineDoctorId,IsActive,NoCommission) Values (@I,@N,'D','','','','','','','','','','','',0,'',1,0)", DoctorId, Name.Trim).ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' Writes the visit: MstPatient (an OPD patient, type "O"), its charges in TrnCharges and, as heading rows
    ''' (TestId 0), in TrnTestSub, where the collection panel reads them; TrnUserLog records who did it. "DEL"
    ''' removes the visit from every table that holds it.
    ''' </summary>
    Private Sub Save1()
        Dim Id As Integer = Val(txtId.Text)
        If lblmode.Text = "DEL" Then
            For Each T As String In {"TrnTest", "TrnTestSub", "MstPatient", "MstPrint", "MstInvoice", "TrnCharges"}
                Qry("Delete From " & T & " Where PatientId=@P", Id).ExecuteNonQuery()
            Next
            Qry("Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) Values ('Patient',@P,@U,'D',Now())", Id, UserCode).ExecuteNonQuery()
            Exit Sub
        End If
        If Id = 0 Then
            Id = Get_Id("MstPatient", "PatientId")
            Qry("Insert Into MstPatient (PatientId,RUserId,REntryTime) Values (@P,@U,Now())", Id, UserCode).ExecuteNonQuery()
        End If
        Qry("Insert Into TrnUserLog (EntryType,PatientId,UserId,Status,EntryTime) Values ('Patient',@P,@U,@S,Now())", Id, UserCode, IIf(UCase(txtId.Text) = "NEW", "N", "E")).ExecuteNonQuery()
        txtId.Text = Id
        Dim S As String = "Update MstPatient Set EntDate=@D,PatientType='O',CaseNo=@C,InvoiceNo=@I,PatientName=@N,Address=@A,MobNo=@M,Age=@Age,AgeType=@AT,Gender=@G,CollectionType=@CT,DoctorId=@D1,DoctorId2=@D2,CostOn='I',ChargeType=@CH"
        Dim V As New List(Of Object) From {dtpDate.Value.Date, Val(cmbCaseNo.Text), Val(txtInvoiceNo.Text), txtPatientName.Text.Trim, txtAddress.Text, txtMobNo.Text, Val(txtAge.Text), "YMDN".Substring(Math.Max(0, cmbAgeType.SelectedIndex), 1), IIf(cmbGender.Text = "Female", "F", "M"), IIf(cmbCollectionType.SelectedIndex = 1, "R", "C"), DoctorId(txtDoctor.Text), DoctorId(txtDoctor2.Text), "PLFU".Substring(Math.Max(0, cmbChargeType.SelectedIndex), 1)}
        For Each f As String In AmountFields.Split(","c)
            S &= "," & f & "=@" & f
        Next
        For Each b As TextBox In AmountBoxes() : V.Add(Dbl(b.Text)) : Next
        V.AddRange({Dbl(txtPayableAmount.Text), UserCode, Id})
        Qry(S & ",DoctorCharge=@DC,PUserId=@U,PEntryTime=Now(),PageBreak='N' Where PatientId=@P", V.ToArray).ExecuteNonQuery()
        Qry("Delete From TrnCharges Where PatientId=@P", Id).ExecuteNonQuery()
        Qry("Delete From TrnTestSub Where PatientId=@P", Id).ExecuteNonQuery()
        For i As Integer = 0 To DtCharge.Rows.Count - 1
            With DtCharge.Rows(i)
                Qry("Insert Into TrnCharges (PatientId,CatagorySetId,CatagoryId,Cost,LabCharge,UrgentCharge,Expenses,Discount,CommissionPercent,CommissionAmount) Values (@P,@S,@C,@Co,@L,@U,@E,@D,@CP,@CA)", {CObj(Id)}.Concat(.ItemArray).ToArray).ExecuteNonQuery()
                Qry("Insert Into TrnTestSub (PatientId,Sr,CatagoryId,TestGroupId,Revision,TestId,Cost,CatagorySetId,Result) Values (@P,@S,@C,0,0,0,@Co,0,'')", Id, i + 1, .Item("CataGoryId"), .Item("Cost")).ExecuteNonQuery()
            End With
        Next
    End Sub

    ''' <summary>Saves or deletes, says so, prints the receipt for "Save & Print", then starts a new visit on the same date.</summary>
    Private Sub SaveData()
        Dim Done As String = IIf(lblmode.Text = "INS", "Inserted", IIf(lblmode.Text = "DEL", "Deleted", "Updated"))
        Try
            Save1()
        Catch ex As Exception
            MsgBox("Data Not " & Done & vbCr & ex.ToString)
            If lblmode.Text = "DEL" Then lblmode.Text = "EDIT"
            QuitFromSave = True
            Exit Sub
        End Try
        If Get_Setting("SaveMessage", "IsEnabled", "", 1, 0, 0, 0, 0) <> "0" Then MsgBox("Data " & Done & " Successfully")
        TempId = IIf(lblmode.Text = "DEL", "", txtId.Text)
        If TempId <> "" AndAlso btnSave.Tag = "SP" Then PrintBill(TempId)
        Clr()
        NewNumbers()
        txtPatientName.Focus()
    End Sub

    ''' <summary>The receipt is frmReport's patient bill, under the Patient Bill right (menu 1302).</summary>
    Private Sub PrintBill(ByVal Id As String)
        frmReport.AccessibleName = "PatientBill"
        frmReport.AccessibleDescription = Get_Right(UserCode, 1302)
        frmReport.Tag = Id
        frmReport.MdiParent = mdiParent1
        If frmReport.AccessibleDescription.Contains("F") OrElse frmReport.AccessibleDescription.Contains("S") Then frmReport.Show() Else Deny()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' QuitFromSave stays True when a check stops the save, so print and close know nothing was saved.
        QuitFromSave = True
        If (dtpDate.Value < AccFrom OrElse dtpDate.Value > AccTo) AndAlso MsgBox("Entry Is Out of Account Period ! Want to Save ? ", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then dtpDate.Focus() : Exit Sub
        Dim Id As Integer = IIf(UCase(txtId.Text) = "NEW", 0, Val(txtId.Text))
        lblmode.Text = IIf(Id = 0, "INS", "EDIT")
        If Val(cmbCaseNo.Text) > 0 AndAlso Duplicate_Invoice("MstPatient", "CaseNo", cmbCaseNo.Text, Id, dtpDate.Value) Then
            ' A fresh number is proposed and the save stops, so the user saves again under it.
            MsgBox("Duplicate OPD No.")
            cmbCaseNo.Text = New_LabNo_Or_Invoice("CaseNo", dtpDate.Value)
            cmbCaseNo.Focus()
            Exit Sub
        End If
        If InvoiceNoRequire AndAlso InvoiceNoOnEveryBill AndAlso Val(txtInvoiceNo.Text) > 0 AndAlso Duplicate_Invoice("MstPatient", "InvoiceNo", txtInvoiceNo.Text, Id, dtpDate.Value) Then
            MsgBox("Duplicate Invoice No.")
            txtInvoiceNo.Focus()
            Exit Sub
        End If
        If txtPatientName.Text.Trim = "" Then
            MsgBox("Enter Patient Name ")
            txtPatientName.Focus()
            Exit Sub
        End If
        QuitFromSave = False
        ' Only the button itself saves, clears and prints; print and close save the visit as it stands.
        If sender Is btnSave Then
            SaveData()
        Else
            Try
                Save1()
            Catch ex As Exception
                MsgBox("Data Not Saved " & vbCr & ex.ToString)
                QuitFromSave = True
            End Try
        End If
        If Not QuitFromSave Then Set_Setting("Application", "RefreshCollection", "Y", 1, 0, 0, 0)
        chkChangeLabNo.Checked = False
        AskForPatientSave = False
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The D right is checked again at click time, and an unsaved visit has nothing to delete.
        If Not Me.AccessibleDescription.Contains("D") Then
            MsgBox("Access Denied")
        ElseIf UCase(txtId.Text) = "NEW" Then
            MsgBox("Can't Delete, Entry Not Yet Saved ! ! ! ")
        ElseIf MsgBox("Are you Sure !, Want to Delete ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            lblmode.Text = "DEL"
            SaveData()
            AskForPatientSave = False
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Clr()
        dtpDate.Value = Date.Today
        NewNumbers()
        EntryEditing = False
        AskForPatientSave = False
        txtPatientName.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintReport.Click
        ' An unsaved or changed visit is saved first; nothing prints when the save stopped.
        If UCase(txtId.Text) = "NEW" OrElse AskForPatientSave Then
            btnSave_Click(sender, e)
            If QuitFromSave Then Exit Sub
        End If
        PrintBill(txtId.Text)
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' The search panel is laid over Panel1, its grid and exit button fitted inside.
        pnlSearch.Size = Panel1.Size
        pnlSearch.Location = Panel1.Location
        dgvSearch.Size = New Size(pnlSearch.Width - 4, pnlSearch.Height - dgvSearch.Top - 32)
        btnExit2.Location = New Point(pnlSearch.Width - btnExit2.Width - 6, pnlSearch.Height - 28)
        Clr()
        dtpFrom.Value = Date.Today
        dtpTo.Value = Date.Today
        chkDate.Checked = True
        rdbSPatient.Checked = True
        rdbSReferenceBy.Checked = True
        rdbSMobile.Checked = True
        pnlSearch.BringToFront()
        pnlSearch.Visible = True
        SearchRecord()
        dgvSearch.Focus()
    End Sub

    Private Sub btnExit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit2.Click
        ' Leaving the search without a choice starts a new visit, as the search cleared the form.
        pnlSearch.Visible = False
        btnNew_Click(sender, e)
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        If dtpTo.Value < dtpFrom.Value Then
            MsgBox("Check Period ! ! !")
            dtpFrom.Focus()
            Exit Sub
        End If
        SearchRecord()
        dgvSearch.Focus()
    End Sub

    ''' <summary>Each ticked option adds its filter: "Start With" matches from the first letter, "Contain With" anywhere.</summary>
    Private Sub GenerateWhere(ByVal V As List(Of Object))
        CndWhere = " Where 1=1 "
        If chkPatientName.Checked AndAlso txtSearchPatientName.Text.Trim <> "" Then CndWhere &= " And A.PatientName Like @N" : V.Add(IIf(rdbSPatient.Checked, "", "%") & txtSearchPatientName.Text & "%")
        If chkReferenceBy.Checked AndAlso txtSearchReferenceBy.Text.Trim <> "" Then CndWhere &= " And B.DoctorName Like @R" : V.Add(IIf(rdbSReferenceBy.Checked, "", "%") & txtSearchReferenceBy.Text & "%")
        If chkMobileNo.Checked AndAlso txtSearchMobileNo.Text.Trim <> "" Then CndWhere &= " And A.MobNo Like @M" : V.Add(IIf(rdbSMobile.Checked, "", "%") & txtSearchMobileNo.Text & "%")
        If chkDate.Checked Then CndWhere &= " And A.EntDate>=@F And A.EntDate<=@T" : V.Add(dtpFrom.Value.Date) : V.Add(dtpTo.Value.Date)
    End Sub

    Private Sub SearchRecord()
        Dim V As New List(Of Object)
        GenerateWhere(V)
        dgvSearch.DataSource = Tbl("Select A.PatientId,A.EntDate,A.CaseNo,A.PatientName,A.MobNo,B.DoctorName As ReferenceBy,A.PayableAmount,A.Advance,A.DueAmount From MstPatient A Left Outer Join MstDoctor B On A.DoctorId=B.DoctorId" & CndWhere & " Order By A.EntDate,A.CaseNo", V.ToArray)
        dgvControl(dgvSearch)
        Dim H() As String = {"", "Date", "OPD No.", "Patient Name", "Mobile No.", "Reference By", "Payable", "Paid", "Due"}
        For i As Integer = 1 To H.Length - 1 : dgvSearch.Columns(i).HeaderText = H(i) : Next
        dgvSearch.Columns("PatientId").Visible = False
        dgvSearch.Columns("EntDate").DefaultCellStyle.Format = "dd/MM/yyyy"
        dgvSearch.Columns("PatientName").Width = 200
        dgvSearch.Columns("ReferenceBy").Width = 160
    End Sub

    Private Sub dgvSearch_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvSearch.DoubleClick
        ' The chosen visit is opened by its id and the search panel closes.
        If dgvSearch.CurrentRow Is Nothing Then Exit Sub
        With dgvSearch.CurrentRow
            LoadData(.Cells("EntDate").Value, .Cells("CaseNo").Value.ToString, True, .Cells("PatientId").Value.ToString)
        End With
        pnlSearch.Visible = False
        txtPatientName.Focus()
    End Sub

    Private Sub dgvSearch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgvSearch.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : dgvSearch_DoubleClick(sender, e)
    End Sub

    Private Sub chk_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkPatientName.CheckedChanged, chkMobileNo.CheckedChanged, chkReferenceBy.CheckedChanged, chkDate.CheckedChanged, rdbSPatient.CheckedChanged, rdbSReferenceBy.CheckedChanged, rdbSMobile.CheckedChanged, txtSearchPatientName.TextChanged, txtSearchMobileNo.TextChanged, txtSearchReferenceBy.TextChanged, dtpFrom.ValueChanged, dtpTo.ValueChanged
        ' Every tick, option, keystroke or date change in the open search panel searches again.
        If pnlSearch.Visible Then SearchRecord()
    End Sub

    Private Sub chkPatientName_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles chkPatientName.KeyPress, txtSearchPatientName.KeyPress, rdbSPatient.KeyPress, rdbCPatient.KeyPress, chkReferenceBy.KeyPress, txtSearchReferenceBy.KeyPress, rdbSReferenceBy.KeyPress, rdbCReferenceBy.KeyPress, chkMobileNo.KeyPress, txtSearchMobileNo.KeyPress, rdbSMobile.KeyPress, rdbCMobile.KeyPress, dtpFrom.KeyPress, dtpTo.KeyPress
        ' Enter walks the search fields in screen order; both radio buttons of a pair lead to the same field.
        If e.KeyChar <> Chr(13) Then Exit Sub
        Select Case sender.Name
            Case "chkPatientName" : txtSearchPatientName.Focus()
            Case "txtSearchPatientName" : rdbSPatient.Focus()
            Case "rdbSPatient", "rdbCPatient" : chkReferenceBy.Focus()
            Case "chkReferenceBy" : txtSearchReferenceBy.Focus()
            Case "txtSearchReferenceBy" : rdbSReferenceBy.Focus()
            Case "rdbSReferenceBy", "rdbCReferenceBy" : chkMobileNo.Focus()
            Case "chkMobileNo" : txtSearchMobileNo.Focus()
            Case "txtSearchMobileNo" : rdbSMobile.Focus()
            Case "rdbSMobile", "rdbCMobile" : dtpFrom.Focus()
            Case "dtpFrom" : dtpTo.Focus()
            Case "dtpTo" : btnShow.Focus()
        End Select
    End Sub

    Private Sub btnSave_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.GotFocus, btnNew.GotFocus, btnDelete.GotFocus, btnClose.GotFocus, btnSearch.GotFocus, btnPrintReport.GotFocus, cmbCaseNo.GotFocus, txtPatientName.GotFocus, txtAge.GotFocus, txtCharge.GotFocus, txtDiscPer.GotFocus, txtDiscount.GotFocus, txtPayableAmount.GotFocus, txtAdvance.GotFocus, txtDueAmount.GotFocus, txtExpenses.GotFocus
        GotColor(sender)
    End Sub

    Private Sub btnSave_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.LostFocus, btnNew.LostFocus, btnDelete.LostFocus, btnClose.LostFocus, btnSearch.LostFocus, btnPrintReport.LostFocus, cmbCaseNo.LostFocus, txtPatientName.LostFocus, txtAge.LostFocus, txtCharge.LostFocus, txtDiscPer.LostFocus, txtDiscount.LostFocus, txtPayableAmount.LostFocus, txtAdvance.LostFocus, txtExpenses.LostFocus, dtpDate.LostFocus
        LostColor(sender)
    End Sub

    Private Sub btnSave_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles btnSave.KeyUp, btnSave.KeyDown, btnNew.KeyUp, btnDelete.KeyUp, btnClose.KeyUp, btnSearch.KeyUp, btnPrintReport.KeyUp
        ' Up from a button goes back to the last amount box.
        If e.KeyCode = Keys.Up Then e.Handled = True : txtExpenses.Focus()
    End Sub

    Private Sub dtpDate_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles dtpDate.GotFocus
        GotColor(dtpDate)
        ChangeDate = dtpDate.Value
    End Sub

    Private Sub dtpDate_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles dtpDate.Leave
        ' A new visit moved to another date takes that date's next numbers.
        If dtpDate.Value.Date <> ChangeDate.Date AndAlso UCase(txtId.Text) = "NEW" Then NewNumbers()
    End Sub

    Private Sub dtpDate_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles dtpDate.KeyPress, txtPatientName.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True : MoveFocus(sender, 1)
    End Sub

    Private Sub cmbCaseNo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cmbCaseNo.KeyPress
        e.KeyChar = Chr(onlynum(Asc(e.KeyChar)))
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' Enter opens the visit of the number typed, unless chkChangeLabNo is ticked to renumber the one on screen.
            If Not chkChangeLabNo.Checked Then LoadData(dtpDate.Value, cmbCaseNo.Text, False, "")
            MoveFocus(sender, 1)
        End If
    End Sub

    Private Sub txtCharge_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtAge.KeyPress, txtCharge.KeyPress, txtDiscPer.KeyPress, txtDiscount.KeyPress, txtPayableAmount.KeyPress, txtAdvance.KeyPress, txtDueAmount.KeyPress
        ' Number boxes take digits, one decimal point and backspace; Enter moves on.
        e.KeyChar = Chr(onlynumber(Asc(e.KeyChar), sender))
        If e.KeyChar = Chr(13) Then e.Handled = True : MoveFocus(sender, 1)
    End Sub

    Private Sub txtCharge_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbCaseNo.KeyDown, txtPatientName.KeyDown, txtAge.KeyDown, txtCharge.KeyDown, txtDiscPer.KeyDown, txtDiscount.KeyDown, txtPayableAmount.KeyDown, txtAdvance.KeyDown, txtDueAmount.KeyDown, txtExpenses.KeyDown
        If e.KeyCode = Keys.Up Then MoveFocus(sender, -1)
        If e.KeyCode = Keys.Down Then MoveFocus(sender, 1)
    End Sub

    Private Sub txtAge_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAge.TextChanged, dtpDate.TextChanged, cmbCaseNo.TextChanged
        If Not LoadingData Then AskForPatientSave = True
    End Sub

    Private Sub txtCharge_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCharge.TextChanged, txtDiscPer.TextChanged, txtDiscount.TextChanged, txtPayableAmount.TextChanged, txtAdvance.TextChanged, txtDueAmount.TextChanged, txtExpenses.TextChanged
        If Not LoadingData Then AskForPatientSave = True
        ' Only typing recalculates; the amounts Cal_Amount sets do not set it off again.
        If sender.Focused Then Cal_Amount(sender)
        If sender Is txtDueAmount Then txtDueAmount.BackColor = IIf(Dbl(txtDueAmount.Text) > 0, Color.Tomato, Color.LemonChiffon)
    End Sub

    Private Sub txtCharge_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtCharge.Leave, txtDiscPer.Leave, txtDiscount.Leave, txtPayableAmount.Leave, txtAdvance.Leave, txtDueAmount.Leave, txtExpenses.Leave
        ' A blank amount goes back to "0"; the due box takes back its warning colour.
        If sender.Text = "" Then sender.Text = "0"
        txtDueAmount.BackColor = IIf(Dbl(txtDueAmount.Text) > 0, Color.Tomato, Color.LemonChiffon)
    End Sub

    Private Sub txtCharge_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCharge.Validating, txtDiscPer.Validating, txtDiscount.Validating, txtPayableAmount.Validating, txtAdvance.Validating, txtDueAmount.Validating, txtExpenses.Validating
        ' No amount may go below 0: a discount beyond the charge, or a paid or due amount beyond the payable one, is refused.
        If Dbl(sender.Text) < 0 OrElse Dbl(txtPayableAmount.Text) < 0 OrElse Dbl(txtAdvance.Text) < 0 OrElse Dbl(txtDueAmount.Text) < 0 Then
            MsgBox("Invalid Amount ! ! !")
            e.Cancel = True
        End If
    End Sub

    ''' <summary>Earlier visits of patients whose name starts with the text typed are listed under the name box.</summary>
    Private Sub SearchPatient()
        dgvPatient.DataSource = Tbl("Select Top 20 EntDate,CaseNo,PatientName,Age,MobNo From MstPatient Where PatientName Like @N And PatientId<>@P Order By EntDate Desc,CaseNo Desc", txtPatientName.Text.Trim & "%", Val(txtId.Text))
        dgvControl(dgvPatient)
        pnlPatient.Visible = dgvPatient.RowCount > 0
    End Sub

    Private Sub txtPatientName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPatientName.TextChanged
        If Not LoadingData Then AskForPatientSave = True
        If txtPatientName.Focused AndAlso txtPatientName.Text.Trim.Length > 1 Then SearchPatient() Else pnlPatient.Visible = False
    End Sub

    Private Sub txtPatientName_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtPatientName.KeyUp
        If e.KeyCode = Keys.Escape Then pnlPatient.Visible = False
    End Sub

    Private Sub txtPatientName_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtPatientName.Leave
        pnlPatient.Visible = False
        txtPatientName.Text = txtPatientName.Text.Trim
    End Sub

    Private Sub dgvCatagory_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles dgvCatagory.GotFocus
        ' Focus lands on the first charge type when none is current; dgvRow -1 keeps the key that
        ' brought focus here from leaving again on its KeyUp.
        If dgvCatagory.CurrentCell Is Nothing AndAlso dgvCatagory.RowCount > 0 Then dgvCatagory.CurrentCell = dgvCatagory.Item("CatName", 0)
        txtSearchCatagory.Text = ""
        dgvRow = -1
    End Sub

    Private Sub dgvCatagory_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvCatagory.CellEnter
        dgvCatagory.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Khaki
    End Sub

    Private Sub dgvCatagory_CellLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvCatagory.CellLeave
        If e.RowIndex < dgvCatagory.RowCount Then dgvCatagory.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
    End Sub

    Private Sub dgvCatagory_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgvCatagory.KeyDown
        ' Enter ticks or unticks the charge type, Escape goes on to the amounts.
        dgvRow = If(dgvCatagory.CurrentCell Is Nothing, 0, dgvCatagory.CurrentCell.RowIndex)
        If e.KeyCode = Keys.Enter Then e.Handled = True : SelectCharge()
        If e.KeyCode = Keys.Escape Then e.Handled = True : MoveFocus(sender, 1)
    End Sub

    Private Sub dgvCatagory_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgvCatagory.KeyUp
        ' Up on the first row leaves the grid for the age box.
        If e.KeyCode = Keys.Up AndAlso dgvRow = 0 Then MoveFocus(sender, -1)
    End Sub

    Private Sub dgvCatagory_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles dgvCatagory.KeyPress
        ' Typing finds a charge type by the start of its name; the letters typed show in the box above the grid.
        If e.KeyChar = Chr(8) AndAlso txtSearchCatagory.Text <> "" Then
            txtSearchCatagory.Text = txtSearchCatagory.Text.Remove(txtSearchCatagory.Text.Length - 1)
        ElseIf Not Char.IsControl(e.KeyChar) Then
            txtSearchCatagory.Text &= e.KeyChar
        Else
            Exit Sub
        End If
        e.Handled = True
        For Each r As DataGridViewRow In dgvCatagory.Rows
            If r.Cells("CatName").Value.ToString.StartsWith(txtSearchCatagory.Text, StringComparison.OrdinalIgnoreCase) Then dgvCatagory.CurrentCell = r.Cells("CatName") : Exit For
        Next
    End Sub

    Private Sub dgvCatagory_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgvCatagory.MouseDoubleClick
        If dgvCatagory.HitTest(e.X, e.Y).RowIndex >= 0 Then SelectCharge()
    End Sub

End Class
