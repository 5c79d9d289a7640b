Partial Class frmReportConfiguration
    Inherits System.Windows.Forms.Form

    Private WithEvents lblmode As System.Windows.Forms.Label

    Private WithEvents btnDelete As System.Windows.Forms.Button

    Private WithEvents btnExit As System.Windows.Forms.Button

    Private WithEvents btnSave As System.Windows.Forms.Button

    Friend WithEvents btnUp As System.Windows.Forms.Button

    Friend WithEvents btnDown As System.Windows.Forms.Button

    Friend WithEvents pnlReport As System.Windows.Forms.Panel

    Friend WithEvents pnlUpDown As System.Windows.Forms.Panel

    Friend WithEvents dgvPatient As System.Windows.Forms.DataGridView

    Friend WithEvents cmbOption As System.Windows.Forms.ComboBox

    Friend WithEvents dgvTitle As System.Windows.Forms.DataGridView

    Friend WithEvents btnAddView As System.Windows.Forms.Button

    Friend WithEvents dgvTransaction As System.Windows.Forms.DataGridView

    Friend WithEvents dgvReport As System.Windows.Forms.DataGridView

    Friend WithEvents pnlFields As System.Windows.Forms.Panel

    Friend WithEvents pnlOption As System.Windows.Forms.Panel

    Friend WithEvents pnlButton As System.Windows.Forms.Panel

    Friend WithEvents pnlCollection As System.Windows.Forms.Panel

    Friend WithEvents TTableName As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents TTableShortName As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents TFieldName As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents TDescription As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents TDataType As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents TLength As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents TDecimal As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents TFormat As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents TAlignment As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents TGroup As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents TGroupTotal As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents TLastTotal As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents TRepeat As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents PTableName As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents PTableShortName As System.Windows.Forms.DataGridViewTextBoxColumn

    Friend WithEvents PFieldName As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
