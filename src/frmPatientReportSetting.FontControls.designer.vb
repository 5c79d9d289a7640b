Partial Class frmPatientReportSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dlgColor As System.Windows.Forms.ColorDialog
    Friend WithEvents pnlTestReport As System.Windows.Forms.Panel
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents lblItalic As System.Windows.Forms.Label
    Friend WithEvents lblUnderLine As System.Windows.Forms.Label
    Friend WithEvents lblBold As System.Windows.Forms.Label
    Friend WithEvents lblFontSize As System.Windows.Forms.Label
    Friend WithEvents lblFontName As System.Windows.Forms.Label
    Friend WithEvents txtNGroupname As System.Windows.Forms.TextBox
    Friend WithEvents txtCGroupName As System.Windows.Forms.TextBox
    Friend WithEvents chkIGroupName As System.Windows.Forms.CheckBox
    Friend WithEvents chkUGroupName As System.Windows.Forms.CheckBox
    Friend WithEvents chkBGroupName As System.Windows.Forms.CheckBox
    Friend WithEvents txtSGroupName As System.Windows.Forms.TextBox
    Friend WithEvents txtSTestName As System.Windows.Forms.TextBox
    Friend WithEvents txtNTestName As System.Windows.Forms.TextBox
    Friend WithEvents txtCTestName As System.Windows.Forms.TextBox
    Friend WithEvents chkITestName As System.Windows.Forms.CheckBox
    Friend WithEvents chkUTestName As System.Windows.Forms.CheckBox
    Friend WithEvents chkBTestName As System.Windows.Forms.CheckBox
    Friend WithEvents txtSTestHeading As System.Windows.Forms.TextBox
    Friend WithEvents txtNTestHeading As System.Windows.Forms.TextBox
    Friend WithEvents txtCTestHeading As System.Windows.Forms.TextBox
    Friend WithEvents chkITestHeading As System.Windows.Forms.CheckBox
    Friend WithEvents chkUTestHeading As System.Windows.Forms.CheckBox
    Friend WithEvents chkBTestHeading As System.Windows.Forms.CheckBox
    Friend WithEvents txtSSubGroupName As System.Windows.Forms.TextBox
    Friend WithEvents txtNSubGroupName As System.Windows.Forms.TextBox
    Friend WithEvents txtCSubGroupName As System.Windows.Forms.TextBox
    Friend WithEvents chkISubGroupName As System.Windows.Forms.CheckBox
    Friend WithEvents chkUSubGroupName As System.Windows.Forms.CheckBox
    Friend WithEvents chkBSubGroupName As System.Windows.Forms.CheckBox
    Friend WithEvents lblSubGroupName As System.Windows.Forms.Label
    Friend WithEvents lblGroupName As System.Windows.Forms.Label
    Friend WithEvents lblTestName As System.Windows.Forms.Label
    Friend WithEvents lblTestHeading As System.Windows.Forms.Label
    Friend WithEvents dlgFont As System.Windows.Forms.FontDialog
    Friend WithEvents cmbAGroupName As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlign As System.Windows.Forms.Label
    Friend WithEvents cmbATestName As System.Windows.Forms.ComboBox
    Friend WithEvents cmbATestHeading As System.Windows.Forms.ComboBox
    Friend WithEvents cmbASubGroupName As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAAbnormalValue As System.Windows.Forms.ComboBox
    Friend WithEvents lblAbnormalValue As System.Windows.Forms.Label
    Friend WithEvents txtSAbnormalValue As System.Windows.Forms.TextBox
    Friend WithEvents txtNAbnormalValue As System.Windows.Forms.TextBox
    Friend WithEvents txtCAbnormalValue As System.Windows.Forms.TextBox
    Friend WithEvents chkIAbnormalValue As System.Windows.Forms.CheckBox
    Friend WithEvents chkUAbnormalValue As System.Windows.Forms.CheckBox

End Class
