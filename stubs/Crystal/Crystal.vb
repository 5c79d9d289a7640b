' Stand-in for SAP Crystal Reports (CrystalDecisions.*), which no registry serves. A renderer is not
' rebuilt: these classes take what the program hands them (report, data, formulas, options) and let its
' code run. Export writes that data as text to the export file (a plain PDF when PDF is asked),
' PrintToPrinter prints the same text, and the viewer shows the bound tables in a grid.
Imports System.Drawing
Imports System.Collections.ObjectModel
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.Shared
    Public Class ExportOptions
        Public Property ExportDestinationType As ExportDestinationType
        Public Property ExportFormatType As ExportFormatType
        Public Property DestinationOptions As Object
        Public Property FormatOptions As Object
    End Class
    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String
    End Class
    ''' <summary>
    ''' The format options have no members in this stub, while Crystal Reports' class has the page
    ''' range settings (FirstPageNumber, LastPageNumber, UsePageRange); Export here does not read
    ''' FormatOptions at all.
    ''' </summary>
    Public Class PdfRtfWordFormatOptions
    End Class
    Public Enum ExportDestinationType
        NoDestination = 0
        DiskFile = 1
    End Enum
    ''' <summary>
    ''' Only NoFormat and PortableDocFormat are defined here, while Crystal Reports' enum also lists
    ''' formats such as Excel and WordForWindows; Export here writes plain text for any format other
    ''' than PDF.
    ''' </summary>
    Public Enum ExportFormatType
        NoFormat = 0
        PortableDocFormat = 5
    End Enum
    ''' <summary>
    ''' Holds only the server name and password, while Crystal Reports' ConnectionInfo also carries
    ''' the database name, user ID and other connection fields.
    ''' </summary>
    Public Class ConnectionInfo
        Public Property ServerName As String
        Public Property Password As String
    End Class
    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo
    End Class
    ''' <summary>Margins in twips, as the report keeps them.</summary>
    Public Structure PageMargins
        Public leftMargin, topMargin, rightMargin, bottomMargin As Integer
    End Structure
    ''' <summary>The numbers are the printer's paper kinds (PaperSize.RawKind).</summary>
    Public Enum PaperSize
        DefaultPaperSize = 0
        PaperLetter = 1
        PaperA4 = 9
    End Enum
    Public Enum PaperOrientation
        DefaultPaperOrientation = 0
        Portrait = 1
        Landscape = 2
    End Enum
    Public Enum Alignment
        DefaultAlign = 0
        LeftAlign = 1
        HorizontalCenterAlign = 2
        RightAlign = 3
        Justified = 4
        [Decimal] = 5
    End Enum
    Public Class RequestContext
    End Class
    Public Interface IParameterField
        ReadOnly Property Name As String
    End Interface
End Namespace

Namespace CrystalDecisions.ReportSource
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String
    End Interface
    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class
End Namespace

Namespace CrystalDecisions.CrystalReports.Engine
    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Public ReadOnly Property FileName As String
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property Database As New Database
        Public ReadOnly Property PrintOptions As New PrintOptions
        Public ReadOnly Property ExportOptions As New ExportOptions
        ''' <summary>The tables handed over by SetDataSource, in order.</summary>
        Friend ReadOnly Data As New List(Of DataTable)

        ''' <summary>Keeps the path; there is no layout to read.</summary>
        Public Overridable Sub Load(filename As String)
            ' Crystal Reports opens the .rpt file at this point and raises an error if it cannot;
            ' this stub only keeps the path, so a wrong path goes unnoticed.
            _FileName = filename
        End Sub

        ''' <summary>Takes a DataSet (all its tables) or a single DataTable.</summary>
        Public Sub SetDataSource(dataSet As Object)
            Data.Clear()
            Database.Tables.Clear()
            If TypeOf dataSet Is DataSet Then
                Data.AddRange(CType(dataSet, DataSet).Tables.Cast(Of DataTable)())
            ElseIf TypeOf dataSet Is DataTable Then
                Data.Add(CType(dataSet, DataTable))
            Else
                ' Crystal Reports also takes other sources, such as an IDataReader or an
                ' IEnumerable of objects; this stub throws for anything that is not a DataSet or a
                ' DataTable.
                Throw New NotSupportedException("SetDataSource takes a DataSet or a DataTable.")
            End If
            For Each t As DataTable In Data
                Database.Tables.Add(New Table With {.Name = t.TableName})
            Next
        End Sub

        ''' <summary>Nothing to read again: the data is what SetDataSource was given.</summary>
        Public Overridable Sub Refresh()
        End Sub

        ''' <summary>Writes the report as text to the disk file named in ExportOptions.</summary>
        Public Overridable Sub Export()
            Dim disk = TryCast(ExportOptions.DestinationOptions, DiskFileDestinationOptions)
            If ExportOptions.ExportDestinationType <> ExportDestinationType.DiskFile OrElse disk Is Nothing OrElse String.IsNullOrEmpty(disk.DiskFileName) Then
                Throw New InvalidOperationException("Export needs a disk file destination with a file name.")
            End If
            If ExportOptions.ExportFormatType = ExportFormatType.PortableDocFormat Then
                WritePdf(disk.DiskFileName, AsText())
            Else
                IO.File.WriteAllText(disk.DiskFileName, AsText())
            End If
        End Sub

        ''' <summary>
        ''' Writes the text as a plain PDF: Courier lines on A4 pages, tabs shown as " | ", long
        ''' lines wrapped. No layout of the report is rebuilt.
        ''' </summary>
        Private Shared Sub WritePdf(path As String, text As String)
            Const PerPage As Integer = 90
            Dim lines As List(Of String) = PageLines(text)
            Dim pages As Integer = Math.Max(1, (lines.Count + PerPage - 1) \ PerPage)
            Dim objs As New List(Of String) From {
                "<< /Type /Catalog /Pages 2 0 R >>",
                "<< /Type /Pages /Count " & pages & " /Kids [" & String.Join(" ", Enumerable.Range(0, pages).Select(Function(i) (4 + 2 * i) & " 0 R")) & "] >>",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>"}
            For pg As Integer = 0 To pages - 1
                Dim c As New System.Text.StringBuilder("BT /F1 7 Tf 9 TL 28 814 Td" & vbLf)
                For Each l As String In lines.Skip(pg * PerPage).Take(PerPage)
                    Dim safe As New String(l.Select(Function(ch) If(AscW(ch) > 255, "?"c, ch)).ToArray())
                    c.Append("(").Append(safe.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")).Append(") '" & vbLf)
                Next
                c.Append("ET")
                objs.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * pg) & " 0 R >>")
                objs.Add("<< /Length " & c.Length & " >>" & vbLf & "stream" & vbLf & c.ToString() & vbLf & "endstream")
            Next
            Dim latin As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)
            Using f As New IO.FileStream(path, IO.FileMode.Create)
                Dim offsets As New List(Of Long)
                Dim put = Sub(x As String)
                              Dim b As Byte() = latin.GetBytes(x)
                              f.Write(b, 0, b.Length)
                          End Sub
                put("%PDF-1.4" & vbLf)
                For i As Integer = 0 To objs.Count - 1
                    offsets.Add(f.Position)
                    put((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
                Next
                Dim xref As Long = f.Position
                put("xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o As Long In offsets
                    put(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                put("trailer" & vbLf & "<< /Size " & (objs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            End Using
        End Sub

        Private Const PerLine As Integer = 128

        ''' <summary>The text's lines as the export and the print lay them out: tabs shown as " | ", lines wrapped at PerLine.</summary>
        Private Shared Function PageLines(text As String) As List(Of String)
            Dim lines As New List(Of String)
            For Each l As String In text.Replace(vbTab, " | ").Split(New String() {vbCrLf, vbLf, vbCr}, StringSplitOptions.None)
                Do
                    lines.Add(l.Substring(0, Math.Min(PerLine, l.Length)))
                    l = l.Substring(Math.Min(PerLine, l.Length))
                Loop While l.Length > 0
            Next
            Return lines
        End Function

        ''' <summary>Prints the report's text laid out as the export does, PerLine characters across the margins; the page range is not applied.</summary>
        Public Overridable Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            Dim lines As List(Of String) = PageLines(AsText())
            Dim at As Integer = 0
            Using doc As New Printing.PrintDocument
                doc.DocumentName = Title()
                PrintOptions.CopyTo(doc.PrinterSettings, doc.DefaultPageSettings)
                doc.PrinterSettings.Copies = CShort(Math.Max(1, nCopies))
                doc.PrinterSettings.Collate = collated
                AddHandler doc.BeginPrint, Sub(s, e) at = 0
                AddHandler doc.PrintPage,
                    Sub(s, e)
                        ' libgdiplus sets text on a printer's page in points, where the margins are in hundredths of an inch.
                        e.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
                        ' PerLine letters fit across the margins: a monospace letter is 0.6 of the font's size wide, rounded to whole hundredths.
                        Using f As New Font(FontFamily.GenericMonospace, (e.MarginBounds.Width \ PerLine) * 1.2F)
                            Dim y As Single = e.MarginBounds.Top
                            Dim h As Single = f.GetHeight(e.Graphics)
                            Do While at < lines.Count AndAlso y + h <= e.MarginBounds.Bottom
                                e.Graphics.DrawString(lines(at), f, Brushes.Black, e.MarginBounds.Left, y)
                                y += h : at += 1
                            Loop
                        End Using
                        e.HasMorePages = at < lines.Count
                    End Sub
                doc.Print()
            End Using
        End Sub

        Friend Function Title() As String
            Dim rc = TryCast(Me, ReportClass)
            If rc IsNot Nothing AndAlso Not String.IsNullOrEmpty(rc.ResourceName) Then Return rc.ResourceName
            Return If(FileName, Me.GetType().Name)
        End Function

        ''' <summary>The report as plain text: its name, the formula values and each table's rows.</summary>
        Friend Function AsText() As String
            Dim sb As New System.Text.StringBuilder
            sb.Append("Report: ").Append(Title()).Append(vbCrLf)
            For Each ff As FormulaFieldDefinition In DataDefinition.FormulaFields
                sb.Append(ff.Name).Append(" = ").Append(ff.Text).Append(vbCrLf)
            Next
            For Each t As DataTable In Data
                sb.Append(vbCrLf).Append("[").Append(t.TableName).Append("]").Append(vbCrLf)
                sb.Append(String.Join(vbTab, t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))).Append(vbCrLf)
                For Each r As DataRow In t.Rows
                    If r.RowState <> DataRowState.Deleted Then sb.Append(String.Join(vbTab, r.ItemArray.Select(Function(v) Convert.ToString(v)))).Append(vbCrLf)
                Next
            Next
            Return sb.ToString()
        End Function
    End Class

    Public Class ReportClass
        Inherits ReportDocument
        Public Overridable Property ResourceName As String
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
        Public Property PaperSize As PaperSize
        Public Property PaperOrientation As PaperOrientation
        Public ReadOnly Property PageMargins As PageMargins
        Private marginsApplied As Boolean

        Public Sub ApplyPageMargins(margins As PageMargins)
            _PageMargins = margins
            marginsApplied = True
        End Sub

        ''' <summary>Puts the report's printer, paper, orientation and margins into the given settings.</summary>
        Public Sub CopyTo(printer As Printing.PrinterSettings, page As Printing.PageSettings)
            If PrinterName <> "" Then printer.PrinterName = PrinterName
            If PaperOrientation <> PaperOrientation.DefaultPaperOrientation Then page.Landscape = (PaperOrientation = PaperOrientation.Landscape)
            If PaperSize <> PaperSize.DefaultPaperSize AndAlso printer.IsValid Then
                For Each ps As System.Drawing.Printing.PaperSize In printer.PaperSizes
                    If ps.RawKind = PaperSize Then page.PaperSize = ps : Exit For
                Next
            End If
            ' Twips to hundredths of an inch.
            If marginsApplied Then page.Margins = New Printing.Margins(CInt(PageMargins.leftMargin / 14.4), CInt(PageMargins.rightMargin / 14.4), CInt(PageMargins.topMargin / 14.4), CInt(PageMargins.bottomMargin / 14.4))
        End Sub

        Public Sub CopyFrom(printer As Printing.PrinterSettings, page As Printing.PageSettings)
            PrinterName = printer.PrinterName
            PaperOrientation = If(page.Landscape, PaperOrientation.Landscape, PaperOrientation.Portrait)
        End Sub
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections
        Public ReadOnly Property ReportObjects As New ReportObjects
    End Class

    ''' <summary>Sections by name or position, made when first asked for.</summary>
    Public Class Sections
        Inherits KeyedCollection(Of String, Section)
        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub
        Protected Overrides Function GetKeyForItem(item As Section) As String
            Return item.Name
        End Function
        Default Public Shadows ReadOnly Property Item(name As String) As Section
            Get
                If Not Contains(name) Then Add(New Section With {.Name = name})
                Return MyBase.Item(name)
            End Get
        End Property
        Default Public Shadows ReadOnly Property Item(index As Integer) As Section
            Get
                Do While Count <= index
                    Add(New Section With {.Name = "Section" & (Count + 1)})
                Loop
                Return MyBase.Item(index)
            End Get
        End Property
    End Class

    Public Class Section
        Public Property Name As String
        Public Property Height As Integer
        Public ReadOnly Property SectionFormat As New SectionFormat
    End Class
    Public Class SectionFormat
        Public Property EnableSuppress As Boolean
    End Class

    ''' <summary>Report objects by name, made when first asked for (as text objects).</summary>
    Public Class ReportObjects
        Inherits KeyedCollection(Of String, ReportObject)
        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub
        Protected Overrides Function GetKeyForItem(item As ReportObject) As String
            Return item.Name
        End Function
        Default Public Shadows ReadOnly Property Item(name As String) As ReportObject
            Get
                If Not Contains(name) Then Add(New TextObject With {.Name = name})
                Return MyBase.Item(name)
            End Get
        End Property
    End Class

    Public Class ReportObject
        Public Property Name As String
        Public Property Left As Integer
        Public Property Top As Integer
        Public Property Width As Integer
        Public Property Height As Integer
        Public ReadOnly Property ObjectFormat As New ObjectFormat
    End Class
    Public Class ObjectFormat
        Public Property EnableSuppress As Boolean
        Public Property HorizontalAlignment As Alignment
    End Class
    Public Class FieldObject
        Inherits ReportObject
        Public ReadOnly Property Font As Font = New Font(FontFamily.GenericSansSerif, 10)
        Public Property Color As Color = Color.Black
        Public Sub ApplyFont(font As Font)
            _Font = font
        End Sub
    End Class
    ''' <summary>Derives from FieldObject here, so that an object made on demand serves either kind.</summary>
    Public Class TextObject
        Inherits FieldObject
        Public Property Text As String
    End Class

    Public Class DataDefinition
        Public ReadOnly Property FormulaFields As New FormulaFieldDefinitions
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    Public Class FormulaFieldDefinitions
        Inherits KeyedCollection(Of String, FormulaFieldDefinition)
        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub
        Protected Overrides Function GetKeyForItem(item As FormulaFieldDefinition) As String
            Return item.Name
        End Function
        Default Public Shadows ReadOnly Property Item(name As String) As FormulaFieldDefinition
            Get
                If Not Contains(name) Then Add(New FormulaFieldDefinition With {.Name = name})
                Return MyBase.Item(name)
            End Get
        End Property
    End Class
    Public Class FormulaFieldDefinition
        Public Property Name As String
        Public Property Text As String
    End Class

    Public Class ParameterFieldDefinitions
        Inherits Collection(Of ParameterFieldDefinition)
        Default Public Shadows ReadOnly Property Item(index As Integer) As ParameterFieldDefinition
            Get
                Do While Count <= index
                    Add(New ParameterFieldDefinition With {.Name = "Parameter" & (Count + 1)})
                Loop
                Return MyBase.Item(index)
            End Get
        End Property
    End Class
    Public Class ParameterFieldDefinition
        Implements IParameterField
        Public Property Name As String Implements IParameterField.Name
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Collection(Of Table)
    End Class
    Public Class Table
        Public Property Name As String
        Public ReadOnly Property LogOnInfo As New TableLogOnInfo
        Public Sub ApplyLogOnInfo(logOnInfo As TableLogOnInfo)
            ' The info is only stored and no database is contacted, unlike Crystal Reports, which
            ' uses the log-on when the report reads its tables.
            _LogOnInfo = logOnInfo
        End Sub
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    ''' <summary>Shows the tables of the report it is given in a grid, one table at a time.</summary>
    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly bar As New ToolStrip
        Private ReadOnly btnPrint As New ToolStripButton("Print")
        Private ReadOnly cboTable As New ToolStripComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Private _ReportSource As Object

        ''' <summary>
        ''' These viewer settings, down to ViewTimeSelectionFormula, are only kept: the grid shows
        ''' every row of the bound tables with no group tree, while Crystal Reports' viewer filters
        ''' records by the selection formulas and can show the group tree.
        ''' </summary>
        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property ShowGroupTreeButton As Boolean
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String

        Public Sub New()
            bar.Items.AddRange(New ToolStripItem() {btnPrint, cboTable})
            Controls.Add(grid)
            Controls.Add(bar)
            AddHandler btnPrint.Click, Sub() PrintReport()
            AddHandler cboTable.SelectedIndexChanged, Sub() grid.DataSource = Report?.Data.ElementAtOrDefault(cboTable.SelectedIndex)
        End Sub

        Public Property ShowPrintButton As Boolean
            Get
                Return btnPrint.Available
            End Get
            Set(value As Boolean)
                btnPrint.Available = value
            End Set
        End Property

        Public Property ReportSource As Object
            Get
                Return _ReportSource
            End Get
            Set(value As Object)
                _ReportSource = value
                Bind()
            End Set
        End Property

        Private ReadOnly Property Report As CrystalReports.Engine.ReportDocument
            Get
                Return TryCast(_ReportSource, CrystalReports.Engine.ReportDocument)
            End Get
        End Property

        Private Sub Bind()
            cboTable.Items.Clear()
            grid.DataSource = Nothing
            If Report Is Nothing Then Return
            For Each t As DataTable In Report.Data
                cboTable.Items.Add(t.TableName)
            Next
            If cboTable.Items.Count > 0 Then cboTable.SelectedIndex = 0
        End Sub

        ''' <summary>Shows the report's tables again.</summary>
        Public Overrides Sub Refresh()
            Bind()
            MyBase.Refresh()
        End Sub

        Public Sub PrintReport()
            If Report Is Nothing Then Return
            Using dlg As New PrintDialog With {.AllowSomePages = True}
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
                Report.PrintOptions.PrinterName = dlg.PrinterSettings.PrinterName
                Report.PrintToPrinter(dlg.PrinterSettings.Copies, dlg.PrinterSettings.Collate, dlg.PrinterSettings.FromPage, dlg.PrinterSettings.ToPage)
            End Using
        End Sub

        ' The grid is one long page: the page keys scroll it.
        Public Sub ShowFirstPage()
            ScrollTo(0)
        End Sub
        Public Sub ShowLastPage()
            ScrollTo(grid.RowCount - 1)
        End Sub
        Public Sub ShowNextPage()
            ScrollTo(grid.FirstDisplayedScrollingRowIndex + grid.DisplayedRowCount(False))
        End Sub
        Public Sub ShowPreviousPage()
            ScrollTo(grid.FirstDisplayedScrollingRowIndex - grid.DisplayedRowCount(False))
        End Sub
        Private Sub ScrollTo(row As Integer)
            If grid.RowCount > 0 Then grid.FirstDisplayedScrollingRowIndex = Math.Max(0, Math.Min(row, grid.RowCount - 1))
        End Sub
    End Class
End Namespace
