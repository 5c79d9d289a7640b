Imports System.Drawing.Printing
Imports System.IO
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReport
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only a disposing call releases the designer components, but the base form's dispose runs
        ' in both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.crvReport = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.dlgPageSetup = New System.Windows.Forms.PageSetupDialog
        Me.SuspendLayout()
        '
        'crvReport
        '
        Me.crvReport.ActiveViewIndex = -1
        Me.crvReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crvReport.DisplayGroupTree = False
        Me.crvReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crvReport.Location = New System.Drawing.Point(0, 0)
        Me.crvReport.Name = "crvReport"
        Me.crvReport.SelectionFormula = ""
        Me.crvReport.ShowGroupTreeButton = False
        Me.crvReport.Size = New System.Drawing.Size(678, 401)
        Me.crvReport.TabIndex = 0
        Me.crvReport.ViewTimeSelectionFormula = ""
        '
        'frmReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(678, 401)
        Me.Controls.Add(Me.crvReport)
        Me.Name = "frmReport"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents crvReport As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents dlgPageSetup As System.Windows.Forms.PageSetupDialog

    Dim path As String
    Dim mail As New System.Net.Mail.MailMessage
    Dim dtsPatient As DataSet
    Dim PatientName As String = "", DoctorName As String = "'"
    Dim Usf As Module1.usrFont
    ''' <summary>
    ''' GWL_STYLE is the GetWindowLong index for a window's style, and the two flags are the
    ''' vertical and horizontal scroll-bar bits in that style.
    ''' </summary>
    Public Const GWL_STYLE As Integer = (-16)
    Public Const WS_VSCROLL As Integer = &H200000
    Public Const WS_HSCROLL As Integer = &H100000

    Declare Function GetWindowLong Lib "user32" Alias _
    "GetWindowLongA" (ByVal hwnd As IntPtr, ByVal _
    nIndex As Integer) As Integer

    Declare Function GetSystemMetrics Lib "user32.dll" _
    (ByVal nIndex As Integer) As Integer

    ''' <summary>
    ''' One report document serves both the format rebuild and the closing export, and it is
    ''' disposed whenever the form closes.
    ''' </summary>
    Dim crReport As New ReportDocument()
    Dim ReportName As String
    Dim GeneratePdf As Boolean = False
    Dim GenerateMail As Boolean = False
    Dim CrFormat As Integer = 1
    ''' <summary>
    ''' ChangeFormat does nothing while this flag is False.
    ''' </summary>
    Dim ReportFormLoaded As Boolean = False

#End Region

    ''' <summary>
    ''' When GeneratePdf is off, the report is only disposed. Otherwise it is first exported as a
    ''' PDF file into a TestReport folder under the startup folder.
    ''' </summary>
    Private Sub frmReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If GeneratePdf = False Then
            crReport.Dispose()
            Exit Sub
        End If
        Try
            Dim strPath As String = Application.StartupPath + "\TestReport"
            ' The folder is created on demand so the disk export has an existing directory to
            ' write into.
            If Not My.Computer.FileSystem.DirectoryExists(strPath) Then My.Computer.FileSystem.CreateDirectory(strPath)

            Dim dstrPath As String = strPath + "\"
            Dim dpdfname As String = Trim(OnlineLabId)
            ' For OnlineLabId " 42 " and ReportName "Bill", the name becomes "42_Bill.Pdf" after
            ' trimming.
            dpdfname = dpdfname + "_" + ReportName + ".Pdf"
            dstrPath &= dpdfname

            Dim DiskOp As New DiskFileDestinationOptions
            Dim PdfOp As New PdfRtfWordFormatOptions

            DiskOp.DiskFileName = dstrPath
            With crReport.ExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = DiskOp
                .FormatOptions = PdfOp
            End With
            crReport.Export()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            crReport.Dispose()
        End Try
        ' This reset happens only on the PDF path, because the early Exit Sub above skips it.
        SelectiveCatagory = ""
    End Sub

    Private Sub ChangeFormat(ByVal sender As Object, ByVal e As System.EventArgs)
        If ReportFormLoaded = False Then
            Exit Sub
        End If
        ' The sender's trimmed text is converted implicitly to Integer, so a non-numeric caption
        ' raises an exception here.
        CrFormat = sender.TEXT.TRIM
        ' AccessibleName chooses which report builder reruns. Any other name leaves crReport as it
        ' was before it is rebound to the viewer.
        If Me.AccessibleName = "PatientReport" Then
            PatientReport()
        ElseIf Me.AccessibleName = "PatientBill" Then
            PatientBill()
        End If

        crvReport.ReportSource = crReport

        crReport.Refresh()
        crvReport.Refresh()
        ' Two Tab keystrokes move keyboard focus forward after the refresh.
        SendKeys.Send("{Tab}")
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub DoSms(ByVal sender As Object, ByVal e As EventArgs)
        ' SMS sending runs only when IsSMS is exactly "Y", and the form's Tag is what gets handed
        ' to SendSms.
        If IsSMS <> "Y" Then
            MsgBox("This Facility is Not Available")
            Exit Sub
        End If

        SendSms(Me.Tag)
    End Sub

End Class
