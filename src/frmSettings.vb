' Declares the fields of a settings form that inherits Form and is marked as designer-generated.
' The controls are declared but not created here, so each field stays Nothing until something
' assigns it. The Crystal Reports, network, WMI and OLE DB imports are not used by these
' declarations.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports System.Net.NetworkInformation
Imports System.Management
Imports System.Data.OleDb

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because these controls are declared WithEvents, methods with a Handles clause for them
    ''' receive their events, and assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtAnalyzer As System.Windows.Forms.TextBox
    Friend WithEvents txtCellCounter As System.Windows.Forms.TextBox
    Friend WithEvents chkNoNegativeCommission As System.Windows.Forms.CheckBox
    Friend WithEvents cmbDoctorSortOrder As System.Windows.Forms.ComboBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents lblDoctorSortOrder As System.Windows.Forms.Label
    Friend WithEvents chkRateDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents pnlImage As System.Windows.Forms.Panel
    Friend WithEvents grpSize As System.Windows.Forms.GroupBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents grpLocation As System.Windows.Forms.GroupBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As Label
    Friend WithEvents PictureBox1 As Windows.Forms.PictureBox
    Friend WithEvents btnImageClose As Windows.Forms.Button
    Friend WithEvents btnImageSave As Windows.Forms.Button
    Friend WithEvents btnInsertImage As Windows.Forms.Button
    ''' <summary>
    ''' As an untyped Array, the element type is not fixed by this declaration.
    ''' </summary>
    Private myPort As Array  'COM Ports detected on system 
    ''' <summary>
    ''' Rtb is not declared WithEvents, so no Handles clause can bind to it, and any handlers must
    ''' be attached with AddHandler.
    ''' </summary>
    Private Rtb As RichTextBox
End Class
