' Declares the settings form's private state (sizes, font attributes held as strings, view and
' format choices, a loaded flag) and builds its controls in the constructor.
Imports System.Drawing.Printing
Imports System.Drawing

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region " Private Declarations "

    ''' <summary>
    ''' Field initializers run before InitializeComponent, so these four capture the form's default
    ''' size, not its designed size.
    ''' </summary>
    Private CW As Integer = Me.Width
    Private CH As Integer = Me.Height
    Private IW As Integer = Me.Width
    Private IH As Integer = Me.Height

    Private fAlgn As String = ""
    Private fname As String = ""
    Private fsize As String = ""
    Private fbold As String = ""
    Private fUlin As String = ""
    Private fItal As String = ""
    Private fColr As String = ""

    Private LastView As Integer = 1
    Private PageSetting As String = ""
    Private Fmt As Integer = 1
    Private FormLoaded As Boolean = False
    Private DefaultFontName As String = "Courier New"

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on an explicit dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
