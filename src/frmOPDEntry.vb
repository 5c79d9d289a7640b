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

End Class
