' Holds the per-instance state of a Windows Form: flags, counters, range values, text buffers,
' data sets and database readers, each starting at a fixed default. The constructor builds the
' designer controls, and the Dispose override releases the designer component container before
' handing off to the base form.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Doctor2Enabled As Boolean = False
    Private CCIData As Boolean = False
    Private Row As Integer = 0
    Private EntNo As Integer = 0
    Private NormalRange As String = ""
    Private LowerRange As Double = 0
    Private UpperRange As Double = 0
    Private MinRange As Double = 0
    Private MaxRange As Double = 0
    Private Validation As Boolean = False
    Private DefaultValue As String = ""
    Private Result2 As String = ""
    Private Cost As Double = 0
    Private Remarks As String = ""
    Private Allow As Boolean = False
    Private dgvRow As Integer = 0
    Private ptSearch As Boolean = False
    Public EntryEditing As Boolean = False
    Public ResultFormLoaded As Boolean = False
    Private RefreshData As Boolean = False
    Private CndWhere As String = ""
    Private AddResult As Boolean = False
    Private HideTest As Boolean = False
    ''' <summary>
    ''' The DataSet is created once with each form instance, so it is never Nothing while the form
    ''' exists.
    ''' </summary>
    Private DsCatagory As New DataSet
    Private AddNewProfile As Boolean = False
    Private LoadingData As Boolean = False
    Private MailReport As Boolean = False
    Private CrSet As New DataSet
    Private PageUpPageDown As Boolean = False
    Private CostOn As String = "I"
    Private AskForResultSave As Boolean = False
    Private AskForPatientSave As Boolean = False
    Private TotalDlcCode As String = ""
    Private TotalDlcActive As Boolean = False
    Private TotalDlc As Integer = 0
    Private TotalDlcLastRow As Integer = 0
    Private TxtOrCmb As String = "T"
    Private PreviousResult As String = ""
    ''' <summary>
    ''' Dim at class level declares Private fields, the same access as the Private declarations
    ''' above.
    ''' </summary>
    Dim txtNormalRangeR As String = ""
    Dim txtNAR As String = ""
    Dim txtUnitNameR As String = ""
    Dim txtRemarksR As String = ""
    Dim txtUpperRangeR As String = ""
    Dim txtLowerRangeR As String = ""
    Dim txtMinRangeR As String = ""
    Dim txtMaxRangeR As String = ""
    Dim txtCatagoryId As String = ""
    Dim txtTestGroupId As String = ""
    Dim txtRevision As String = ""
    Dim txtTestId As String = ""
    Dim CatSetId As Integer = 0

    Dim DtCharge As New DataTable
    Private QuitFromSave As Boolean = False
    Private BioChemistryExist As Boolean = False
    Private SelectivePrintPatientId As String = ""
    Private NewLabGenerated As Boolean = False
    ''' <summary>
    ''' The readers and the adapter below start as Nothing, since no instance is created here.
    ''' </summary>
    Private DrCost, RangeDr As System.Data.Common.DbDataReader
    Private AdpCatagory As System.Data.Common.DbDataAdapter

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist before any other code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing check limits this cleanup to an explicit Dispose rather than finalization,
        ' and components stays Nothing when the designer added no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the Form still releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
