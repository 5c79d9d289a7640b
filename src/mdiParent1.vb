' Declares part of the mdiParent1 form, where the constructor builds the form through
' InitializeComponent and Dispose releases the component container before the base form cleans up.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Threading
Imports Microsoft.Win32
Imports System.Net.Mail
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mdiParent1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim DemoOrRegistered As String
    Dim mail As New MailMessage
    Dim SendSocketDetail As Boolean = True
    Dim BioChemistryExist As Boolean = False
    Dim SelectivePrintPatientId As String = ""
    Dim Day, Month, Year As String

    ''' <summary>
    ''' InitializeComponent has to run first so that the form's controls exist before anything uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, not on a finalizer pass,
        ' and components is checked for Nothing first.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
