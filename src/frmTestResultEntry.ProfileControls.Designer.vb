Partial Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtExpenses As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblExpenses As System.Windows.Forms.Label
    Friend WithEvents cmbCaseNo As System.Windows.Forms.ComboBox
    Friend WithEvents dgvCatagory As System.Windows.Forms.DataGridView
    Friend WithEvents dgvTestGroup As System.Windows.Forms.DataGridView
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
    Private WithEvents txtSearchCatagory As System.Windows.Forms.TextBox
    Friend WithEvents lblPageBreak As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Private WithEvents cmbPageBreak As System.Windows.Forms.ComboBox
    Friend WithEvents btnCatagoryName As System.Windows.Forms.Button
    Friend WithEvents pnlCharges As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Chk As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Imag As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Title As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Remark As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents lblCatagory As System.Windows.Forms.Label
    Friend WithEvents lblmode As System.Windows.Forms.Label
End Class
