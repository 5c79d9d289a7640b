Partial Class mdiParent1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Discount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CollectionReportToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommissionReportToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PatientReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApplicationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PatientReportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PatientBillToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SMSSettingToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EMailSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserRightsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetSystemDateToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RateMasterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfileMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReferenceMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfileNoteMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnitMasterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintReportSelectiveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlPrint As System.Windows.Forms.Panel
    Friend WithEvents dgvPrint As System.Windows.Forms.DataGridView
    Friend WithEvents Chk1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ProfileId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProfileName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BioChem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblPrint As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lblPatient As System.Windows.Forms.Label
    Friend WithEvents TimerRefresh As System.Windows.Forms.Timer
    Friend WithEvents CollectionmanMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OPDEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSendSocket As System.Windows.Forms.Button
End Class
