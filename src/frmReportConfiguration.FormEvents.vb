' Sets up a report configuration screen when it loads. It fills the option combo box with five
' fixed report codes and builds the columns of three grids, dgvReport, dgvGroup and dgvTitle,
' entirely in code rather than from a data source. Columns are looked up afterwards by their Name
' strings, so each name must match exactly between the Add calls and the Visible and Width lines.
' Several columns are kept hidden so they can carry key and layout values alongside the visible
' ones. The Escape key and the exit button share one path, which only sets the mode label back to
' VIEW, as clr also does.
Partial Public Class frmReportConfiguration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends Escape to the exit handler with the form as sender and empty event arguments, so
    ''' btnExit_Click must not rely on either argument. Other keys pass through untouched. A form's
    ''' KeyDown sees keys typed into child controls only when KeyPreview is on; otherwise it fires
    ''' only while the form itself has focus.
    ''' </summary>
    Private Sub frmReportConfiguration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            btnExit_Click(Me, System.EventArgs.Empty)
        End If
    End Sub
    ''' <summary>
    ''' Runs once per form instance, before the form is first shown. Every grid column here is
    ''' created and added in code, so running this body a second time on the same form would add
    ''' each column again.
    ''' </summary>
    Private Sub frmReportConfiguration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Places the panel at a fixed pixel position in the form's client area. The point is
        ' absolute, so resizing the form does not move the panel.
        pnlShow.Location = New Point(249, 550)
        ' The query text returns the id and name of every MstDoctor row whose IsActive flag is
        ' true, so inactive doctors are left out.
        grdDoctorName.DbQuery = "Select DoctorId,DoctorName From MstDoctor Where IsActive=True"
        '--------------COMBO1: 
        cmbOption.ValueMember = "Type"
        cmbOption.DisplayMember = "Option"
        ' An in-memory table with two string columns whose names must match ValueMember and
        ' DisplayMember exactly, or the value and display binding will not resolve them.
        Dim dt1 As New DataTable
        dt1.Columns.Add("Type", GetType(System.String))
        dt1.Columns.Add("Option", GetType(System.String))
        ' Row order is display order. With five rows bound, the first row, CLR, is the one
        ' selected when the form opens.
        dt1.Rows.Add("CLR", "Collection Report")
        dt1.Rows.Add("CMR", "Commission Report")
        dt1.Rows.Add("PTR", "Patient Report")
        dt1.Rows.Add("PRF", "Profile Master")
        dt1.Rows.Add("REF", "Reference Master")
        cmbOption.DataSource = dt1
        '-REPORT CONFIGURATION GRID:-------------------------------------------
        Dim ColReportConfiguration As New DataGridViewTextBoxColumn
        ColReportConfiguration.HeaderText = "CdReportConfiguration"
        ColReportConfiguration.Name = "CdReportConfiguration"

        Dim ColReportChk As New DataGridViewCheckBoxColumn
        ColReportChk.HeaderText = "$"
        ColReportChk.Name = "Chk"

        Dim ColReportSr As New DataGridViewTextBoxColumn
        ColReportSr.HeaderText = "Sr"
        ColReportSr.Name = "Sr"

        Dim ColReportTableName As New DataGridViewTextBoxColumn
        ColReportTableName.HeaderText = "Table Name"
        ColReportTableName.Name = "RTableName"

        Dim ColReportTableShortName As New DataGridViewTextBoxColumn
        ColReportTableShortName.HeaderText = "Table Short Name"
        ColReportTableShortName.Name = "RTableShortName"

        Dim ColReportFieldName As New DataGridViewTextBoxColumn
        ColReportFieldName.HeaderText = "Field Name"
        ColReportFieldName.Name = "RFieldName"

        Dim ColReportDescription As New DataGridViewTextBoxColumn
        ColReportDescription.HeaderText = "Description"
        ColReportDescription.Name = "RDescription"

        Dim ColReportDataType As New DataGridViewTextBoxColumn
        ColReportDataType.HeaderText = "Data Type"
        ColReportDataType.Name = "RDataType"

        Dim ColReportLength As New DataGridViewTextBoxColumn
        ColReportLength.HeaderText = "Length"
        ColReportLength.Name = "RLength"

        Dim ColReportDecimal As New DataGridViewTextBoxColumn
        ColReportDecimal.HeaderText = "Decimal"
        ColReportDecimal.Name = "RDecimal"

        Dim ColReportFormat As New DataGridViewTextBoxColumn
        ColReportFormat.HeaderText = "Format"
        ColReportFormat.Name = "RFormat"

        Dim ColReportAlignment As New DataGridViewTextBoxColumn
        ColReportAlignment.HeaderText = "Alignment"
        ColReportAlignment.Name = "RAlignment"

        Dim ColReportGroup As New DataGridViewTextBoxColumn
        ColReportGroup.HeaderText = "Group"
        ColReportGroup.Name = "RGroup"

        Dim ColReportGroupTotal As New DataGridViewTextBoxColumn
        ColReportGroupTotal.HeaderText = "Group Total"
        ColReportGroupTotal.Name = "RGroupTotal"

        Dim ColReportLastTotal As New DataGridViewTextBoxColumn
        ColReportLastTotal.HeaderText = "Last Total"
        ColReportLastTotal.Name = "RLastTotal"

        Dim ColReportRepeat As New DataGridViewTextBoxColumn
        ColReportRepeat.HeaderText = "Repeat"
        ColReportRepeat.Name = "RRepeat"

        Dim ColReportGroupBreak As New DataGridViewTextBoxColumn
        ColReportGroupBreak.HeaderText = "Group Break"
        ColReportGroupBreak.Name = "RGroupBreak"

        Dim ColReportVisible As New DataGridViewTextBoxColumn
        ColReportVisible.HeaderText = "Visible"
        ColReportVisible.Name = "RVisible"

        ' Add order fixes the left-to-right display order. The hidden key column comes first, and
        ' Sr is the first visible column.
        dgvReport.Columns.Add(ColReportConfiguration)
        dgvReport.Columns.Add(ColReportSr)
        dgvReport.Columns.Add(ColReportTableName)
        dgvReport.Columns.Add(ColReportTableShortName)
        dgvReport.Columns.Add(ColReportFieldName)
        dgvReport.Columns.Add(ColReportDescription)
        dgvReport.Columns.Add(ColReportDataType)
        dgvReport.Columns.Add(ColReportLength)
        dgvReport.Columns.Add(ColReportDecimal)
        dgvReport.Columns.Add(ColReportFormat)
        dgvReport.Columns.Add(ColReportAlignment)
        dgvReport.Columns.Add(ColReportGroup)
        dgvReport.Columns.Add(ColReportGroupTotal)
        dgvReport.Columns.Add(ColReportLastTotal)
        dgvReport.Columns.Add(ColReportRepeat)
        dgvReport.Columns.Add(ColReportGroupBreak)
        dgvReport.Columns.Add(ColReportVisible)

        ' These five columns stay in the grid to hold per-row values without showing them, and
        ' code can still read their cells by column name. Columns(name) returns Nothing for an
        ' unknown name, so renaming a column without updating these lines makes them throw.
        dgvReport.Columns("CdReportConfiguration").Visible = False
        dgvReport.Columns("RTableShortName").Visible = False
        dgvReport.Columns("RGroup").Visible = False
        dgvReport.Columns("RGroupBreak").Visible = False
        dgvReport.Columns("RVisible").Visible = False

        ' Widths are in pixels. Hidden columns get widths too, so they appear at 50 pixels if made
        ' visible later. The visible widths sum to 20+70+75+100+50+30+20+60+70+50+50+50 = 645
        ' pixels, before the row header.
        dgvReport.Columns("Sr").Width = 20
        dgvReport.Columns("RTableName").Width = 70
        dgvReport.Columns("RFieldName").Width = 75
        dgvReport.Columns("RDescription").Width = 100
        dgvReport.Columns("RDataType").Width = 50
        dgvReport.Columns("RLength").Width = 30
        dgvReport.Columns("RDecimal").Width = 20
        dgvReport.Columns("RFormat").Width = 60
        dgvReport.Columns("RAlignment").Width = 70
        dgvReport.Columns("RGroup").Width = 50
        dgvReport.Columns("RGroupTotal").Width = 50
        dgvReport.Columns("RLastTotal").Width = 50
        dgvReport.Columns("RRepeat").Width = 50
        dgvReport.Columns("RGroupBreak").Width = 50
        dgvReport.Columns("RVisible").Width = 50
        '-REPORT GROUP GRID:-------------------------------------------
        Dim ColGroupReportConfiguration As New DataGridViewTextBoxColumn
        ColGroupReportConfiguration.HeaderText = "CdReportConfiguration"
        ColGroupReportConfiguration.Name = "CdReportConfiguration"

        Dim ColGroupReportChk As New DataGridViewCheckBoxColumn
        ColGroupReportChk.HeaderText = "$"
        ColGroupReportChk.Name = "Chk"

        Dim ColGroupReportSr As New DataGridViewTextBoxColumn
        ColGroupReportSr.HeaderText = "Sr"
        ColGroupReportSr.Name = "Sr"

        Dim ColGroupReportTableName As New DataGridViewTextBoxColumn
        ColGroupReportTableName.HeaderText = "Table Name"
        ColGroupReportTableName.Name = "GTableName"

        Dim ColGroupReportTableShortName As New DataGridViewTextBoxColumn
        ColGroupReportTableShortName.HeaderText = "Table Short Name"
        ColGroupReportTableShortName.Name = "GTableShortName"

        Dim ColGroupReportFieldName As New DataGridViewTextBoxColumn
        ColGroupReportFieldName.HeaderText = "Field Name"
        ColGroupReportFieldName.Name = "GFieldName"

        Dim ColGroupReportDescription As New DataGridViewTextBoxColumn
        ColGroupReportDescription.HeaderText = "Description"
        ColGroupReportDescription.Name = "GDescription"

        Dim ColGroupReportDataType As New DataGridViewTextBoxColumn
        ColGroupReportDataType.HeaderText = "Data Type"
        ColGroupReportDataType.Name = "GDataType"

        Dim ColGroupReportLength As New DataGridViewTextBoxColumn
        ColGroupReportLength.HeaderText = "Length"
        ColGroupReportLength.Name = "GLength"

        Dim ColGroupReportDecimal As New DataGridViewTextBoxColumn
        ColGroupReportDecimal.HeaderText = "Decimal"
        ColGroupReportDecimal.Name = "GDecimal"

        Dim ColGroupReportFormat As New DataGridViewTextBoxColumn
        ColGroupReportFormat.HeaderText = "Format"
        ColGroupReportFormat.Name = "GFormat"

        Dim ColGroupReportAlignment As New DataGridViewTextBoxColumn
        ColGroupReportAlignment.HeaderText = "Alignment"
        ColGroupReportAlignment.Name = "GAlignment"

        Dim ColGroupReportGroup As New DataGridViewTextBoxColumn
        ColGroupReportGroup.HeaderText = "Group"
        ColGroupReportGroup.Name = "GGroup"

        Dim ColGroupReportGroupTotal As New DataGridViewTextBoxColumn
        ColGroupReportGroupTotal.HeaderText = "Group Total"
        ColGroupReportGroupTotal.Name = "GGroupTotal"

        Dim ColGroupReportLastTotal As New DataGridViewTextBoxColumn
        ColGroupReportLastTotal.HeaderText = "Last Total"
        ColGroupReportLastTotal.Name = "GLastTotal"

        Dim ColGroupReportRepeat As New DataGridViewTextBoxColumn
        ColGroupReportRepeat.HeaderText = "Repeat"
        ColGroupReportRepeat.Name = "GRepeat"

        Dim ColGroupReportGroupBreak As New DataGridViewTextBoxColumn
        ColGroupReportGroupBreak.HeaderText = "Group Break"
        ColGroupReportGroupBreak.Name = "GGroupBreak"

        Dim ColGroupReportVisible As New DataGridViewTextBoxColumn
        ColGroupReportVisible.HeaderText = "Visible"
        ColGroupReportVisible.Name = "GVisible"

        ' A button column where every button shows the word Format, because
        ' UseColumnTextForButtonValue makes each cell display the column's Text instead of its own
        ' value. Its header matches that of GFormat, so the grid shows two columns titled Format.
        Dim ColGroupReportFormat1 As New DataGridViewButtonColumn
        ColGroupReportFormat1.HeaderText = "Format"
        ColGroupReportFormat1.Name = "GFormat1"
        ColGroupReportFormat1.Text = "Format"
        ColGroupReportFormat1.UseColumnTextForButtonValue = True

        ' Font settings are held in plain text columns, one per property, so any value stored
        ' there is a string until code converts it.
        Dim ColGroupReportFontName As New DataGridViewTextBoxColumn
        ColGroupReportFontName.HeaderText = "Font Name"
        ColGroupReportFontName.Name = "GFName"

        Dim ColGroupReportFontSize As New DataGridViewTextBoxColumn
        ColGroupReportFontSize.HeaderText = "Font Size"
        ColGroupReportFontSize.Name = "GFSize"

        Dim ColGroupReportFontStyle As New DataGridViewTextBoxColumn
        ColGroupReportFontStyle.HeaderText = "Font Style"
        ColGroupReportFontStyle.Name = "GFStyle"

        Dim ColGroupReportFontUnderLine As New DataGridViewTextBoxColumn
        ColGroupReportFontUnderLine.HeaderText = "UnderLine"
        ColGroupReportFontUnderLine.Name = "GFUnderLine"

        Dim ColGroupReportFontItalic As New DataGridViewTextBoxColumn
        ColGroupReportFontItalic.HeaderText = "Italic"
        ColGroupReportFontItalic.Name = "GFItalic"

        Dim ColGroupReportFontColor As New DataGridViewTextBoxColumn
        ColGroupReportFontColor.HeaderText = "Color"
        ColGroupReportFontColor.Name = "GFColor"



        ' Eight description columns, P1, P2, S1 and S2 for both header and footer. Their header
        ' text is their name without the G prefix.
        Dim ColP1HeaderDescription As New DataGridViewTextBoxColumn
        ColP1HeaderDescription.HeaderText = "P1HeaderDescription"
        ColP1HeaderDescription.Name = "GP1HeaderDescription"

        Dim ColP2HeaderDescription As New DataGridViewTextBoxColumn
        ColP2HeaderDescription.HeaderText = "P2HeaderDescription"
        ColP2HeaderDescription.Name = "GP2HeaderDescription"

        Dim ColS1HeaderDescription As New DataGridViewTextBoxColumn
        ColS1HeaderDescription.HeaderText = "S1HeaderDescription"
        ColS1HeaderDescription.Name = "GS1HeaderDescription"

        Dim ColS2HeaderDescription As New DataGridViewTextBoxColumn
        ColS2HeaderDescription.HeaderText = "S2HeaderDescription"
        ColS2HeaderDescription.Name = "GS2HeaderDescription"

        Dim ColP1FooterDescription As New DataGridViewTextBoxColumn
        ColP1FooterDescription.HeaderText = "P1FooterDescription"
        ColP1FooterDescription.Name = "GP1FooterDescription"

        Dim ColP2FooterDescription As New DataGridViewTextBoxColumn
        ColP2FooterDescription.HeaderText = "P2FooterDescription"
        ColP2FooterDescription.Name = "GP2FooterDescription"

        Dim ColS1FooterDescription As New DataGridViewTextBoxColumn
        ColS1FooterDescription.HeaderText = "S1FooterDescription"
        ColS1FooterDescription.Name = "GS1FooterDescription"

        Dim ColS2FooterDescription As New DataGridViewTextBoxColumn
        ColS2FooterDescription.HeaderText = "S2FooterDescription"
        ColS2FooterDescription.Name = "GS2FooterDescription"

        ' Order matches the declarations: seventeen columns laid out like dgvReport, then the
        ' button, the six font columns and the eight description columns, 32 columns in all.
        dgvGroup.Columns.Add(ColGroupReportConfiguration)
        dgvGroup.Columns.Add(ColGroupReportSr)
        dgvGroup.Columns.Add(ColGroupReportTableName)
        dgvGroup.Columns.Add(ColGroupReportTableShortName)
        dgvGroup.Columns.Add(ColGroupReportFieldName)
        dgvGroup.Columns.Add(ColGroupReportDescription)
        dgvGroup.Columns.Add(ColGroupReportDataType)
        dgvGroup.Columns.Add(ColGroupReportLength)
        dgvGroup.Columns.Add(ColGroupReportDecimal)
        dgvGroup.Columns.Add(ColGroupReportFormat)
        dgvGroup.Columns.Add(ColGroupReportAlignment)
        dgvGroup.Columns.Add(ColGroupReportGroup)
        dgvGroup.Columns.Add(ColGroupReportGroupTotal)
        dgvGroup.Columns.Add(ColGroupReportLastTotal)
        dgvGroup.Columns.Add(ColGroupReportRepeat)
        dgvGroup.Columns.Add(ColGroupReportGroupBreak)
        dgvGroup.Columns.Add(ColGroupReportVisible)
        dgvGroup.Columns.Add(ColGroupReportFormat1)
        dgvGroup.Columns.Add(ColGroupReportFontName)
        dgvGroup.Columns.Add(ColGroupReportFontSize)
        dgvGroup.Columns.Add(ColGroupReportFontStyle)
        dgvGroup.Columns.Add(ColGroupReportFontUnderLine)
        dgvGroup.Columns.Add(ColGroupReportFontItalic)
        dgvGroup.Columns.Add(ColGroupReportFontColor)
        dgvGroup.Columns.Add(ColP1HeaderDescription)
        dgvGroup.Columns.Add(ColP2HeaderDescription)
        dgvGroup.Columns.Add(ColS1HeaderDescription)
        dgvGroup.Columns.Add(ColS2HeaderDescription)
        dgvGroup.Columns.Add(ColP1FooterDescription)
        dgvGroup.Columns.Add(ColP2FooterDescription)
        dgvGroup.Columns.Add(ColS1FooterDescription)
        dgvGroup.Columns.Add(ColS2FooterDescription)

        ' Unlike dgvReport, this grid keeps GGroupBreak and GVisible visible. It hides GLength,
        ' GGroup, GGroupTotal, GLastTotal and GRepeat instead, along with the key and short name
        ' columns.
        dgvGroup.Columns("CdReportConfiguration").Visible = False
        dgvGroup.Columns("GTableShortName").Visible = False
        dgvGroup.Columns("GLength").Visible = False
        dgvGroup.Columns("GGroup").Visible = False
        dgvGroup.Columns("GGroupTotal").Visible = False
        dgvGroup.Columns("GLastTotal").Visible = False
        dgvGroup.Columns("GRepeat").Visible = False

        ' GFormat is sized twice, and the later assignment wins, leaving it 50 pixels wide. The
        ' format button, font and description columns get no width here and keep the default
        ' column width.
        dgvGroup.Columns("Sr").Width = 20
        dgvGroup.Columns("GTableName").Width = 70
        dgvGroup.Columns("GFieldName").Width = 75
        dgvGroup.Columns("GDescription").Width = 100
        dgvGroup.Columns("GDataType").Width = 50
        dgvGroup.Columns("GLength").Width = 30
        dgvGroup.Columns("GDecimal").Width = 20
        dgvGroup.Columns("GFormat").Width = 60
        dgvGroup.Columns("GAlignment").Width = 70
        dgvGroup.Columns("GGroup").Width = 50
        dgvGroup.Columns("GGroupTotal").Width = 50
        dgvGroup.Columns("GLastTotal").Width = 50
        dgvGroup.Columns("GRepeat").Width = 50
        dgvGroup.Columns("GGroupBreak").Width = 50
        dgvGroup.Columns("GVisible").Width = 50
        dgvGroup.Columns("GFormat").Width = 50
        '-REPORT TITLE GRID:-------------------------------------------

        Dim ColTitleReportConfiguration As New DataGridViewTextBoxColumn
        ColTitleReportConfiguration.HeaderText = "CdReportConfiguration"
        ColTitleReportConfiguration.Name = "CdReportConfiguration"

        Dim ColSr As New DataGridViewTextBoxColumn
        ColSr.HeaderText = "Sr"
        ColSr.Name = "Sr"

        Dim ColReportName As New DataGridViewTextBoxColumn
        ColReportName.HeaderText = "Report Name"
        ColReportName.Name = "ReportName"

        Dim ColReportTitle As New DataGridViewTextBoxColumn
        ColReportTitle.HeaderText = "Report Title"
        ColReportTitle.Name = "ReportTitle"

        ' UseColumnTextForButtonValue puts the word Edit on every row's button, regardless of the
        ' cell's own value.
        Dim ColReportNameEdit As New DataGridViewButtonColumn
        ColReportNameEdit.HeaderText = "Edit"
        ColReportNameEdit.Name = "EditReport"
        ColReportNameEdit.Text = "Edit"
        ColReportNameEdit.UseColumnTextForButtonValue = True

        dgvTitle.Columns.Add(ColTitleReportConfiguration)
        dgvTitle.Columns.Add(ColSr)
        dgvTitle.Columns.Add(ColReportName)
        dgvTitle.Columns.Add(ColReportTitle)
        dgvTitle.Columns.Add(ColReportNameEdit)

        ' Set after the columns are added. A column's ToolTipText shows when the pointer rests on
        ' that column's header cell.
        ColReportName.ToolTipText = "Click To Enter Report Name "
        ColReportTitle.ToolTipText = "Click To Enter Report Title. It will be print on Report Heading "
        ColReportNameEdit.ToolTipText = "Double Click / Enter - For Report Change / Delete"


        ' The visible widths total 25+300+300+55 = 680 pixels before the row header. Full-row
        ' selection makes a click on any cell highlight the whole report row.
        dgvTitle.Columns("CdReportConfiguration").Visible = False
        dgvTitle.Columns("Sr").Width = 25
        dgvTitle.Columns("ReportName").Width = 300
        dgvTitle.Columns("ReportTitle").Width = 300
        dgvTitle.Columns("EditReport").Width = 55
        dgvTitle.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub

    ''' <summary>
    ''' Sets the mode label back to VIEW, the same single step the exit handler performs.
    ''' </summary>
    Private Sub clr()
        lblmode.Text = "VIEW"

    End Sub

    ''' <summary>
    ''' Only sets the mode label back to VIEW; this handler neither closes nor hides the form.
    ''' Escape reaches this same code through the KeyDown handler.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        lblmode.Text = "VIEW"
    End Sub

End Class
