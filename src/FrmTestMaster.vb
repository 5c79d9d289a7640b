' Declares the controls and private working fields of a test master form, builds the controls
' through InitializeComponent at construction, and releases the designer's component container on
' disposal.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTestMaster
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnUp As Button
    Friend WithEvents btnDown As Button
    Friend WithEvents chkFullLength As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents cmbHematologyAnalyser As ComboBox
    Friend WithEvents txtHematologyCalculation As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents chkUnitIfNumeric As CheckBox
    Friend WithEvents chkDefaultValue As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents chkAbNormal As CheckBox
    Friend WithEvents chkCompulsory As CheckBox
    Friend WithEvents grdUnit As gridtxt1
    Friend WithEvents txtValue As TextBox
    Friend WithEvents cmbType As ComboBox
    Friend WithEvents txtGoToNext As TextBox
    ''' <summary>
    ''' Both datasets share this one declaration and start as Nothing.
    ''' </summary>
    Private dsTestGroup, dsUnit As DataSet
    Private entno As Integer
    Private rowid As String
    Private sql As String
    Private FormLoaded As Boolean = False
    ''' <summary>
    ''' Starting from an empty string rather than Nothing lets calls such as Length or concatenation
    ''' run before any text is stored.
    ''' </summary>
    Private ResultSMSText As String = ""

    ''' <summary>
    ''' The WithEvents control fields stay Nothing until InitializeComponent has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, and only when the designer
        ' created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in every case, whatever disposing is.
        MyBase.Dispose(disposing)
    End Sub
End Class
