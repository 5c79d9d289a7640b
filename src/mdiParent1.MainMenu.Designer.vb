Partial Class mdiParent1
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents MastersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MstTestGroupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnitMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DoctorMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvestigationCatagoryMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransactionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubGroupMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompanyMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerUploadReport As System.Windows.Forms.Timer
    Friend WithEvents wbUpload As System.Windows.Forms.WebBrowser
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollectionReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommissionReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PatientBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupFooterSettingToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageHeaderSettingToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestResultEntryVedicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetSystemDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfileSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RS232ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RateMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UserRightsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogOffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountMasterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ItemMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
