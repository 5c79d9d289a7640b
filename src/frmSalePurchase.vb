' Holds the designer-managed half of a Windows form: the constructor builds its controls, Dispose
' releases them, and the fields declare a date picker, labels, a search button and the text
' columns of a line-item grid. It also keeps private form-level state: a script control and
' running numeric values.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class frmSalePurchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every control field stays Nothing until InitializeComponent runs, so this call must come
    ''' first.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose, not during finalization, and only
        ' if one was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form always runs its own cleanup, whether or not a container existed.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnSearch1 As System.Windows.Forms.Button
    ''' <summary>
    ''' The order of these column declarations does not set the order of the grid's columns.
    ''' </summary>
    Friend WithEvents Sr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pieces As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RatePer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CalculativeAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GSTPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GSTAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn

    Private TaxCalc As MSScriptControl.ScriptControl
    ''' <summary>
    ''' All five counters start at zero until assigned.
    ''' </summary>
    Private EntNo, BCOD, PCOD, DCOD, CCOD As Int32
    ''' <summary>
    ''' Decimal keeps money totals free of binary floating-point rounding.
    ''' </summary>
    Private NetTot As Decimal

End Class
