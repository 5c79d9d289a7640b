Partial Class frmReportConfiguration
    Inherits System.Windows.Forms.Form

    Friend WithEvents PDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PDataType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PLength As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PDecimal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PFormat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PAlignment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PGroupTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PLastTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PRepeat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbReport As System.Windows.Forms.ComboBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtReport As System.Windows.Forms.TextBox
    Friend WithEvents pnlPageSetup As System.Windows.Forms.Panel

    Private WithEvents btnGroup As System.Windows.Forms.Button
    Friend WithEvents dlgFont As System.Windows.Forms.FontDialog
    Friend WithEvents ToolTipDranonor As System.Windows.Forms.ToolTip
    Friend WithEvents grpCommission As System.Windows.Forms.GroupBox
    Friend WithEvents btnUpTitle As System.Windows.Forms.Button
    Friend WithEvents btnDownTitle As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExportReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlImport As System.Windows.Forms.Panel
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Private WithEvents btnSaveNew As System.Windows.Forms.Button
    Friend WithEvents chkStaffExpenses As System.Windows.Forms.CheckBox
End Class
