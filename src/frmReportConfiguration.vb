' Declares a Windows form that holds report settings controls and the state fields behind them.
' The designer-style partial class owns a components container, which Dispose releases before
' handing off to the base form. The constructor builds the controls through InitializeComponent.
' The remaining fields start with defaults that name a table, a short alias, a field and a
' combined column key.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReportConfiguration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on explicit disposal (disposing True), not from a
        ' finalizer, and the Nothing check skips it when no container was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own window resources are released even
        ' when there is no components container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls with Handles clauses, and the Public ones can
    ''' also be reached from outside the form.
    ''' </summary>
    Public WithEvents lblDoctorName As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents comDoctorName As System.Windows.Forms.Label
    Private WithEvents btnShow As System.Windows.Forms.Button
    Public WithEvents grdDoctorName As Laboratory.gridtxt1
    Private WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Public WithEvents lblTo As System.Windows.Forms.Label
    Private WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Public WithEvents lblFrom As System.Windows.Forms.Label
    Private WithEvents chkPrintDueAmount As System.Windows.Forms.CheckBox
    Private WithEvents chkDoctorCharge As System.Windows.Forms.CheckBox
    Private WithEvents chkDueAmount As System.Windows.Forms.CheckBox
    Private WithEvents lblPercentage As System.Windows.Forms.Label
    Private WithEvents txtPercentage As System.Windows.Forms.TextBox
    Private WithEvents rdbTotalProfit As System.Windows.Forms.RadioButton
    Private WithEvents rdbTotalCharge As System.Windows.Forms.RadioButton
    Private WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents rdbSummary As System.Windows.Forms.RadioButton
    Private WithEvents rdbDetail As System.Windows.Forms.RadioButton
    Private WithEvents Label31 As System.Windows.Forms.Label
    Private WithEvents Label30 As System.Windows.Forms.Label
    Private WithEvents Label29 As System.Windows.Forms.Label
    Private WithEvents Label28 As System.Windows.Forms.Label
    Private WithEvents txtBottom As System.Windows.Forms.TextBox
    Private WithEvents Label18 As System.Windows.Forms.Label
    Private WithEvents txtTop As System.Windows.Forms.TextBox
    Private WithEvents Label20 As System.Windows.Forms.Label
    Private WithEvents txtRight As System.Windows.Forms.TextBox
    Private WithEvents Label21 As System.Windows.Forms.Label
    Private WithEvents Label22 As System.Windows.Forms.Label
    Private WithEvents txtLeft As System.Windows.Forms.TextBox
    Private WithEvents Label23 As System.Windows.Forms.Label
    Private WithEvents lblPaperSize As System.Windows.Forms.Label
    Private WithEvents cmbPaperSize As System.Windows.Forms.ComboBox
    Private WithEvents nudHeight As System.Windows.Forms.NumericUpDown
    Private WithEvents nudWidth As System.Windows.Forms.NumericUpDown
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents cmbOrientation As System.Windows.Forms.ComboBox
    Private WithEvents lblOrientation As System.Windows.Forms.Label
    Private WithEvents txtSize As System.Windows.Forms.TextBox
    Public WithEvents dgvGroup As System.Windows.Forms.DataGridView
    Private WithEvents txtGroup As System.Windows.Forms.TextBox
    Private WithEvents cmbGroup As System.Windows.Forms.ComboBox
    Private WithEvents txtColor As System.Windows.Forms.TextBox
    Private WithEvents btnClose As System.Windows.Forms.Button
    Public WithEvents pnlShow As System.Windows.Forms.Panel
    Private WithEvents lblFormatFrom As System.Windows.Forms.Label
    Private WithEvents lblFormatTo As System.Windows.Forms.Label
    Private WithEvents btnCancel As System.Windows.Forms.Button
    Private WithEvents btnOk As System.Windows.Forms.Button

    ''' <summary>
    ''' Dim at class level makes these fields Private to the form, and each instance gets its own
    ''' copy.
    ''' </summary>
    Dim entno As Integer
    Dim rowid As String
    Dim NewRow As Integer
    Dim AddRevision As Boolean
    ''' <summary>
    ''' Grpds is created with the form, so it holds an empty DataSet rather than Nothing until it is
    ''' reassigned.
    ''' </summary>
    Dim Grpds As DataSet = New DataSet
    Dim CdReportConfiguration As Integer = 0
    ''' <summary>
    ''' FormLoaded starts False for every new instance.
    ''' </summary>
    Dim FormLoaded As Boolean = False
    ''' <summary>
    ''' DetailSummary starts as "DTL" until something else assigns it.
    ''' </summary>
    Dim DetailSummary As String = "DTL"
    Dim CommonTableName As String = "MstPatient"
    Dim CommonShortName As String = "MPat1"
    Dim CommonFieldName As String = "PatientId"
    ''' <summary>
    ''' CommonCol equals CommonShortName, then CommonFieldName, then "00": "MPat1" + "PatientId" +
    ''' "00" gives "MPat1PatientId00", so changing either part means updating this literal too.
    ''' </summary>
    Dim CommonCol As String = "MPat1PatientId00"

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents control fields stay Nothing until
    ''' it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
