Partial Class mdiParent1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mdiParent1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.AccountMasterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AccountMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TaxMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnitMasterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MastersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TestMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SubGroupMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MstTestGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InvestigationCatagoryMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProfileSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProfileNoteMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.UnitMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RateMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DoctorMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.UserMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CompanyMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LabMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ItemSettingMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SMSTextSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CollectionmanMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TestResultEntryVedicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PurchaseEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InwardEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OutwardEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConsumptionEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OPDEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TestReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PatientBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CollectionReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommissionReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RDLCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CollectionReportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CommissionReportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeChargesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CollectionReportToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.CommissionReportToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.PatientReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RateMasterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ProfileMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReferenceMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ApplicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PatientReportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PatientBillToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SMSSettingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EMailSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserRightsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SetSystemDateToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.UtilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MailSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupFooterSettingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PageHeaderSettingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SetSystemDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RS232ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransferDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserRightsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TestImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GenerateRDLCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SMSSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SMSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BulkProcessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LogOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TimerUploadReport = New System.Windows.Forms.Timer(Me.components)
        Me.wbUpload = New System.Windows.Forms.WebBrowser
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.pnlCollection = New System.Windows.Forms.Panel
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PatientbillToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintReportSelectiveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SendSMSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblCol = New System.Windows.Forms.Label
        Me.btnCollection = New System.Windows.Forms.Button
        Me.pnlPrint = New System.Windows.Forms.Panel
        Me.lblPatient = New System.Windows.Forms.Label
        Me.dgvPrint = New System.Windows.Forms.DataGridView
        Me.Chk1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ProfileId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProfileName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BioChem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblPrint = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblHelp = New System.Windows.Forms.Label
        Me.lblPatientRegistered = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnPatientReport = New System.Windows.Forms.Button
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblCollection = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.dgvCollection = New System.Windows.Forms.DataGridView
        Me.PatientId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PlusMinus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InvoiceNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CaseNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PatientName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ReferenceName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Advance = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Discount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblDate = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.btnPatientEntry = New System.Windows.Forms.Button
        Me.lblTotalPatient = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblPatientDetail = New System.Windows.Forms.Label
        Me.TimerRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.btnSendSocket = New System.Windows.Forms.Button
        Me.MenuStrip.SuspendLayout()
        Me.pnlCollection.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlPrint.SuspendLayout()
        CType(Me.dgvPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MenuStrip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AccountMasterToolStripMenuItem1, Me.MastersToolStripMenuItem, Me.TransactionToolStripMenuItem, Me.ReportToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.UtilityToolStripMenuItem, Me.LogOffToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(985, 24)
        Me.MenuStrip.TabIndex = 1
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'AccountMasterToolStripMenuItem1
        '
        Me.AccountMasterToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AccountMasterToolStripMenuItem, Me.ItemMasterToolStripMenuItem, Me.TaxMasterToolStripMenuItem, Me.UnitMasterToolStripMenuItem1})
        Me.AccountMasterToolStripMenuItem1.Name = "AccountMasterToolStripMenuItem1"
        Me.AccountMasterToolStripMenuItem1.Size = New System.Drawing.Size(117, 20)
        Me.AccountMasterToolStripMenuItem1.Text = "&Account Master"
        Me.AccountMasterToolStripMenuItem1.Visible = False
        '
        'AccountMasterToolStripMenuItem
        '
        Me.AccountMasterToolStripMenuItem.Name = "AccountMasterToolStripMenuItem"
        Me.AccountMasterToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.AccountMasterToolStripMenuItem.Text = "Account Master"
        '
        'ItemMasterToolStripMenuItem
        '
        Me.ItemMasterToolStripMenuItem.Name = "ItemMasterToolStripMenuItem"
        Me.ItemMasterToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.ItemMasterToolStripMenuItem.Text = "Item Master"
        '
        'TaxMasterToolStripMenuItem
        '
        Me.TaxMasterToolStripMenuItem.Name = "TaxMasterToolStripMenuItem"
        Me.TaxMasterToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.TaxMasterToolStripMenuItem.Text = "Tax Master"
        '
        'UnitMasterToolStripMenuItem1
        '
        Me.UnitMasterToolStripMenuItem1.Name = "UnitMasterToolStripMenuItem1"
        Me.UnitMasterToolStripMenuItem1.Size = New System.Drawing.Size(172, 22)
        Me.UnitMasterToolStripMenuItem1.Text = "Unit Master"
        '
        'MastersToolStripMenuItem
        '
        Me.MastersToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.MastersToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TestMasterToolStripMenuItem, Me.SubGroupMasterToolStripMenuItem, Me.MstTestGroupToolStripMenuItem, Me.InvestigationCatagoryMasterToolStripMenuItem, Me.ProfileSToolStripMenuItem, Me.ProfileNoteMasterToolStripMenuItem, Me.ToolStripSeparator1, Me.UnitMasterToolStripMenuItem, Me.RateMasterToolStripMenuItem, Me.DoctorMasterToolStripMenuItem, Me.ToolStripSeparator2, Me.UserMasterToolStripMenuItem, Me.CompanyMasterToolStripMenuItem, Me.LabMasterToolStripMenuItem, Me.ToolStripSeparator3, Me.ItemSettingMasterToolStripMenuItem, Me.SMSTextSettingToolStripMenuItem, Me.ToolStripMenuItem1, Me.CollectionmanMasterToolStripMenuItem})
        Me.MastersToolStripMenuItem.Name = "MastersToolStripMenuItem"
        Me.MastersToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.MastersToolStripMenuItem.Text = "&Masters"
        '
        'TestMasterToolStripMenuItem
        '
        Me.TestMasterToolStripMenuItem.Name = "TestMasterToolStripMenuItem"
        Me.TestMasterToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.TestMasterToolStripMenuItem.Text = "Test Master"
        '
        'SubGroupMasterToolStripMenuItem
        '
        Me.SubGroupMasterToolStripMenuItem.Name = "SubGroupMasterToolStripMenuItem"
        Me.SubGroupMasterToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.SubGroupMasterToolStripMenuItem.Text = "Sub Group Master"
        '
        'MstTestGroupToolStripMenuItem
        '
        Me.MstTestGroupToolStripMenuItem.Name = "MstTestGroupToolStripMenuItem"
        Me.MstTestGroupToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.MstTestGroupToolStripMenuItem.Text = "Test Group Master"
        '
        'InvestigationCatagoryMasterToolStripMenuItem
        '
        Me.InvestigationCatagoryMasterToolStripMenuItem.Name = "InvestigationCatagoryMasterToolStripMenuItem"
        Me.InvestigationCatagoryMasterToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.InvestigationCatagoryMasterToolStripMenuItem.Text = "Profile Master"
        '
        'ProfileSToolStripMenuItem
        '
        Me.ProfileSToolStripMenuItem.Name = "ProfileSToolStripMenuItem"
        Me.ProfileSToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ProfileSToolStripMenuItem.Text = "Profile Set"
        '
        'ProfileNoteMasterToolStripMenuItem
        '
        Me.ProfileNoteMasterToolStripMenuItem.Name = "ProfileNoteMasterToolStripMenuItem"
        Me.ProfileNoteMasterToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ProfileNoteMasterToolStripMenuItem.Text = "Profile Note Master"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(218, 6)
        '
        'UnitMasterToolStripMenuItem
        '
        Me.UnitMasterToolStripMenuItem.Name = "UnitMasterToolStripMenuItem"
        Me.UnitMasterToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.UnitMasterToolStripMenuItem.Text = "Unit Master"
        '
        'RateMasterToolStripMenuItem
        '
        Me.RateMasterToolStripMenuItem.Name = "RateMasterToolStripMenuItem"
        Me.RateMasterToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.RateMasterToolStripMenuItem.Text = "Rate Master"
        '
        'DoctorMasterToolStripMenuItem
        '
        Me.DoctorMasterToolStripMenuItem.Name = "DoctorMasterToolStripMenuItem"
        Me.DoctorMasterToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.DoctorMasterToolStripMenuItem.Text = "Reference Master"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(218, 6)
        '
        'UserMasterToolStripMenuItem
        '
        Me.UserMasterToolStripMenuItem.Name = "UserMasterToolStripMenuItem"
        Me.UserMasterToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.UserMasterToolStripMenuItem.Text = "User Master"
        '
        'CompanyMasterToolStripMenuItem
        '
        Me.CompanyMasterToolStripMenuItem.Name = "CompanyMasterToolStripMenuItem"
        Me.CompanyMasterToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.CompanyMasterToolStripMenuItem.Text = "Lab Master"
        '
        'LabMasterToolStripMenuItem
        '
        Me.LabMasterToolStripMenuItem.Name = "LabMasterToolStripMenuItem"
        Me.LabMasterToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.LabMasterToolStripMenuItem.Text = "Laboratory Master"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(218, 6)
        '
        'ItemSettingMasterToolStripMenuItem
        '
        Me.ItemSettingMasterToolStripMenuItem.Name = "ItemSettingMasterToolStripMenuItem"
        Me.ItemSettingMasterToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ItemSettingMasterToolStripMenuItem.Text = "Item Setting Master"
        Me.ItemSettingMasterToolStripMenuItem.Visible = False
        '
        'SMSTextSettingToolStripMenuItem
        '
        Me.SMSTextSettingToolStripMenuItem.Name = "SMSTextSettingToolStripMenuItem"
        Me.SMSTextSettingToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.SMSTextSettingToolStripMenuItem.Text = "SMS Text Setting"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(221, 22)
        Me.ToolStripMenuItem1.Text = "Staff Expenses Master"
        '
        'CollectionmanMasterToolStripMenuItem
        '
        Me.CollectionmanMasterToolStripMenuItem.Name = "CollectionmanMasterToolStripMenuItem"
        Me.CollectionmanMasterToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.CollectionmanMasterToolStripMenuItem.Text = "Collectionman Master"
        '
        'TransactionToolStripMenuItem
        '
        Me.TransactionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TestResultEntryVedicToolStripMenuItem, Me.PurchaseEntryToolStripMenuItem, Me.InwardEntryToolStripMenuItem, Me.OutwardEntryToolStripMenuItem, Me.ConsumptionEntryToolStripMenuItem, Me.OPDEntryToolStripMenuItem})
        Me.TransactionToolStripMenuItem.Name = "TransactionToolStripMenuItem"
        Me.TransactionToolStripMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.TransactionToolStripMenuItem.Text = "&Entry"
        '
        'TestResultEntryVedicToolStripMenuItem
        '
        Me.TestResultEntryVedicToolStripMenuItem.Name = "TestResultEntryVedicToolStripMenuItem"
        Me.TestResultEntryVedicToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.TestResultEntryVedicToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.TestResultEntryVedicToolStripMenuItem.Text = "Patient Entry"
        '
        'PurchaseEntryToolStripMenuItem
        '
        Me.PurchaseEntryToolStripMenuItem.Name = "PurchaseEntryToolStripMenuItem"
        Me.PurchaseEntryToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.PurchaseEntryToolStripMenuItem.Text = "Purchase Entry"
        Me.PurchaseEntryToolStripMenuItem.Visible = False
        '
        'InwardEntryToolStripMenuItem
        '
        Me.InwardEntryToolStripMenuItem.Name = "InwardEntryToolStripMenuItem"
        Me.InwardEntryToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.InwardEntryToolStripMenuItem.Text = "Inward Entry"
        Me.InwardEntryToolStripMenuItem.Visible = False
        '
        'OutwardEntryToolStripMenuItem
        '
        Me.OutwardEntryToolStripMenuItem.Name = "OutwardEntryToolStripMenuItem"
        Me.OutwardEntryToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.OutwardEntryToolStripMenuItem.Text = "Outward Entry"
        Me.OutwardEntryToolStripMenuItem.Visible = False
        '
        'ConsumptionEntryToolStripMenuItem
        '
        Me.ConsumptionEntryToolStripMenuItem.Name = "ConsumptionEntryToolStripMenuItem"
        Me.ConsumptionEntryToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ConsumptionEntryToolStripMenuItem.Text = "Consumption Entry"
        Me.ConsumptionEntryToolStripMenuItem.Visible = False
        '
        'OPDEntryToolStripMenuItem
        '
        Me.OPDEntryToolStripMenuItem.Name = "OPDEntryToolStripMenuItem"
        Me.OPDEntryToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.OPDEntryToolStripMenuItem.Text = "OPD Entry"
        '
        'ReportToolStripMenuItem
        '
        Me.ReportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TestReportToolStripMenuItem, Me.PatientBillToolStripMenuItem, Me.CollectionReportToolStripMenuItem, Me.CommissionReportToolStripMenuItem, Me.RDLCToolStripMenuItem, Me.CollectionReportToolStripMenuItem1, Me.CommissionReportToolStripMenuItem1, Me.ChangeChargesToolStripMenuItem, Me.ReportsToolStripMenuItem})
        Me.ReportToolStripMenuItem.Name = "ReportToolStripMenuItem"
        Me.ReportToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.ReportToolStripMenuItem.Text = "&Report"
        '
        'TestReportToolStripMenuItem
        '
        Me.TestReportToolStripMenuItem.Name = "TestReportToolStripMenuItem"
        Me.TestReportToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.TestReportToolStripMenuItem.Text = "Patient Report"
        '
        'PatientBillToolStripMenuItem
        '
        Me.PatientBillToolStripMenuItem.Name = "PatientBillToolStripMenuItem"
        Me.PatientBillToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.PatientBillToolStripMenuItem.Text = "Patient Bill"
        '
        'CollectionReportToolStripMenuItem
        '
        Me.CollectionReportToolStripMenuItem.Name = "CollectionReportToolStripMenuItem"
        Me.CollectionReportToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.CollectionReportToolStripMenuItem.Text = "Collection Report"
        Me.CollectionReportToolStripMenuItem.Visible = False
        '
        'CommissionReportToolStripMenuItem
        '
        Me.CommissionReportToolStripMenuItem.Name = "CommissionReportToolStripMenuItem"
        Me.CommissionReportToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.CommissionReportToolStripMenuItem.Text = "Commission Report"
        Me.CommissionReportToolStripMenuItem.Visible = False
        '
        'RDLCToolStripMenuItem
        '
        Me.RDLCToolStripMenuItem.Name = "RDLCToolStripMenuItem"
        Me.RDLCToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.RDLCToolStripMenuItem.Text = "RDLC"
        Me.RDLCToolStripMenuItem.Visible = False
        '
        'CollectionReportToolStripMenuItem1
        '
        Me.CollectionReportToolStripMenuItem1.Name = "CollectionReportToolStripMenuItem1"
        Me.CollectionReportToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.CollectionReportToolStripMenuItem1.Text = "Collection Report"
        '
        'CommissionReportToolStripMenuItem1
        '
        Me.CommissionReportToolStripMenuItem1.Name = "CommissionReportToolStripMenuItem1"
        Me.CommissionReportToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.CommissionReportToolStripMenuItem1.Text = "Commission Report"
        '
        'ChangeChargesToolStripMenuItem
        '
        Me.ChangeChargesToolStripMenuItem.Name = "ChangeChargesToolStripMenuItem"
        Me.ChangeChargesToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ChangeChargesToolStripMenuItem.Text = "Change Charges"
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CollectionReportToolStripMenuItem2, Me.CommissionReportToolStripMenuItem2, Me.PatientReportToolStripMenuItem, Me.RateMasterToolStripMenuItem1, Me.ProfileMasterToolStripMenuItem, Me.ReferenceMasterToolStripMenuItem})
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ReportsToolStripMenuItem.Text = "Reports"
        '
        'CollectionReportToolStripMenuItem2
        '
        Me.CollectionReportToolStripMenuItem2.Name = "CollectionReportToolStripMenuItem2"
        Me.CollectionReportToolStripMenuItem2.Size = New System.Drawing.Size(193, 22)
        Me.CollectionReportToolStripMenuItem2.Text = "Collection Report"
        '
        'CommissionReportToolStripMenuItem2
        '
        Me.CommissionReportToolStripMenuItem2.Name = "CommissionReportToolStripMenuItem2"
        Me.CommissionReportToolStripMenuItem2.Size = New System.Drawing.Size(193, 22)
        Me.CommissionReportToolStripMenuItem2.Text = "Commission Report"
        '
        'PatientReportToolStripMenuItem
        '
        Me.PatientReportToolStripMenuItem.Name = "PatientReportToolStripMenuItem"
        Me.PatientReportToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.PatientReportToolStripMenuItem.Text = "Patient Report"
        '
        'RateMasterToolStripMenuItem1
        '
        Me.RateMasterToolStripMenuItem1.Name = "RateMasterToolStripMenuItem1"
        Me.RateMasterToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.RateMasterToolStripMenuItem1.Text = "Rate Master"
        '
        'ProfileMasterToolStripMenuItem
        '
        Me.ProfileMasterToolStripMenuItem.Name = "ProfileMasterToolStripMenuItem"
        Me.ProfileMasterToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ProfileMasterToolStripMenuItem.Text = "Profile Master"
        '
        'ReferenceMasterToolStripMenuItem
        '
        Me.ReferenceMasterToolStripMenuItem.Name = "ReferenceMasterToolStripMenuItem"
        Me.ReferenceMasterToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ReferenceMasterToolStripMenuItem.Text = "Reference Master"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApplicationToolStripMenuItem, Me.PatientReportToolStripMenuItem1, Me.PatientBillToolStripMenuItem2, Me.SMSSettingToolStripMenuItem1, Me.EMailSettingToolStripMenuItem, Me.UserRightsToolStripMenuItem1, Me.SetSystemDateToolStripMenuItem1})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.SettingsToolStripMenuItem.Text = "Setting"
        '
        'ApplicationToolStripMenuItem
        '
        Me.ApplicationToolStripMenuItem.Name = "ApplicationToolStripMenuItem"
        Me.ApplicationToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ApplicationToolStripMenuItem.Text = "Application"
        '
        'PatientReportToolStripMenuItem1
        '
        Me.PatientReportToolStripMenuItem1.Name = "PatientReportToolStripMenuItem1"
        Me.PatientReportToolStripMenuItem1.Size = New System.Drawing.Size(179, 22)
        Me.PatientReportToolStripMenuItem1.Text = "Patient Report"
        '
        'PatientBillToolStripMenuItem2
        '
        Me.PatientBillToolStripMenuItem2.Name = "PatientBillToolStripMenuItem2"
        Me.PatientBillToolStripMenuItem2.Size = New System.Drawing.Size(179, 22)
        Me.PatientBillToolStripMenuItem2.Text = "Patient Bill"
        '
        'SMSSettingToolStripMenuItem1
        '
        Me.SMSSettingToolStripMenuItem1.Name = "SMSSettingToolStripMenuItem1"
        Me.SMSSettingToolStripMenuItem1.Size = New System.Drawing.Size(179, 22)
        Me.SMSSettingToolStripMenuItem1.Text = "SMS Setting"
        '
        'EMailSettingToolStripMenuItem
        '
        Me.EMailSettingToolStripMenuItem.Name = "EMailSettingToolStripMenuItem"
        Me.EMailSettingToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.EMailSettingToolStripMenuItem.Text = "E-Mail Setting"
        '
        'UserRightsToolStripMenuItem1
        '
        Me.UserRightsToolStripMenuItem1.Name = "UserRightsToolStripMenuItem1"
        Me.UserRightsToolStripMenuItem1.Size = New System.Drawing.Size(179, 22)
        Me.UserRightsToolStripMenuItem1.Text = "User Rights"
        '
        'SetSystemDateToolStripMenuItem1
        '
        Me.SetSystemDateToolStripMenuItem1.Name = "SetSystemDateToolStripMenuItem1"
        Me.SetSystemDateToolStripMenuItem1.Size = New System.Drawing.Size(179, 22)
        Me.SetSystemDateToolStripMenuItem1.Text = "Set System Date"
        '
        'UtilityToolStripMenuItem
        '
        Me.UtilityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingToolStripMenuItem, Me.MailSettingToolStripMenuItem, Me.GroupFooterSettingToolStripMenuItem1, Me.PageHeaderSettingToolStripMenuItem1, Me.SetSystemDateToolStripMenuItem, Me.BackupDatabaseToolStripMenuItem, Me.RS232ToolStripMenuItem, Me.TransferDatabaseToolStripMenuItem, Me.UserRightsToolStripMenuItem, Me.TestImportToolStripMenuItem, Me.GenerateRDLCToolStripMenuItem, Me.SMSSettingToolStripMenuItem, Me.SMSToolStripMenuItem, Me.BulkProcessToolStripMenuItem})
        Me.UtilityToolStripMenuItem.Name = "UtilityToolStripMenuItem"
        Me.UtilityToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.UtilityToolStripMenuItem.Text = "&Utility"
        '
        'SettingToolStripMenuItem
        '
        Me.SettingToolStripMenuItem.Name = "SettingToolStripMenuItem"
        Me.SettingToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.SettingToolStripMenuItem.Text = "Setting"
        Me.SettingToolStripMenuItem.Visible = False
        '
        'MailSettingToolStripMenuItem
        '
        Me.MailSettingToolStripMenuItem.Name = "MailSettingToolStripMenuItem"
        Me.MailSettingToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.MailSettingToolStripMenuItem.Text = "Mail Setting"
        Me.MailSettingToolStripMenuItem.Visible = False
        '
        'GroupFooterSettingToolStripMenuItem1
        '
        Me.GroupFooterSettingToolStripMenuItem1.Name = "GroupFooterSettingToolStripMenuItem1"
        Me.GroupFooterSettingToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.GroupFooterSettingToolStripMenuItem1.Text = "Group Footer Setting"
        Me.GroupFooterSettingToolStripMenuItem1.Visible = False
        '
        'PageHeaderSettingToolStripMenuItem1
        '
        Me.PageHeaderSettingToolStripMenuItem1.Name = "PageHeaderSettingToolStripMenuItem1"
        Me.PageHeaderSettingToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.PageHeaderSettingToolStripMenuItem1.Text = "Page Header Setting"
        Me.PageHeaderSettingToolStripMenuItem1.Visible = False
        '
        'SetSystemDateToolStripMenuItem
        '
        Me.SetSystemDateToolStripMenuItem.Name = "SetSystemDateToolStripMenuItem"
        Me.SetSystemDateToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.SetSystemDateToolStripMenuItem.Text = "Set System Date"
        Me.SetSystemDateToolStripMenuItem.Visible = False
        '
        'BackupDatabaseToolStripMenuItem
        '
        Me.BackupDatabaseToolStripMenuItem.Name = "BackupDatabaseToolStripMenuItem"
        Me.BackupDatabaseToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.BackupDatabaseToolStripMenuItem.Text = "Backup Database"
        '
        'RS232ToolStripMenuItem
        '
        Me.RS232ToolStripMenuItem.Name = "RS232ToolStripMenuItem"
        Me.RS232ToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.RS232ToolStripMenuItem.Text = "RS232"
        Me.RS232ToolStripMenuItem.Visible = False
        '
        'TransferDatabaseToolStripMenuItem
        '
        Me.TransferDatabaseToolStripMenuItem.Name = "TransferDatabaseToolStripMenuItem"
        Me.TransferDatabaseToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.TransferDatabaseToolStripMenuItem.Text = "Transfer Database"
        Me.TransferDatabaseToolStripMenuItem.Visible = False
        '
        'UserRightsToolStripMenuItem
        '
        Me.UserRightsToolStripMenuItem.Name = "UserRightsToolStripMenuItem"
        Me.UserRightsToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.UserRightsToolStripMenuItem.Text = "User Rights"
        Me.UserRightsToolStripMenuItem.Visible = False
        '
        'TestImportToolStripMenuItem
        '
        Me.TestImportToolStripMenuItem.Name = "TestImportToolStripMenuItem"
        Me.TestImportToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.TestImportToolStripMenuItem.Text = "Test Import"
        Me.TestImportToolStripMenuItem.Visible = False
        '
        'GenerateRDLCToolStripMenuItem
        '
        Me.GenerateRDLCToolStripMenuItem.Enabled = False
        Me.GenerateRDLCToolStripMenuItem.Name = "GenerateRDLCToolStripMenuItem"
        Me.GenerateRDLCToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.GenerateRDLCToolStripMenuItem.Text = "Generate RDLC"
        Me.GenerateRDLCToolStripMenuItem.Visible = False
        '
        'SMSSettingToolStripMenuItem
        '
        Me.SMSSettingToolStripMenuItem.Name = "SMSSettingToolStripMenuItem"
        Me.SMSSettingToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.SMSSettingToolStripMenuItem.Text = "SMS Setting"
        Me.SMSSettingToolStripMenuItem.Visible = False
        '
        'SMSToolStripMenuItem
        '
        Me.SMSToolStripMenuItem.Name = "SMSToolStripMenuItem"
        Me.SMSToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.SMSToolStripMenuItem.Text = "SMS"
        Me.SMSToolStripMenuItem.Visible = False
        '
        'BulkProcessToolStripMenuItem
        '
        Me.BulkProcessToolStripMenuItem.Name = "BulkProcessToolStripMenuItem"
        Me.BulkProcessToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.BulkProcessToolStripMenuItem.Text = "Bulk Process"
        '
        'LogOffToolStripMenuItem
        '
        Me.LogOffToolStripMenuItem.Name = "LogOffToolStripMenuItem"
        Me.LogOffToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.LogOffToolStripMenuItem.Text = "&Log Off"
        Me.LogOffToolStripMenuItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'TimerUploadReport
        '
        Me.TimerUploadReport.Enabled = True
        Me.TimerUploadReport.Interval = 180000
        '
        'wbUpload
        '
        Me.wbUpload.Location = New System.Drawing.Point(12, 362)
        Me.wbUpload.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbUpload.Name = "wbUpload"
        Me.wbUpload.Size = New System.Drawing.Size(168, 51)
        Me.wbUpload.TabIndex = 3
        Me.wbUpload.Visible = False
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipText = "DFGDFGHDGDGHDG"
        Me.NotifyIcon1.BalloonTipTitle = "ABSDASD"
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        '
        'pnlCollection
        '
        Me.pnlCollection.BackColor = System.Drawing.SystemColors.Control
        Me.pnlCollection.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlCollection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCollection.ContextMenuStrip = Me.ContextMenuStrip1
        Me.pnlCollection.Controls.Add(Me.Panel3)
        Me.pnlCollection.Controls.Add(Me.pnlPrint)
        Me.pnlCollection.Controls.Add(Me.Label1)
        Me.pnlCollection.Controls.Add(Me.lblHelp)
        Me.pnlCollection.Controls.Add(Me.lblPatientRegistered)
        Me.pnlCollection.Controls.Add(Me.Panel1)
        Me.pnlCollection.Controls.Add(Me.lblTotal)
        Me.pnlCollection.Controls.Add(Me.lblCollection)
        Me.pnlCollection.Controls.Add(Me.dtpDate)
        Me.pnlCollection.Controls.Add(Me.Label3)
        Me.pnlCollection.Controls.Add(Me.dgvCollection)
        Me.pnlCollection.Controls.Add(Me.lblDate)
        Me.pnlCollection.Controls.Add(Me.Panel4)
        Me.pnlCollection.Controls.Add(Me.lblTotalPatient)
        Me.pnlCollection.Controls.Add(Me.Panel2)
        Me.pnlCollection.Location = New System.Drawing.Point(388, 66)
        Me.pnlCollection.Name = "pnlCollection"
        Me.pnlCollection.Size = New System.Drawing.Size(591, 595)
        Me.pnlCollection.TabIndex = 7
        Me.pnlCollection.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewEntryToolStripMenuItem, Me.EditEntryToolStripMenuItem, Me.PatientbillToolStripMenuItem1, Me.ViewReportToolStripMenuItem, Me.PrintReportToolStripMenuItem, Me.PrintReportSelectiveToolStripMenuItem, Me.SendSMSToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(195, 158)
        '
        'NewEntryToolStripMenuItem
        '
        Me.NewEntryToolStripMenuItem.Name = "NewEntryToolStripMenuItem"
        Me.NewEntryToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.NewEntryToolStripMenuItem.Text = "New Entry"
        '
        'EditEntryToolStripMenuItem
        '
        Me.EditEntryToolStripMenuItem.Name = "EditEntryToolStripMenuItem"
        Me.EditEntryToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.EditEntryToolStripMenuItem.Text = "Edit Entry"
        '
        'PatientbillToolStripMenuItem1
        '
        Me.PatientbillToolStripMenuItem1.Name = "PatientbillToolStripMenuItem1"
        Me.PatientbillToolStripMenuItem1.Size = New System.Drawing.Size(194, 22)
        Me.PatientbillToolStripMenuItem1.Text = "Patient Bill"
        '
        'ViewReportToolStripMenuItem
        '
        Me.ViewReportToolStripMenuItem.Name = "ViewReportToolStripMenuItem"
        Me.ViewReportToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ViewReportToolStripMenuItem.Text = "View Report"
        '
        'PrintReportToolStripMenuItem
        '
        Me.PrintReportToolStripMenuItem.Name = "PrintReportToolStripMenuItem"
        Me.PrintReportToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.PrintReportToolStripMenuItem.Text = "Print Report"
        '
        'PrintReportSelectiveToolStripMenuItem
        '
        Me.PrintReportSelectiveToolStripMenuItem.Name = "PrintReportSelectiveToolStripMenuItem"
        Me.PrintReportSelectiveToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.PrintReportSelectiveToolStripMenuItem.Text = "Print Report (Selective)"
        '
        'SendSMSToolStripMenuItem
        '
        Me.SendSMSToolStripMenuItem.Name = "SendSMSToolStripMenuItem"
        Me.SendSMSToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.SendSMSToolStripMenuItem.Text = "Send SMS"
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = My.Resources.Resources._1
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblCol)
        Me.Panel3.Controls.Add(Me.btnCollection)
        Me.Panel3.Location = New System.Drawing.Point(396, 545)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(194, 49)
        Me.Panel3.TabIndex = 2
        '
        'lblCol
        '
        Me.lblCol.BackColor = System.Drawing.Color.Transparent
        Me.lblCol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCol.Font = New System.Drawing.Font("Courier New", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol.ForeColor = System.Drawing.Color.Crimson
        Me.lblCol.Location = New System.Drawing.Point(89, 12)
        Me.lblCol.Name = "lblCol"
        Me.lblCol.Size = New System.Drawing.Size(97, 25)
        Me.lblCol.TabIndex = 3
        Me.lblCol.Text = "Rs.0"
        Me.lblCol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCollection
        '
        Me.btnCollection.BackgroundImage = CType(resources.GetObject("btnCollection.BackgroundImage"), System.Drawing.Image)
        Me.btnCollection.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCollection.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCollection.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCollection.Location = New System.Drawing.Point(1, 1)
        Me.btnCollection.Name = "btnCollection"
        Me.btnCollection.Size = New System.Drawing.Size(190, 45)
        Me.btnCollection.TabIndex = 2
        Me.btnCollection.TabStop = False
        Me.btnCollection.Text = "Collection : "
        Me.btnCollection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCollection.UseVisualStyleBackColor = True
        '
        'pnlPrint
        '
        Me.pnlPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPrint.Controls.Add(Me.lblPatient)
        Me.pnlPrint.Controls.Add(Me.dgvPrint)
        Me.pnlPrint.Controls.Add(Me.lblPrint)
        Me.pnlPrint.Controls.Add(Me.btnCancel)
        Me.pnlPrint.Controls.Add(Me.btnPrint)
        Me.pnlPrint.Location = New System.Drawing.Point(130, 170)
        Me.pnlPrint.Name = "pnlPrint"
        Me.pnlPrint.Size = New System.Drawing.Size(391, 299)
        Me.pnlPrint.TabIndex = 113
        Me.pnlPrint.Visible = False
        '
        'lblPatient
        '
        Me.lblPatient.BackColor = System.Drawing.Color.Transparent
        Me.lblPatient.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatient.ForeColor = System.Drawing.Color.Navy
        Me.lblPatient.Location = New System.Drawing.Point(3, 7)
        Me.lblPatient.Name = "lblPatient"
        Me.lblPatient.Size = New System.Drawing.Size(383, 23)
        Me.lblPatient.TabIndex = 4
        Me.lblPatient.Text = "Label2"
        Me.lblPatient.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvPrint
        '
        Me.dgvPrint.AllowUserToAddRows = False
        Me.dgvPrint.AllowUserToDeleteRows = False
        Me.dgvPrint.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgvPrint.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPrint.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Chk1, Me.ProfileId, Me.ProfileName, Me.BioChem})
        Me.dgvPrint.Location = New System.Drawing.Point(3, 35)
        Me.dgvPrint.Name = "dgvPrint"
        Me.dgvPrint.ReadOnly = True
        Me.dgvPrint.RowHeadersVisible = False
        Me.dgvPrint.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgvPrint.Size = New System.Drawing.Size(383, 202)
        Me.dgvPrint.TabIndex = 0
        '
        'Chk1
        '
        Me.Chk1.HeaderText = "$"
        Me.Chk1.Name = "Chk1"
        Me.Chk1.ReadOnly = True
        Me.Chk1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Chk1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Chk1.Width = 30
        '
        'ProfileId
        '
        Me.ProfileId.HeaderText = "ProfileId"
        Me.ProfileId.Name = "ProfileId"
        Me.ProfileId.ReadOnly = True
        Me.ProfileId.Visible = False
        '
        'ProfileName
        '
        Me.ProfileName.HeaderText = "Profile Name"
        Me.ProfileName.Name = "ProfileName"
        Me.ProfileName.ReadOnly = True
        Me.ProfileName.Width = 350
        '
        'BioChem
        '
        Me.BioChem.HeaderText = "Bio Chemistry"
        Me.BioChem.Name = "BioChem"
        Me.BioChem.ReadOnly = True
        Me.BioChem.Visible = False
        '
        'lblPrint
        '
        Me.lblPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrint.ForeColor = System.Drawing.Color.DarkViolet
        Me.lblPrint.Location = New System.Drawing.Point(3, 240)
        Me.lblPrint.Name = "lblPrint"
        Me.lblPrint.Size = New System.Drawing.Size(383, 23)
        Me.lblPrint.TabIndex = 3
        Me.lblPrint.Text = "Press Up Arrow Key For Selection"
        Me.lblPrint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(198, 270)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(117, 270)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(-5, 526)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(596, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "{Ctrl+B} = Patient Bill, {Ctrl+V} = View Report, {Ctrl+P} = Print Report"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHelp
        '
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHelp.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.Blue
        Me.lblHelp.Location = New System.Drawing.Point(-5, 507)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(596, 20)
        Me.lblHelp.TabIndex = 7
        Me.lblHelp.Text = "{Ctrl+N} OR {F3} = New Entry, {Ctrl+E} OR {F4} = Edit Entry"
        Me.lblHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPatientRegistered
        '
        Me.lblPatientRegistered.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblPatientRegistered.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPatientRegistered.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPatientRegistered.Font = New System.Drawing.Font("Courier New", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatientRegistered.ForeColor = System.Drawing.Color.Firebrick
        Me.lblPatientRegistered.Image = My.Resources.Resources.BlueShadeBelow
        Me.lblPatientRegistered.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPatientRegistered.Location = New System.Drawing.Point(0, 0)
        Me.lblPatientRegistered.Name = "lblPatientRegistered"
        Me.lblPatientRegistered.Size = New System.Drawing.Size(589, 46)
        Me.lblPatientRegistered.TabIndex = 0
        Me.lblPatientRegistered.Text = "PATIENTS REGISTERED TODAY"
        Me.lblPatientRegistered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources._1
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnPatientReport)
        Me.Panel1.Location = New System.Drawing.Point(198, 545)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 49)
        Me.Panel1.TabIndex = 4
        '
        'btnPatientReport
        '
        Me.btnPatientReport.BackgroundImage = CType(resources.GetObject("btnPatientReport.BackgroundImage"), System.Drawing.Image)
        Me.btnPatientReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPatientReport.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPatientReport.ForeColor = System.Drawing.Color.Maroon
        Me.btnPatientReport.Location = New System.Drawing.Point(1, 1)
        Me.btnPatientReport.Name = "btnPatientReport"
        Me.btnPatientReport.Size = New System.Drawing.Size(195, 45)
        Me.btnPatientReport.TabIndex = 1
        Me.btnPatientReport.Text = "Patient Report"
        Me.btnPatientReport.UseVisualStyleBackColor = True
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblTotal.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Crimson
        Me.lblTotal.Location = New System.Drawing.Point(181, 56)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(17, 16)
        Me.lblTotal.TabIndex = 5
        Me.lblTotal.Text = "0"
        '
        'lblCollection
        '
        Me.lblCollection.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCollection.ForeColor = System.Drawing.Color.Maroon
        Me.lblCollection.Location = New System.Drawing.Point(200, 287)
        Me.lblCollection.Name = "lblCollection"
        Me.lblCollection.Size = New System.Drawing.Size(102, 27)
        Me.lblCollection.TabIndex = 1
        Me.lblCollection.Text = "0"
        Me.lblCollection.Visible = False
        '
        'dtpDate
        '
        Me.dtpDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.Location = New System.Drawing.Point(478, 53)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(105, 23)
        Me.dtpDate.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(86, 287)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 27)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Collection : Rs."
        Me.Label3.Visible = False
        '
        'dgvCollection
        '
        Me.dgvCollection.AllowUserToAddRows = False
        Me.dgvCollection.AllowUserToDeleteRows = False
        Me.dgvCollection.AllowUserToResizeColumns = False
        Me.dgvCollection.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.dgvCollection.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCollection.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PatientId, Me.PlusMinus, Me.InvoiceNo, Me.CaseNo, Me.PatientName, Me.ReferenceName, Me.Advance, Me.Discount, Me.Amount})
        Me.dgvCollection.Location = New System.Drawing.Point(2, 120)
        Me.dgvCollection.Name = "dgvCollection"
        Me.dgvCollection.ReadOnly = True
        Me.dgvCollection.RowHeadersVisible = False
        Me.dgvCollection.Size = New System.Drawing.Size(585, 385)
        Me.dgvCollection.TabIndex = 4
        '
        'PatientId
        '
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PatientId.DefaultCellStyle = DataGridViewCellStyle1
        Me.PatientId.HeaderText = "PatientId"
        Me.PatientId.Name = "PatientId"
        Me.PatientId.ReadOnly = True
        Me.PatientId.Visible = False
        '
        'PlusMinus
        '
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PlusMinus.DefaultCellStyle = DataGridViewCellStyle2
        Me.PlusMinus.HeaderText = ""
        Me.PlusMinus.Name = "PlusMinus"
        Me.PlusMinus.ReadOnly = True
        Me.PlusMinus.Width = 27
        '
        'InvoiceNo
        '
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvoiceNo.DefaultCellStyle = DataGridViewCellStyle3
        Me.InvoiceNo.HeaderText = "Invoice No."
        Me.InvoiceNo.Name = "InvoiceNo"
        Me.InvoiceNo.ReadOnly = True
        Me.InvoiceNo.Width = 45
        '
        'CaseNo
        '
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CaseNo.DefaultCellStyle = DataGridViewCellStyle4
        Me.CaseNo.HeaderText = "Lab No."
        Me.CaseNo.Name = "CaseNo"
        Me.CaseNo.ReadOnly = True
        Me.CaseNo.Width = 60
        '
        'PatientName
        '
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PatientName.DefaultCellStyle = DataGridViewCellStyle5
        Me.PatientName.HeaderText = "Patient Name"
        Me.PatientName.Name = "PatientName"
        Me.PatientName.ReadOnly = True
        Me.PatientName.Width = 213
        '
        'ReferenceName
        '
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ReferenceName.DefaultCellStyle = DataGridViewCellStyle6
        Me.ReferenceName.HeaderText = "Reference By"
        Me.ReferenceName.Name = "ReferenceName"
        Me.ReferenceName.ReadOnly = True
        Me.ReferenceName.Width = 200
        '
        'Advance
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = Nothing
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Advance.DefaultCellStyle = DataGridViewCellStyle7
        Me.Advance.HeaderText = "Paid"
        Me.Advance.Name = "Advance"
        Me.Advance.ReadOnly = True
        Me.Advance.Width = 45
        '
        'Discount
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.NullValue = Nothing
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Discount.DefaultCellStyle = DataGridViewCellStyle8
        Me.Discount.HeaderText = "Discount"
        Me.Discount.Name = "Discount"
        Me.Discount.ReadOnly = True
        Me.Discount.Width = 45
        '
        'Amount
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = Nothing
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Amount.DefaultCellStyle = DataGridViewCellStyle9
        Me.Amount.HeaderText = "Due Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.ReadOnly = True
        Me.Amount.Width = 67
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.Black
        Me.lblDate.Location = New System.Drawing.Point(329, 56)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(146, 16)
        Me.lblDate.TabIndex = 1
        Me.lblDate.Text = "REGISTERED DATE :"
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = My.Resources.Resources._1
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.btnPatientEntry)
        Me.Panel4.Location = New System.Drawing.Point(-1, 545)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(200, 49)
        Me.Panel4.TabIndex = 3
        '
        'btnPatientEntry
        '
        Me.btnPatientEntry.BackgroundImage = My.Resources.Resources._1
        Me.btnPatientEntry.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPatientEntry.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPatientEntry.ForeColor = System.Drawing.Color.Maroon
        Me.btnPatientEntry.Location = New System.Drawing.Point(1, 1)
        Me.btnPatientEntry.Name = "btnPatientEntry"
        Me.btnPatientEntry.Size = New System.Drawing.Size(196, 45)
        Me.btnPatientEntry.TabIndex = 0
        Me.btnPatientEntry.Text = "Patient Entry"
        Me.btnPatientEntry.UseVisualStyleBackColor = True
        '
        'lblTotalPatient
        '
        Me.lblTotalPatient.AutoSize = True
        Me.lblTotalPatient.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalPatient.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPatient.ForeColor = System.Drawing.Color.Black
        Me.lblTotalPatient.Location = New System.Drawing.Point(5, 56)
        Me.lblTotalPatient.Name = "lblTotalPatient"
        Me.lblTotalPatient.Size = New System.Drawing.Size(178, 16)
        Me.lblTotalPatient.TabIndex = 0
        Me.lblTotalPatient.Text = "PATIENTS REGISTERED :"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblPatientDetail)
        Me.Panel2.Location = New System.Drawing.Point(-2, 81)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(593, 36)
        Me.Panel2.TabIndex = 1
        '
        'lblPatientDetail
        '
        Me.lblPatientDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPatientDetail.Font = New System.Drawing.Font("Times New Roman", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatientDetail.ForeColor = System.Drawing.Color.Maroon
        Me.lblPatientDetail.Image = My.Resources.Resources.BlueShadeBelow
        Me.lblPatientDetail.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPatientDetail.Location = New System.Drawing.Point(-1, 2)
        Me.lblPatientDetail.Name = "lblPatientDetail"
        Me.lblPatientDetail.Size = New System.Drawing.Size(593, 36)
        Me.lblPatientDetail.TabIndex = 9
        Me.lblPatientDetail.Text = "Patient Details"
        Me.lblPatientDetail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TimerRefresh
        '
        Me.TimerRefresh.Interval = 5000
        '
        'btnSendSocket
        '
        Me.btnSendSocket.Location = New System.Drawing.Point(144, 593)
        Me.btnSendSocket.Name = "btnSendSocket"
        Me.btnSendSocket.Size = New System.Drawing.Size(75, 23)
        Me.btnSendSocket.TabIndex = 9
        Me.btnSendSocket.Text = "Send Socket"
        Me.btnSendSocket.UseVisualStyleBackColor = True
        Me.btnSendSocket.Visible = False
        '
        'mdiParent1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = My.Resources.Resources.K_Lab_BackGround_Flask10
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(985, 684)
        Me.Controls.Add(Me.btnSendSocket)
        Me.Controls.Add(Me.wbUpload)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.pnlCollection)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "mdiParent1"
        Me.Text = "K-Lab Software"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.pnlCollection.ResumeLayout(False)
        Me.pnlCollection.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pnlPrint.ResumeLayout(False)
        CType(Me.dgvPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvCollection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
