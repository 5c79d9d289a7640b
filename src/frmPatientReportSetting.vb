' Declares the fields of a Windows Forms dialog for report page settings: five header rows, each
' pairing a check box with a label, plus a rich text box; four margin text boxes inside a panel; a
' combo box and a further check box; and an image panel with size and location text boxes, two
' picture boxes and a file dialog for choosing pictures. Every control field is declared
' WithEvents, so handler methods can attach to its events with Handles clauses. Seven further
' fields at the end hold working state: an array, a rich text box, two picture boxes, two integer
' coordinates and a Boolean flag.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPatientReportSetting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls from here on are Friend, so any code in the same assembly can reach them, not only
    ''' this form.
    ''' </summary>
    Friend WithEvents rtbHeader5 As System.Windows.Forms.RichTextBox
    Friend WithEvents chkHeader5 As System.Windows.Forms.CheckBox
    Friend WithEvents lblHeader5 As System.Windows.Forms.Label
    Friend WithEvents chkHeader4 As System.Windows.Forms.CheckBox
    Friend WithEvents lblHeader4 As System.Windows.Forms.Label
    Friend WithEvents chkHeader3 As System.Windows.Forms.CheckBox
    Friend WithEvents lblHeader3 As System.Windows.Forms.Label
    Friend WithEvents chkHeader2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkHeader1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblHeader2 As System.Windows.Forms.Label
    Friend WithEvents lblHeader1 As System.Windows.Forms.Label
    Friend WithEvents btnHeader As System.Windows.Forms.Button
    Friend WithEvents btnMargin As System.Windows.Forms.Button
    Friend WithEvents pnlPageMargin As System.Windows.Forms.Panel
    Friend WithEvents txtRightMargin As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtLeftMargin As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtBottomMargin As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTopMargin As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbReportFormat As System.Windows.Forms.ComboBox
    Friend WithEvents chkPrintHighLow As System.Windows.Forms.CheckBox
    Friend WithEvents pnlImage As System.Windows.Forms.Panel
    Friend WithEvents grpSize As System.Windows.Forms.GroupBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtIWidth As System.Windows.Forms.TextBox
    Friend WithEvents txtIHeight As System.Windows.Forms.TextBox
    Friend WithEvents lblILeft As System.Windows.Forms.Label
    Friend WithEvents lblITop As System.Windows.Forms.Label
    Friend WithEvents grpLocation As System.Windows.Forms.GroupBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtILeft As System.Windows.Forms.TextBox
    Friend WithEvents txtITop As System.Windows.Forms.TextBox
    Friend WithEvents lblLLeft As System.Windows.Forms.Label
    Friend WithEvents lblTop1 As System.Windows.Forms.Label
    Friend WithEvents picImageH01 As System.Windows.Forms.PictureBox
    Friend WithEvents btnImageClose As System.Windows.Forms.Button
    Friend WithEvents btnImageSave As System.Windows.Forms.Button
    Friend WithEvents btnHeaderImage As System.Windows.Forms.Button
    Friend WithEvents btnImage As System.Windows.Forms.Button
    Friend WithEvents ofdImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnRemoveImage As System.Windows.Forms.Button
    Friend WithEvents pnlI As System.Windows.Forms.Panel
    ''' <summary>
    ''' The data set, its single table and two columns are held as form fields, so their contents
    ''' last as long as the form instance.
    ''' </summary>
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents picImageF01 As System.Windows.Forms.PictureBox
    Friend WithEvents btnFooterImage As System.Windows.Forms.Button
    Friend WithEvents btnInsertImage As System.Windows.Forms.Button

    ''' <summary>
    ''' At class level Dim means Private; the type is the base Array class, so the declaration fixes
    ''' neither element type nor rank.
    ''' </summary>
    Dim myPort As Array
    Private Rtb As RichTextBox
    ''' <summary>
    ''' Both fields are typed PictureBox despite their txt prefix, so only PictureBox references can
    ''' be assigned to them.
    ''' </summary>
    Private txtH01 As PictureBox
    Private txtF01 As PictureBox
    ''' <summary>
    ''' Two Integer coordinates, each zero until assigned.
    ''' </summary>
    Private txtptX As Integer
    Private txtptY As Integer
    ''' <summary>
    ''' Also Private through Dim, and False until assigned.
    ''' </summary>
    Dim MoveMode As Boolean
End Class
