Partial Class frmOPDEntry
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtPayableAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPayableAmount As System.Windows.Forms.Label
    Private WithEvents pnlSearch As System.Windows.Forms.Panel
    Private WithEvents btnExit2 As System.Windows.Forms.Button
    Private WithEvents dgvSearch As System.Windows.Forms.DataGridView
    Friend WithEvents grpSearchBy As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpShow As System.Windows.Forms.GroupBox
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents grpPatientName As System.Windows.Forms.GroupBox
    Friend WithEvents rdbCPatient As System.Windows.Forms.RadioButton
    Friend WithEvents rdbSPatient As System.Windows.Forms.RadioButton
    Friend WithEvents chkPatientName As System.Windows.Forms.CheckBox
    Friend WithEvents txtSearchPatientName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grpDoctorName As System.Windows.Forms.GroupBox
    Friend WithEvents rdbCReferenceBy As System.Windows.Forms.RadioButton
    Friend WithEvents chkReferenceBy As System.Windows.Forms.CheckBox
    Friend WithEvents rdbSReferenceBy As System.Windows.Forms.RadioButton
    Friend WithEvents txtSearchReferenceBy As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents grpMobileNo As System.Windows.Forms.GroupBox
    Friend WithEvents rdbCMobile As System.Windows.Forms.RadioButton
    Friend WithEvents chkMobileNo As System.Windows.Forms.CheckBox
    Friend WithEvents rdbSMobile As System.Windows.Forms.RadioButton
    Friend WithEvents txtSearchMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents grpDate As System.Windows.Forms.GroupBox
    Friend WithEvents chkDate As System.Windows.Forms.CheckBox
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtExpenses As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblExpenses As System.Windows.Forms.Label
    Friend WithEvents cmbCaseNo As System.Windows.Forms.ComboBox
    Friend WithEvents dgvCatagory As System.Windows.Forms.DataGridView
End Class
