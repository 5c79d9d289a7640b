Public Class frmRDLC
    ''' <summary>
    ''' True from RenderingBegin until RenderingComplete; FormClosing reads it to refuse closing
    ''' while the viewer is rendering.
    ''' </summary>
    Dim ISRENDERING As Boolean = False
    ''' <summary>
    ''' Builds the viewer's local report from one table of the dataset plus the parameter rows, for
    ''' the caller to show afterwards.
    ''' </summary>
    Public Sub Show_Form(ByVal dtset As DataSet, ByVal xParm_Tbl As DataTable, ByVal xDsNm As String, ByVal xtbNm As String, ByVal xFileNm As String, ByVal xfpath As String)
        'Declare a datasource variable
        Try
            Dim datasource As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource

            Dim param(0) As Microsoft.Reporting.WinForms.ReportParameter
            Dim cnt As Integer = 0
            ' Only rows whose parm_PorT column is "P" become parameters, with column 0 as the name
            ' and column 1 as the value; for rows P, T, P, cnt ends at 2 and param holds two
            ' entries.
            For i = 0 To xParm_Tbl.Rows.Count - 1
                If xParm_Tbl.Rows(i)("parm_PorT").ToString() = "P" Then
                    ReDim Preserve param(cnt)
                    param(cnt) = New Microsoft.Reporting.WinForms.ReportParameter(xParm_Tbl.Rows(i).Item(0).ToString(), xParm_Tbl.Rows(i).Item(1).ToString())
                    cnt += 1
                End If
            Next

            ' For dataset name "ds" and table "Orders" this gives "ds_Orders", which the report
            ' definition must use as its dataset name.
            datasource.Name = xDsNm & "_" & xtbNm
            datasource.Value = dtset.Tables(xtbNm)

            ' Reset comes first, so data sources and settings from an earlier call do not pile up
            ' on the same viewer.
            rv.Reset()
            rv.LocalReport.DataSources.Add(datasource)
            rv.LocalReport.ReportEmbeddedResource = xFileNm
            rv.LocalReport.ReportPath = xfpath
            rv.DocumentMapCollapsed = True
            ' Parameters are applied last, once the report definition has been assigned.
            rv.LocalReport.SetParameters(param)

        Catch ex As Exception
            ' Any failure is only shown to the user.
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub frmRDLC_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub
    Private Sub frmRDLC_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ISRENDERING Then
            e.Cancel = True
        End If
    End Sub
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Wires rendering start and finish to keep ISRENDERING current.
        AddHandler rv.RenderingBegin, AddressOf rV_RenderingBegin
        AddHandler rv.RenderingComplete, AddressOf rV_RenderingComplete
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub rV_RenderingBegin(SENDER As Object, E As System.ComponentModel.CancelEventArgs) Handles rv.RenderingBegin
        ISRENDERING = True
    End Sub
    Private Sub rV_RenderingComplete(SENDER As Object, E As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles rv.RenderingComplete
        ISRENDERING = False
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets 100% zoom in print layout; errors here are swallowed silently.
        Try
            Dim rptPageSettings As System.Drawing.Printing.PageSettings = rv.LocalReport.GetDefaultPageSettings
            rv.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            rv.ZoomPercent = 100
            rv.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            rv.Refresh()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub DoClose(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub frmRDLC_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Maximizing on Shown enlarges the form once it first appears.
        Me.WindowState = FormWindowState.Maximized

    End Sub
End Class
