' Holds the state of a Windows form: size values, font attributes kept as strings, a view and
' format selector, a loaded flag and eight boolean flags. The constructor builds the designer
' controls, and Dispose frees the designer's component container before the base form's resources.
Partial Public Class frmPatientReportSetting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private CW As Integer = Me.Width
    ''' <summary>
    ''' Field initializers run before InitializeComponent in New, so these size fields take the
    ''' form's size before any designer settings apply.
    ''' </summary>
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
    Private CurTNS As Boolean = False
    Private CurLEW As Boolean = False
    Private CurBNS As Boolean = False
    Private CurREW As Boolean = False
    Private CurTL As Boolean = False
    Private CurTR As Boolean = False
    Private CurBL As Boolean = False
    Private CurBR As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is freed only on an explicit Dispose (disposing True), and is
        ' skipped when the designer created none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, whatever the outcome of the check above.
        MyBase.Dispose(disposing)
    End Sub

End Class
