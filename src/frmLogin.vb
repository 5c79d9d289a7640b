' Login window that lets a user enter an ID and password, pick a company and check software and
' remote-support options. This part declares the window's controls, some keyboard-layout constants
' and Windows API calls, and the construction and disposal steps. Building the controls in the
' constructor must come before any event handler uses them.
Option Explicit On
Imports System.ComponentModel
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.DateTime
Imports System.Data.SqlClient
Imports System.Management
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLogin
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets subs with Handles clauses attach to their events;
    ''' each field stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbmobileno As System.Windows.Forms.Label
    Friend WithEvents lbpwd As System.Windows.Forms.Label
    Friend WithEvents lbuserid As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtpwd As System.Windows.Forms.TextBox
    Friend WithEvents txtsignin As System.Windows.Forms.Button
    Friend WithEvents txtuserid As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblproductversion As System.Windows.Forms.Label
    Friend WithEvents lblshowversion As System.Windows.Forms.Label
    Friend WithEvents combocmpny As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblStructure As System.Windows.Forms.Label
    Friend WithEvents lberrmsg As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlCompany As System.Windows.Forms.Panel
    Friend WithEvents lblSelectCompany As System.Windows.Forms.Label
    Friend WithEvents lblSoftwareTitle2 As System.Windows.Forms.Label
    Friend WithEvents dgvCompany As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnCheck As System.Windows.Forms.Button
    Friend WithEvents hdd As System.Windows.Forms.Label
    Friend WithEvents dgvSoft As System.Windows.Forms.DataGridView
    Friend WithEvents SoftwareName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents pnlExpand As System.Windows.Forms.Panel
    Friend WithEvents pnlCollapse As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlRemote As System.Windows.Forms.Panel
    Friend WithEvents btnSupremo As System.Windows.Forms.Button
    Friend WithEvents btnTeamViewer As System.Windows.Forms.Button
    Friend WithEvents btnAnyDesk As Button
    Friend WithEvents pnlAnyDesk As System.Windows.Forms.Panel
    Friend WithEvents pnlSupremo As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents pnlTeamViewer As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btncancel As Button

    ''' <summary>
    ''' A Windows keyboard layout name is eight hex characters plus a terminating null, so a buffer
    ''' passed to GetKeyboardLayoutName needs nine characters.
    ''' </summary>
    Const KL_NAMELENGTH As Integer = 9
    ' HKL_NEXT and HKL_PREV are defined for ActivateKeyboardLayout function
    Const HKL_NEXT = 1
    Const HKL_PREV = 0

    Dim LoginFormShown As Boolean = False

    ''' <summary>
    ''' Makes another layout active for the calling thread and returns the handle of the previous
    ''' layout, or zero on failure.
    ''' </summary>
    Private Declare Function ActivateKeyboardLayout Lib "user32" _
         (ByVal HKL As Integer, ByVal Flags As Integer) As Integer


    ''' <summary>
    ''' The argument is a thread identifier; passing zero returns the layout of the current thread.
    ''' </summary>
    Private Declare Function GetKeyboardLayout Lib "user32" _
        (ByVal dwLayout As Integer) As Integer


    ''' <summary>
    ''' The ANSI entry point is used, so VB marshals the String as an ANSI buffer and copies the
    ''' result back into it. The caller must pre-fill the string to at least KL_NAMELENGTH
    ''' characters so the API has room to write the name.
    ''' </summary>
    Private Declare Function GetKeyboardLayoutName Lib "user32" _
        Alias "GetKeyboardLayoutNameA" (ByVal pwszKLID As String) As Integer

    ''' <summary>
    ''' InitializeComponent runs first so every control field is set before any event handler can
    ''' touch it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call, so the components container is
        ' released only on that path and not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form then releases its window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
