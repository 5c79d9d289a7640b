' Stand-in for the Microsoft Report Viewer control (Microsoft.Reporting.WinForms), which no registry
' serves for net48 here. A renderer is not rebuilt: it keeps the report, data and parameters the
' program hands it, and "rendering" shows the report's name and parameters over a grid of the first
' data source.
Imports System.Collections.ObjectModel

Namespace Microsoft.Reporting.WinForms
    Public Enum ZoomMode
        FullPage
        PageWidth
        Percent
    End Enum

    Public Enum DisplayMode
        Normal
        PrintLayout
    End Enum

    Public Class ReportViewer
        Inherits System.Windows.Forms.UserControl

        Public Event RenderingBegin As System.ComponentModel.CancelEventHandler
        Public Event RenderingComplete As RenderingCompleteEventHandler

        Private ReadOnly caption As New Label With {.Dock = DockStyle.Top, .AutoSize = True}
        Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

        Public ReadOnly Property LocalReport As New LocalReport
        Public Property ZoomMode As ZoomMode = ZoomMode.Percent
        Public Property ZoomPercent As Integer = 100
        Public Property DocumentMapCollapsed As Boolean

        Public Sub New()
            Controls.Add(grid)
            Controls.Add(caption)
        End Sub

        ''' <summary>Drops the report, its data and parameters, and clears the view.</summary>
        Public Sub Reset()
            _LocalReport = New LocalReport
            caption.Text = ""
            grid.DataSource = Nothing
        End Sub

        ''' <summary>There is one layout here; switching to it shows the report, as the real control does.</summary>
        Public Sub SetDisplayMode(mode As DisplayMode)
            RefreshReport()
        End Sub

        Public Sub RefreshReport()
            Dim e As New System.ComponentModel.CancelEventArgs
            RaiseEvent RenderingBegin(Me, e)
            If e.Cancel Then Return
            With LocalReport
                caption.Text = If(.ReportPath, .ReportEmbeddedResource) & String.Concat(.Parameters.Select(Function(p) vbCrLf & p.Name & ": " & String.Join(", ", p.Values)))
                grid.DataSource = If(.DataSources.Count > 0, .DataSources(0).Value, Nothing)
            End With
            RaiseEvent RenderingComplete(Me, New RenderingCompleteEventArgs)
        End Sub
    End Class

    Public Delegate Sub RenderingCompleteEventHandler(sender As Object, e As RenderingCompleteEventArgs)
    Public Class RenderingCompleteEventArgs
        Inherits EventArgs
    End Class

    Public Class LocalReport
        Public Property ReportPath As String
        Public Property ReportEmbeddedResource As String
        Public ReadOnly Property DataSources As New Collection(Of ReportDataSource)
        Friend ReadOnly Parameters As New List(Of ReportParameter)

        Public Sub SetParameters(parameters As IEnumerable(Of ReportParameter))
            For Each p As ReportParameter In parameters
                If p Is Nothing Then Continue For
                Me.Parameters.RemoveAll(Function(q) String.Equals(q.Name, p.Name, StringComparison.OrdinalIgnoreCase))
                Me.Parameters.Add(p)
            Next
        End Sub

        Public Function GetDefaultPageSettings() As System.Drawing.Printing.PageSettings
            Return New System.Drawing.Printing.PageSettings
        End Function
    End Class

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object
        Public Sub New()
        End Sub
        Public Sub New(name As String, dataSourceValue As Object)
            Me.Name = name
            Value = dataSourceValue
        End Sub
    End Class

    Public Class ReportParameter
        Public ReadOnly Property Name As String
        Public ReadOnly Property Values As New List(Of String)
        Public Sub New(name As String, value As String)
            _Name = name
            Values.Add(value)
        End Sub
    End Class
End Namespace
