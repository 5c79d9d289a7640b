' Declares the controls and working state of a Windows Forms form, all as fields: labels, day and
' month text boxes, a check box, a tooltip and a grid, alongside an identifier string, a date, two
' script control instances, a data adapter and a currency manager.
Imports Microsoft.ReportingServices
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports System.Math
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.ReportingServices.ReportProcessing
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTestResultEntry
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblColCollectionman As System.Windows.Forms.Label
    Friend WithEvents lblCollectionMan As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents gridCollectionman As gridtxt1
    Friend WithEvents chkChangeLabNo As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtDays As System.Windows.Forms.TextBox
    Friend WithEvents txtMonths As System.Windows.Forms.TextBox
    Friend WithEvents lblDay As System.Windows.Forms.Label
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents lblYear As System.Windows.Forms.Label

    ''''''New 05-Dec-2013
    Dim TempId As String
    Dim ChangeDate As Date
    ''''''

    Public Rslt As MSScriptControl.ScriptControl
    ''' <summary>
    ''' Private second ScriptControl, unlike the public Rslt, so only this form's code can reach it.
    ''' </summary>
    Dim HCalc As MSScriptControl.ScriptControl
    ''' <summary>
    ''' Typed as the general DbDataAdapter base, so an adapter from any ADO.NET provider, including
    ''' the imported SqlClient, can be assigned.
    ''' </summary>
    Dim CrAdp As System.Data.Common.DbDataAdapter

    'Change 01st Feb 2016

    ''''''for change index from occuring entry leave function ...change 26 Nov 2016

    Private myCurrencyManager As CurrencyManager
End Class
