' Builds RDLC report definition XML from up to four DataTables that describe the report page, the
' page header and footer items, the table columns and the grouping levels. Callers shape empty
' tables with the Create_*_DataTable methods and fill them with the Insert methods, which reduce
' enum choices to single letters. They then call one of three generators, which read row 0 of the
' report table and every row of the others and write the XML line by line through one
' StreamWriter. All three generators share HeaderFooter for the page sections, and small helpers
' that turn stored codes into element text. Each Create method must define its columns in the
' order its matching Insert method passes values, because rows are added by position.
Imports System.IO

''' <summary>
''' The class has no fields. Every method works only on the tables and writer passed to it, so one
''' instance can build any number of reports one after another.
''' </summary>
Public Class clsRDLC

    '=====================
    'Enum For RDLC Generation
    '=====================
    Public Enum ParameterOrTextbox
        ''' <summary>
        ''' insertData_Parameter keeps only the first letter of the member name, so Parameter,
        ''' TextBox and Line are stored as "P", "T" and "L". The generators and HeaderFooter test
        ''' these letters, so any new member must start with a different letter.
        ''' </summary>
        Parameter
        TextBox
        Line
    End Enum

    Public Enum HeaderOrFooter
        ''' <summary>
        ''' Stored as its first letter, "H" or "F". These are the same letters HeaderFooter receives
        ''' to choose the page section.
        ''' </summary>
        Header
        Footer
    End Enum

    Public Enum SumOrCount
        ''' <summary>
        ''' insertData_Field stores the first letter: None "N", Sum "S", Count "C", Average "A". The
        ''' generators turn "C" into a count over the first field, "A" into Avg, and "S" or any
        ''' other non-blank letter except "N" into Sum.
        ''' </summary>
        None
        Sum
        Count
        Average
    End Enum

    Public Enum Text_Align
        ''' <summary>
        ''' insertData_Field stores this as "L", "R" or "C". TextAlign turns the letter back into
        ''' the element word, and any other letter falls back to Left.
        ''' </summary>
        Left
        Right
        Center
    End Enum

    Public Enum Border_Style
        ''' <summary>
        ''' BorderStyle writes the member name without its two-character "e_" prefix, so e_Solid
        ''' appears as Solid. The text after the prefix must therefore be a valid border style word,
        ''' and e_None means that side is left out.
        ''' </summary>
        e_None
        e_Solid
        e_Dotted
        e_Dashed
        e_Groove
        e_Double
        e_Ridge
        e_Insert
        e_WindowInsert
        e_OutSet
    End Enum



    ''' <summary>
    ''' Adds the report-level columns, all typed as String, in the order InsertData_Report passes
    ''' its arguments. The generators read only row 0 of this table. A second call on the same table
    ''' throws, because the column collection rejects duplicate names.
    ''' </summary>
    Public Sub Create_Report_DataTable(ByVal Tbl As DataTable)

        Tbl.Columns.Add("File_Name", GetType(String))

        Tbl.Columns.Add("Ds_Name", GetType(String))

        Tbl.Columns.Add("Dt_Name", GetType(String))

        ' Grp_Nm and Grp_Brk are read only by Generate_Old_RDLC_File, which supports a single
        ' grouping level. The other two generators take their groups from the group table.
        Tbl.Columns.Add("Grp_Nm", GetType(String))

        Tbl.Columns.Add("Grp_Brk", GetType(String))

        ' Page size and margins are inch values kept as text. The generators add "in" when writing
        ' them, and Generate_RDLC_File also runs page width and the left and right margins through
        ' CDbl, so those must parse as numbers.
        Tbl.Columns.Add("Page_Height", GetType(String))

        Tbl.Columns.Add("Page_Width", GetType(String))

        Tbl.Columns.Add("Top_Margin", GetType(String))

        Tbl.Columns.Add("Left_Margin", GetType(String))

        Tbl.Columns.Add("Right_Margin", GetType(String))

        Tbl.Columns.Add("Bottom_Margin", GetType(String))

    End Sub

    ''' <summary>
    ''' Defines one row per page header or footer item. HeaderFooter turns each row into a textbox
    ''' bound to an expression, a textbox bound to a report parameter, or a line. Column order must
    ''' match the argument order of insertData_Parameter.
    ''' </summary>
    Public Sub Create_Parameter_DataTable(ByVal Tbl As DataTable)

        ' parm_Nm receives the composed name built by insertData_Parameter, for example
        ' "H_P_Title". It is used as the report item name and, for parameter rows, as the
        ' ReportParameter name as well.
        Tbl.Columns.Add("parm_Nm", GetType(String))

        ' The generators read this column as "parm_Vl". DataRow lookup by name falls back to a
        ' case-insensitive match, so the spelling difference still finds it. For textbox rows,
        ' HeaderFooter writes the value after "=" as an expression.
        Tbl.Columns.Add("parm_vl", GetType(String))

        ' Top, left, height and width are inch values as text. HeaderFooter also passes Top and
        ' Height through Val to work out the section height, so they should be plain numbers with
        ' a period as the decimal separator.
        Tbl.Columns.Add("parm_Top", GetType(String))

        Tbl.Columns.Add("parm_Lef", GetType(String))

        Tbl.Columns.Add("parm_Height", GetType(String))

        Tbl.Columns.Add("parm_Width", GetType(String))

        Tbl.Columns.Add("parm_F_Nm", GetType(String))

        Tbl.Columns.Add("parm_F_Sz", GetType(String))

        Tbl.Columns.Add("parm_F_Wt", GetType(String))

        Tbl.Columns.Add("parm_Al", GetType(String))

        ' parm_PorT holds P, T or L and parm_HorF holds H or F. These letters drive both the
        ' ReportParameters list and the HeaderFooter filtering.
        Tbl.Columns.Add("parm_PorT", GetType(String))

        Tbl.Columns.Add("parm_HorF", GetType(String))

    End Sub

    ''' <summary>
    ''' Defines one row per report column, and row order becomes column order. Index 0 is special:
    ''' counts, serial numbers and repeat-hiding all refer to the first field. Column order must
    ''' match insertData_Field.
    ''' </summary>
    Public Sub Create_Field_DataTable(ByVal Tbl As DataTable)

        Tbl.Columns.Add("Fld_Nm", GetType(String))

        ' Fld_HNm is the column heading text, written literally into the table header row.
        Tbl.Columns.Add("Fld_HNm", GetType(String))

        Tbl.Columns.Add("Fld_FNm", GetType(String))

        Tbl.Columns.Add("Fld_FSz", GetType(String))

        ' Fld_Wid is the column width in inches, written into TableColumns. Fld_Typ is a type
        ' letter ("T", "N" or "D") for FieldType and the numeric format rules.
        ' Generate_RDLC_Summary compares it against type names such as "Double" instead.
        Tbl.Columns.Add("Fld_Wid", GetType(String))

        Tbl.Columns.Add("Fld_Typ", GetType(String))

        Tbl.Columns.Add("Fld_Format", GetType(String))

        Tbl.Columns.Add("Fld_Ali", GetType(String))

        ' Fld_GTot1 holds the SumOrCount letter for group footers and Fld_LTot the letter for the
        ' table-wide footer. A blank or "N" produces an empty cell.
        Tbl.Columns.Add("Fld_GTot1", GetType(String))

        Tbl.Columns.Add("Fld_LTot", GetType(String))

        ' Fld_Rpt is the repeat flag for the detail row. Generate_RDLC_File and
        ' Generate_RDLC_Summary hide repeated values when it is "N".
        Tbl.Columns.Add("Fld_Rpt", GetType(String))

        Tbl.Columns.Add("Fld_Visible", GetType(String))

    End Sub

    ''' <summary>
    ''' Defines one row per grouping level. Row order is outer to inner, because the generators emit
    ''' TableGroups in row order and the innermost group ends up closest to the detail row. Column
    ''' order must match InsertGroup_Field.
    ''' </summary>
    Public Sub Create_Group_DataTable(ByVal Tbl As DataTable)

        Tbl.Columns.Add("Group_Order", GetType(String))

        Tbl.Columns.Add("Group_Name", GetType(String))

        Tbl.Columns.Add("Group_HName", GetType(String))

        ' Break and visibility are "Y"/"N" flags, compared after trimming. A heading hidden with
        ' "N" also suppresses that level's totals footer in Generate_RDLC_File.
        Tbl.Columns.Add("Group_Break", GetType(String))

        Tbl.Columns.Add("Group_Visible", GetType(String))

        ' Font settings are honoured only by Generate_RDLC_File. A blank name becomes Tahoma, and
        ' a blank or zero size becomes 12pt. Bold, underline and italic apply only when the flag
        ' is exactly "Y", and a color is written only when it contains "#".
        Tbl.Columns.Add("Group_FName", GetType(String))

        Tbl.Columns.Add("Group_FSize", GetType(String))

        Tbl.Columns.Add("Group_FStyle", GetType(String))

        Tbl.Columns.Add("Group_FUnderLine", GetType(String))

        Tbl.Columns.Add("Group_FItalic", GetType(String))

        Tbl.Columns.Add("Group_FColor", GetType(String))

        ' In Generate_RDLC_File the P1 and S1 header descriptions are joined before and after the
        ' group value in the group heading expression.
        Tbl.Columns.Add("Group_P1HeaderDescription", GetType(String))

        Tbl.Columns.Add("Group_S1HeaderDescription", GetType(String))

        Tbl.Columns.Add("Group_P1FooterDescription", GetType(String))

        Tbl.Columns.Add("Group_S1FooterDescription", GetType(String))

    End Sub

    ''' <summary>
    ''' Appends one row by position, so the argument order must match Create_Report_DataTable. Only
    ''' the first row is ever read, so extra rows do not change the output.
    ''' </summary>
    Public Sub InsertData_Report( _
          ByVal ReportDataTable As DataTable, ByVal ReportFileName As String, _
          ByVal DataSetName As String, ByVal DataTableName As String, _
          ByVal GroupName As String, ByVal GroupBreak As String, _
          ByVal PageHeight As String, ByVal PageWidth As String, _
          ByVal PageTopMargin As String, ByVal PageLeftMargin As String, _
          ByVal PageRightMargin As String, ByVal PageBottomMargin As String)

        ReportDataTable.Rows.Add( _
             ReportFileName, DataSetName, DataTableName, GroupName, _
             GroupBreak, PageHeight, PageWidth, PageTopMargin, PageLeftMargin, _
             PageRightMargin, PageBottomMargin)

    End Sub

    ''' <summary>
    ''' Appends one grouping level. Each call adds a level nested inside the ones added before it.
    ''' FSize is a Decimal and is stored as text because the column type is String.
    ''' </summary>
    Public Sub InsertGroup_Field( _
         ByVal GroupDataTable As DataTable, ByVal GroupOrder As String, _
         ByVal GroupName As String, ByVal GroupHeading As String, _
         ByVal GroupBreak As String, ByVal Visible As String, ByVal FName As String, ByVal FSize As Decimal, _
         ByVal FStyle As String, ByVal FUnderLine As String, ByVal FItalic As String, _
         ByVal FColor As String, ByVal P1HeaderDescription As String, _
         ByVal S1HeaderDescription As String, ByVal P1FooterDescription As String, _
         ByVal S1FooterDescription As String)

        GroupDataTable.Rows.Add(GroupOrder, GroupName, GroupHeading, GroupBreak, Visible, FName, FSize, FStyle, FUnderLine, FItalic, FColor, P1HeaderDescription, S1HeaderDescription, P1FooterDescription, S1FooterDescription)

    End Sub


    '============================================
    'Insert Data In DataTable For Parameters Data
    'ParamentOrTextbox:  0 = Parameter ; 1 = TextBox
    'ParamentOnHeaderOrFooter: 0 = Header ; 1 = Footer
    '============================================
    Public Sub insertData_Parameter(ByVal ParameterTable As DataTable, _
                                    ByVal ParameterName As String, _
                                    ByVal ParameterValue As String, _
                                    ByVal ParameterTop As String, _
                                    ByVal ParameterLeft As String, _
                                    ByVal ParameterHeight As String, _
                                    ByVal ParameterWidth As String, _
                                    ByVal ParameterFontName As String, _
                                    ByVal ParameterFontSize As String, _
                                    ByVal ParameterFontWeight As String, _
                                    ByVal ParameterFontAlign As String, _
                                    ByVal ParameterOrTextbox As ParameterOrTextbox, _
                                    ByVal ParameterOnHeaderOrFooter As HeaderOrFooter)

        ' The enum names are cut to their first letter. For example, TextBox on Footer gives "T"
        ' and "F", so a ParameterName of "Total" is stored as "F_T_Total".
        Dim ParameterOrTextboxValue As String = Microsoft.VisualBasic.Left(ParameterOrTextbox.ToString, 1)
        Dim ParameterOnHeaderOrFooterValue As String = Microsoft.VisualBasic.Left(ParameterOnHeaderOrFooter.ToString, 1)
        ' The prefix keeps a header item and a footer item with the same base name distinct, which
        ' is required because the stored name becomes a report item name. The two letters are also
        ' stored on their own so HeaderFooter can filter and branch without parsing the name.
        ParameterTable.Rows.Add( _
                     ParameterOnHeaderOrFooterValue & "_" & ParameterOrTextboxValue & "_" & ParameterName, ParameterValue, _
                     ParameterTop, ParameterLeft, ParameterHeight, _
                     ParameterWidth, ParameterFontName, _
                     ParameterFontSize, ParameterFontWeight, _
                     ParameterFontAlign, ParameterOrTextboxValue, ParameterOnHeaderOrFooterValue)

    End Sub

    '=======================
    'Insert Date In DataTable For Data Fields
    '=======================
    Public Sub insertData_Field(ByVal FieldTable As DataTable, _
                                ByVal FieldName As String, _
                                ByVal FieldTitle As String, _
                                ByVal FontName As String, _
                                ByVal FontSize As String, _
                                ByVal FontWidth As String, _
                                ByVal FieldType As String, _
                                ByVal TextFormat As String, _
                                ByVal TextAlign As Text_Align, _
                                ByVal GroupTotal As SumOrCount, _
                                ByVal LastTotal As SumOrCount, _
                                ByVal Repeat As String, _
                                ByVal visible As String)

        ' Enum arguments are reduced with Substring(0, 1): Right gives "R", Average gives "A" and
        ' None gives "N". FontWidth lands in Fld_Wid, which the generators use as the column width
        ' in inches, not as a font setting.
        FieldTable.Rows.Add( _
                         FieldName, FieldTitle, FontName, _
                         FontSize, FontWidth, FieldType, TextFormat, _
                         TextAlign.ToString.Substring(0, 1), GroupTotal.ToString.Substring(0, 1), _
                         LastTotal.ToString.Substring(0, 1), Repeat, visible)

    End Sub

    ''' <summary>
    ''' Writes a report definition for a table with any number of nested groups. It reads the page
    ''' settings from row 0 of ReportTable and copies the field rows into parallel arrays. It then
    ''' writes, in sequence: page setup, report parameters, the page header and footer, the dataset
    ''' field list, and the body table. The table holds group headers and footers, the detail row,
    ''' the column header row, the column widths and, when requested, a table-wide totals footer.
    ''' Nothing is escaped, so all stored text is copied into the XML exactly as given.
    ''' </summary>
    Public Sub Generate_RDLC_File(ByVal ReportTable As DataTable, _
                                  ByVal ParameterTable As DataTable, _
                                  ByVal FieldTable As DataTable, ByVal GroupTable As DataTable)

        Dim sw As StreamWriter
        ' Row 0 is read without a check, so an empty ReportTable throws here. "File_name" finds
        ' the File_Name column because DataRow name lookup falls back to a case-insensitive match.
        Dim ReportFileName As String = ReportTable.Rows(0)("File_name").ToString
        Dim DataSetName As String = ReportTable.Rows(0)("Ds_Name").ToString
        Dim DataTableName As String = ReportTable.Rows(0)("Dt_Name").ToString
        ' The dataset name joins the two parts with an underscore, for example "dsSales" and
        ' "Orders" give "dsSales_Orders". The body table binds to this same name, so the data
        ' supplied at render time must use it too.
        Dim RowFieldName As String = DataSetName & "_" & DataTableName
        Dim R_PageHeight As String = ReportTable.Rows(0)("Page_Height").ToString
        Dim R_PageWidth As String = ReportTable.Rows(0)("Page_Width").ToString
        Dim R_PageTopMargin, R_PageLeftMargin, R_PageRightMargin, R_PageBottomMargin As String

        R_PageTopMargin = ReportTable.Rows(0)("Top_Margin").ToString
        R_PageLeftMargin = ReportTable.Rows(0)("Left_Margin").ToString
        R_PageRightMargin = ReportTable.Rows(0)("Right_Margin").ToString
        R_PageBottomMargin = ReportTable.Rows(0)("Bottom_Margin").ToString

        ' Parallel arrays hold one slot per field row, so the same index refers to the same report
        ' column in every array.
        Dim F_Name(), F_DName(), F_FName(), F_FSize(), F_Al(), F_GTot1(), F_LTot(), F_Rpt() As String
        Dim F_Fm(), F_Wid(), F_Typ(), AddTotal, GrpTotal As String

        ' With no field rows the bounds become 0 To -1, which gives empty arrays. Every per-column
        ' loop below is then skipped.
        ReDim F_Name(0 To FieldTable.Rows.Count - 1)
        ReDim F_DName(0 To FieldTable.Rows.Count - 1)
        ReDim F_Typ(0 To FieldTable.Rows.Count - 1)
        ReDim F_Wid(0 To FieldTable.Rows.Count - 1)
        ReDim F_FName(0 To FieldTable.Rows.Count - 1)
        ReDim F_FSize(0 To FieldTable.Rows.Count - 1)
        ReDim F_Al(0 To FieldTable.Rows.Count - 1)
        ReDim F_Fm(0 To FieldTable.Rows.Count - 1)
        ReDim F_GTot1(0 To FieldTable.Rows.Count - 1)
        ReDim F_LTot(0 To FieldTable.Rows.Count - 1)
        ReDim F_Rpt(0 To FieldTable.Rows.Count - 1)

        ' GTot and LTot record whether any field has a group-total or table-total letter other
        ' than "N". These flags decide whether group footers and the table footer are written at
        ' all. A blank letter also sets them, since only "N" is excluded.
        Dim GTot As Boolean = False
        Dim LTot As Boolean = False
        For Ind As Integer = 0 To FieldTable.Rows.Count - 1
            F_Name(Ind) = FieldTable.Rows(Ind)("Fld_Nm").ToString
            F_DName(Ind) = FieldTable.Rows(Ind)("Fld_HNm").ToString
            F_FName(Ind) = FieldTable.Rows(Ind)("Fld_FNm").ToString
            F_FSize(Ind) = FieldTable.Rows(Ind)("Fld_FSz").ToString
            F_Al(Ind) = FieldTable.Rows(Ind)("Fld_Ali").ToString
            F_Wid(Ind) = FieldTable.Rows(Ind)("Fld_Wid").ToString
            F_Typ(Ind) = FieldTable.Rows(Ind)("Fld_Typ").ToString
            F_Fm(Ind) = FieldTable.Rows(Ind)("Fld_Format").ToString
            F_GTot1(Ind) = FieldTable.Rows(Ind)("Fld_GTot1").ToString
            If FieldTable.Rows(Ind)("Fld_GTot1").ToString <> "N" Then GTot = True
            F_LTot(Ind) = FieldTable.Rows(Ind)("Fld_LTot").ToString
            If FieldTable.Rows(Ind)("Fld_LTot").ToString <> "N" Then LTot = True
            F_Rpt(Ind) = FieldTable.Rows(Ind)("Fld_Rpt").ToString

        Next

        ' The StreamWriter constructor creates or overwrites the file at ReportFileName using
        ' UTF-8, which matches the encoding declared in the first line. The writer stays open
        ' until Close at the end of the method.
        sw = New StreamWriter(ReportFileName)
        sw.WriteLine("<?xml version=""1.0"" encoding=""utf-8""?>")
        sw.WriteLine("<Report xmlns=""http://schemas.microsoft.com/sqlserver/reporting/2005/01/reportdefinition"" xmlns:rd=""http://schemas.microsoft.com/SQLServer/reporting/reportdesigner"">")
        sw.WriteLine("<DataSources>")
        ' The data source has an empty connection string and the query below has empty
        ' CommandText. The definition therefore carries no query of its own, and rows for the
        ' dataset must be handed in by whatever renders the report.
        sw.WriteLine("<DataSource Name=""DummyDataSource"">")
        sw.WriteLine("<rd:DataSourceID>99e3908b-6377-496f-8fdf-3b71b96b5279</rd:DataSourceID>")
        sw.WriteLine("<ConnectionProperties>")
        sw.WriteLine("<DataProvider>SQL</DataProvider>")
        sw.WriteLine("<ConnectString />")
        sw.WriteLine("</ConnectionProperties>")
        sw.WriteLine("</DataSource>")
        sw.WriteLine("</DataSources>")
        sw.WriteLine("<InteractiveHeight>11in</InteractiveHeight>")
        ' InteractiveWidth follows the page width, while InteractiveHeight stays fixed at 11in.
        sw.WriteLine("<InteractiveWidth>" & R_PageWidth & "in</InteractiveWidth>")
        sw.WriteLine("<rd:DrawGrid>true</rd:DrawGrid>")
        sw.WriteLine("<rd:SnapToGrid>true</rd:SnapToGrid>")
        sw.WriteLine("<rd:ReportID>d0f3b57c-63b8-4efc-9d27-7f69cb54835e</rd:ReportID>")
        sw.WriteLine("<Language>en-US</Language>")
        ' Margins are trimmed before "in" is appended, so a stored " 0.5" is written as 0.5in.
        sw.WriteLine("<TopMargin>" & R_PageTopMargin.ToString.Trim & "in</TopMargin>")
        sw.WriteLine("<LeftMargin>" & R_PageLeftMargin.ToString.Trim & "in</LeftMargin>")
        sw.WriteLine("<RightMargin>" & R_PageRightMargin.ToString.Trim & "in</RightMargin>")
        sw.WriteLine("<BottomMargin>" & R_PageBottomMargin.ToString.Trim & "in</BottomMargin>")
        sw.WriteLine("<PageHeight>" & R_PageHeight & "in</PageHeight>")
        sw.WriteLine("<PageWidth>" & R_PageWidth & "in</PageWidth>")

        ' PaPa holds each parameter row's name and value, and PaPa_PorT holds its type letter.
        ' With zero rows the arrays are empty and the loop below does nothing.
        Dim PaPa(ParameterTable.Rows.Count - 1, 1), PaPa_PorT(ParameterTable.Rows.Count - 1) As String

        For n As Integer = 0 To ParameterTable.Rows.Count - 1
            PaPa(n, 0) = ParameterTable.Rows(n)("parm_Nm").ToString
            PaPa(n, 1) = ParameterTable.Rows(n)("parm_Vl").ToString
            PaPa_PorT(n) = ParameterTable.Rows(n)("parm_PorT").ToString
        Next

        sw.WriteLine("<ReportParameters>")
        ' PaPa.Length counts both columns, so Length / 2 is the row count. For example, 3 rows
        ' give Length 6 and n runs from 0 to 2. The division yields a Double that becomes the
        ' Integer loop bound.
        For n As Integer = 0 To PaPa.Length / 2 - 1

            ' Textbox rows ("T") and line rows ("L") need no ReportParameter. Only "P" rows
            ' declare one: a blank-allowed String parameter whose prompt is the composed name.
            If PaPa_PorT(n) = "T" Then
            ElseIf PaPa_PorT(n) = "P" Then
                sw.WriteLine("<ReportParameter Name=""" & PaPa(n, 0) & """>")
                sw.WriteLine("<DataType>String</DataType>")
                sw.WriteLine("<AllowBlank>true</AllowBlank>")
                sw.WriteLine("<Prompt>" & PaPa(n, 0) & "</Prompt>")
                sw.WriteLine("</ReportParameter>")
            End If
        Next
        sw.WriteLine("</ReportParameters>")

        ' The page header is written before the page footer, both from the same table.
        ' HeaderFooter keeps only the rows whose parm_HorF equals the letter passed in.
        HeaderFooter(sw, ParameterTable, "H")
        HeaderFooter(sw, ParameterTable, "F")

        sw.WriteLine("<DataSets>")
        sw.WriteLine("<DataSet Name=""" & RowFieldName & """>")
        sw.WriteLine("<Fields>")

        ' Each field becomes a dataset field whose DataField equals its name, so names must match
        ' the columns of the data supplied at render time. FieldType maps the type letter to the
        ' rd:TypeName.
        For m As Integer = 0 To F_Name.Length - 1
            sw.WriteLine("<Field Name=""" & F_Name(m) & """>")
            sw.WriteLine("<DataField>" & F_Name(m) & "</DataField>")
            sw.WriteLine("<rd:TypeName>" & FieldType(F_Typ(m)) & "</rd:TypeName>")
            sw.WriteLine("</Field>")
        Next

        sw.WriteLine("</Fields>")
        sw.WriteLine("<Query>")
        sw.WriteLine("<DataSourceName>DummyDataSource</DataSourceName>")
        sw.WriteLine("<CommandText/>")
        sw.WriteLine("<rd:UseGenericDesigner>true</rd:UseGenericDesigner>")
        sw.WriteLine("</Query>")
        sw.WriteLine("<rd:DataSetInfo>")
        sw.WriteLine("<rd:DataSetName>" & DataSetName & "</rd:DataSetName>")
        sw.WriteLine("<rd:TableName>" & DataTableName & "</rd:TableName>")
        sw.WriteLine("</rd:DataSetInfo>")
        sw.WriteLine("</DataSet>")
        sw.WriteLine("</DataSets>")
        sw.WriteLine("<Code />")
        ' The report width is page width minus the left and right margins; for example, 8.5 - 0.5
        ' - 0.5 gives 7in. CDbl parses with the current culture and throws on blank or non-numeric
        ' text.
        sw.WriteLine("<Width>" & CStr(CDbl(R_PageWidth) - CDbl(R_PageLeftMargin) - CDbl(R_PageRightMargin)) & "in</Width>")
        sw.WriteLine("<Body>")

        sw.WriteLine("<ReportItems>")
        sw.WriteLine("<Table Name=""table1"">")
        sw.WriteLine("<DataSetName>" & RowFieldName & "</DataSetName>")
        ' The table width is a fixed value. The real column widths come from the TableColumns
        ' section written after the header row.
        sw.WriteLine("<Width>5.55in</Width>")
        '========================================
        'Group Part Start

        If GroupTable.Rows.Count > 0 Then
            sw.WriteLine("<TableGroups>")
            For t As Integer = 0 To GroupTable.Rows.Count - 1
                sw.WriteLine("<TableGroup>")
                ' Level t is named "table1_Group1" followed by t, for example table1_Group10 and
                ' table1_Group11. The SrNo expression in the detail row builds the same names, so
                ' both places must change together.
                sw.WriteLine("<Grouping Name=""table1_Group1" & t.ToString.Trim & """>")
                sw.WriteLine("<GroupExpressions>")
                ' The group expression and the sort expression use the same field, so instances of
                ' each level come out in ascending order of that value within their parent group.
                sw.WriteLine("<GroupExpression>=Fields!" & GroupTable.Rows(t)("Group_Name").ToString.Trim & ".Value</GroupExpression>")
                sw.WriteLine("</GroupExpressions>")
                ' Only an exact "Y", after trimming, adds a page break before each group instance.
                If GroupTable.Rows(t)("Group_Break").ToString.Trim = "Y" Then sw.WriteLine("<PageBreakAtStart>true</PageBreakAtStart>")
                sw.WriteLine("</Grouping>")
                sw.WriteLine("<Sorting>")
                sw.WriteLine("<SortBy>")
                sw.WriteLine("<SortExpression>=Fields!" & GroupTable.Rows(t)("Group_Name").ToString.Trim & ".Value</SortExpression>")
                sw.WriteLine("<Direction>Ascending</Direction>")
                sw.WriteLine("</SortBy>")
                sw.WriteLine("</Sorting>")
                sw.WriteLine("<Header>")
                sw.WriteLine("<TableRows>")
                sw.WriteLine("<TableRow>")
                sw.WriteLine("<TableCells>")
                sw.WriteLine("<TableCell>")
                ' The heading is a single cell spanning every column, so ColSpan equals the number
                ' of fields.
                sw.WriteLine("<ColSpan>" & F_Name.Length.ToString.Trim & "</ColSpan>")
                sw.WriteLine("<ReportItems>")
                sw.WriteLine("<Textbox Name=""txtGrpNm1" & t.ToString.Trim & """>")
                sw.WriteLine("<rd:DefaultName>txtGrpNm1" & t.ToString.Trim & "</rd:DefaultName>")
                sw.WriteLine("<Style>")
                ' A color is written only when the stored text contains "#". Other values are
                ' dropped and the textbox keeps its default color.
                If GroupTable.Rows(t)("Group_FColor").ToString.Contains("#") Then
                    sw.WriteLine("<Color>" & GroupTable.Rows(t)("Group_FColor").ToString & "</Color>")
                End If
                If GroupTable.Rows(t)("Group_FName").ToString = "" Then
                    sw.WriteLine("<FontFamily>Tahoma</FontFamily>")
                Else
                    sw.WriteLine("<FontFamily>" & GroupTable.Rows(t)("Group_FName").ToString & "</FontFamily>")
                End If
                ' AndAlso stops the numeric test from running on an empty string. A blank or zero
                ' size falls back to 12pt.
                If GroupTable.Rows(t)("Group_FSize").ToString <> "" AndAlso CDbl(GroupTable.Rows(t)("Group_FSize").ToString) <> 0 Then
                    sw.WriteLine("<FontSize>" & Dbl(GroupTable.Rows(t)("Group_FSize").ToString) & "pt</FontSize>")
                Else
                    sw.WriteLine("<FontSize>12pt</FontSize>")
                End If
                sw.WriteLine("<TextAlign>Left</TextAlign>")
                If GroupTable.Rows(t)("Group_FStyle").ToString = "Y" Then
                    sw.WriteLine("<FontWeight>700</FontWeight>")
                End If
                sw.WriteLine("<Format>dd/MM/yy</Format>")
                If GroupTable.Rows(t)("Group_FUnderLine").ToString = "Y" Then
                    sw.WriteLine("<TextDecoration>Underline</TextDecoration>")
                End If
                If GroupTable.Rows(t)("Group_FItalic").ToString = "Y" Then
                    sw.WriteLine("<FontStyle>Italic</FontStyle>")
                End If
                ' Val returns Doubles that are narrowed to the Integer parameters. The result is
                ' 2pt padding on the left and right, 8pt on top and 2pt at the bottom.
                sw.WriteLine(Padding(Val("2"), Val("2"), Val("8"), Val("2")))
                sw.WriteLine("</Style>")

                sw.WriteLine("<CanGrow>true</CanGrow>")
                ' The heading expression joins the prefix, the group value and the suffix with +.
                ' For example, a prefix of "Region: " and a blank suffix give ="Region: " +
                ' Fields!Region.Value + "". The descriptions sit inside string literals, so they
                ' must not contain a double quote.
                sw.WriteLine("<Value>=""" & GroupTable.Rows(t)("Group_P1HeaderDescription").ToString & """ + " & "Fields!" & GroupTable.Rows(t)("Group_Name").ToString.Trim & ".Value" & " + """ & GroupTable.Rows(t)("Group_S1HeaderDescription").ToString & """</Value>")
                sw.WriteLine("</Textbox>")
                sw.WriteLine("</ReportItems>")
                sw.WriteLine("</TableCell>")
                sw.WriteLine("</TableCells>")
                ' ShowGrpHeading links the footer to the heading. A level marked "N" gets a hidden
                ' heading of zero height and, through the check below, no totals footer.
                Dim ShowGrpHeading As Boolean = True
                If GroupTable.Rows(t)("Group_Visible").ToString.Trim = "N" Then
                    sw.WriteLine("<Height>0.0in</Height>")
                    sw.WriteLine("<Visibility>")
                    sw.WriteLine("<Hidden>true</Hidden>")
                    sw.WriteLine("</Visibility>")
                    ShowGrpHeading = False
                Else
                    sw.WriteLine("<Height>0.30in</Height>")
                    sw.WriteLine("<Visibility>")
                    sw.WriteLine("<Hidden>false</Hidden>")
                    sw.WriteLine("</Visibility>")
                End If
                sw.WriteLine("</TableRow>")
                sw.WriteLine("</TableRows>")
                sw.WriteLine("</Header>")
                ' A group footer is written only when some field has a group total and this
                ' level's heading is shown.
                If GTot AndAlso ShowGrpHeading Then
                    sw.WriteLine("<Footer>")
                    sw.WriteLine("<TableRows>")
                    sw.WriteLine("<TableRow>")
                    sw.WriteLine("<TableCells>")
                    ' CNT becomes the 1-based position of the first field whose group-total letter
                    ' is not "N". For example, letters N, N, S give 3, and if every letter is "N"
                    ' it stays 0.
                    Dim CNT As Integer = 0
                    For Ind As Integer = 0 To F_GTot1.Length - 1
                        If F_GTot1(Ind) <> "N" Then
                            CNT = Ind + 1
                            Exit For
                        End If
                    Next
                    GrpTotal = "S"
                    For Ind As Integer = 0 To F_GTot1.Length - 1
                        sw.WriteLine("<TableCell>")
                        sw.WriteLine("<ReportItems>")
                        ' Cell names join the level index and the column index, for example level
                        ' 1 and column 2 give txt_Grp_F12. Report item names have to be unique
                        ' within the report.
                        sw.WriteLine("<Textbox Name=""txt_Grp_F" & t.ToString.Trim & Ind.ToString.Trim & """>")
                        sw.WriteLine("<rd:DefaultName>txt_Grp_F" & t.ToString.Trim & Ind.ToString.Trim & "</rd:DefaultName>")
                        sw.WriteLine("<Style>")
                        sw.WriteLine(Padding(Val("2"), Val("2"), Val("4"), Val("2")))
                        ' The condition holds for any non-empty letter, "N" included. So columns
                        ' without a total still get the top and bottom border, bold font and
                        ' alignment, while a blank letter gets padding only.
                        If F_GTot1(Ind) <> "" Or F_GTot1(Ind) = "N" Then
                            sw.WriteLine(BorderStyle(Border_Style.e_None, Border_Style.e_None, Border_Style.e_Solid, Border_Style.e_Solid))
                            sw.WriteLine("<FontFamily>" & F_FName(Ind) & "</FontFamily>")
                            sw.WriteLine("<FontSize>" & F_FSize(Ind) & "pt</FontSize>")
                            sw.WriteLine("<FontWeight>700</FontWeight>")
                            sw.WriteLine("<TextAlign>" & TextAlign(F_Al(Ind)) & "</TextAlign>")
                            If F_Fm(Ind) <> "" Then
                                ' For numeric fields ("N") the stored format is written only when
                                ' IsNumeric accepts it, otherwise the format "0" is used. For
                                ' example, "#,##0.00" fails IsNumeric and becomes "0". Other types
                                ' pass their format through unchanged.
                                If F_Typ(Ind) = "N" Then
                                    If IsNumeric(F_Fm(Ind)) Then
                                        sw.WriteLine("<Format>" & F_Fm(Ind) & "</Format>")
                                    Else
                                        sw.WriteLine("<Format>0</Format>")
                                    End If
                                Else
                                    sw.WriteLine("<Format>" & F_Fm(Ind) & "</Format>")
                                End If
                            End If
                        End If
                        sw.WriteLine("</Style>")
                        sw.WriteLine("<CanGrow>true</CanGrow>")
                        ' A blank letter or "N" leaves the cell empty. Every other letter produces
                        ' an aggregate expression.
                        If F_GTot1(Ind) = "" Or F_GTot1(Ind) = "N" Then
                            sw.WriteLine("<Value/>")
                        Else
                            ' "C" counts distinct values of the first field within the group,
                            ' whichever column the cell is in. "S" and any unrecognised letter
                            ' give Sum over this column, and "A" gives Avg.
                            If F_GTot1(Ind) = "C" Then
                                GrpTotal = "CountDistinct(Fields!" & F_Name(0) & ".Value)"
                            ElseIf F_GTot1(Ind) = "S" Then
                                GrpTotal = "Sum(Fields!" & F_Name(Ind) & ".Value)"
                            ElseIf F_GTot1(Ind) = "A" Then
                                GrpTotal = "Avg(Fields!" & F_Name(Ind) & ".Value)"
                            Else
                                GrpTotal = "Sum(Fields!" & F_Name(Ind) & ".Value)"
                            End If
                            sw.WriteLine("<Value>=" & GrpTotal & "</Value>")
                        End If
                        sw.WriteLine("</Textbox>")
                        sw.WriteLine("</ReportItems>")
                        sw.WriteLine("</TableCell>")
                    Next
                    sw.WriteLine("</TableCells>")
                    sw.WriteLine("<Height>0.25in</Height>")
                    sw.WriteLine("</TableRow>")
                    sw.WriteLine("</TableRows>")
                    sw.WriteLine("</Footer>")
                End If
                sw.WriteLine("</TableGroup>")
            Next
            sw.WriteLine("</TableGroups>")
        End If
        'Group Part End

        sw.WriteLine("<Details>")
        sw.WriteLine("<TableRows>")
        sw.WriteLine("<TableRow>")
        sw.WriteLine("<TableCells>")

        ' The detail row has one textbox per field. Each shows the field value, or a running
        ' serial number when the column is a SrNo column.
        For Ind As Integer = 0 To F_Name.Length - 1
            sw.WriteLine("<TableCell>")
            sw.WriteLine("<ReportItems>")
            sw.WriteLine("<Textbox Name=""txt_ColumnHeader" & Ind.ToString.Trim & """>")
            sw.WriteLine("<rd:DefaultName>txt_ColumnHeader" & Ind.ToString.Trim & "</rd:DefaultName>")
            ' A field with repeat flag "N" is hidden when field 0 equals the previous row's field
            ' 0 and this field also repeats. For numeric fields the test is instead that the value
            ' is 0. For example, two rows with the same order number in field 0 and the same
            ' customer show the customer only on the first row.
            If F_Rpt(Ind) = "N" Then
                sw.WriteLine("<Visibility>")
                Select Case F_Typ(Ind)
                    Case "N"
                        sw.WriteLine("<Hidden>=Fields!" & F_Name(Ind) & ".Value=0 and Previous(Fields!" & F_Name(0) & ".Value)=Fields!" & F_Name(0) & ".Value</Hidden>")
                    Case Else
                        sw.WriteLine("<Hidden>=Previous(Fields!" & F_Name(Ind) & ".Value)=Fields!" & F_Name(Ind) & ".Value and Previous(Fields!" & F_Name(0) & ".Value)=Fields!" & F_Name(0) & ".Value</Hidden>")

                End Select
                sw.WriteLine("</Visibility>")
            End If
            sw.WriteLine("<Style>")
            sw.WriteLine("<FontFamily>" & F_FName(Ind) & "</FontFamily>")
            sw.WriteLine("<FontSize>" & F_FSize(Ind) & "pt</FontSize>")
            sw.WriteLine("<TextAlign>" & TextAlign(F_Al(Ind)) & "</TextAlign>")
            If F_Fm(Ind) <> "" Then
                ' Same format rule as the group footer. A format text of "Count" is also sent to
                ' the numeric branch, where it fails IsNumeric and becomes "0".
                If F_Fm(Ind) = "Count" OrElse F_Typ(Ind) = "N" Then
                    If IsNumeric(F_Fm(Ind)) Then
                        sw.WriteLine("<Format>" & F_Fm(Ind) & "</Format>")
                    Else
                        sw.WriteLine("<Format>0</Format>")
                    End If
                Else
                    sw.WriteLine("<Format>" & F_Fm(Ind) & "</Format>")
                End If
            End If
            ' Padding omits zero sides, so this writes only 4pt on the right and 5pt on top.
            sw.WriteLine(Padding(Val("0"), Val("4"), Val("5"), Val("0")))
            sw.WriteLine("</Style>")

            sw.WriteLine("<CanGrow>true</CanGrow>")
            ' The serial-number test reads four characters starting at index 5, so a name such as
            ' "tbl1_SrNo" matches. Substring throws for any field name shorter than 9 characters,
            ' so every field name must be at least that long.
            If F_Name(Ind).Substring(5, 4) = "SrNo" Then
                ' Without groups, the serial number is a running count of distinct field-0 values
                ' over the whole dataset, because the scope is Nothing.
                If GroupTable.Rows.Count <= 0 Then
                    sw.WriteLine("<Value>=RunningValue(Fields!" & F_Name(0) & ".Value, countdistinct,Nothing)</Value>")
                Else
                    ' GrpNm starts at the innermost level, and the loop walks from inner to outer
                    ' levels, so it ends on the outermost level marked "Y". If no level is "Y" the
                    ' innermost is kept. For example, levels N, Y, Y give table1_Group11, so
                    ' numbering restarts in each instance of that level.
                    Dim GrpNm As String = "table1_Group1" & (GroupTable.Rows.Count - 1).ToString.Trim
                    For I3 As Integer = GroupTable.Rows.Count - 1 To 0 Step -1
                        If GroupTable.Rows(I3)("Group_Visible") = "Y" Then
                            GrpNm = "table1_Group1" & I3.ToString.Trim
                        End If
                    Next
                    sw.WriteLine("<Value>=RunningValue(Fields!" & F_Name(0) & ".Value, countdistinct,""" & GrpNm & """)</Value>")
                End If
            Else
                sw.WriteLine("<Value>=Fields!" & F_Name(Ind) & ".Value</Value>")
            End If

            sw.WriteLine("</Textbox>")
            sw.WriteLine("</ReportItems>")
            sw.WriteLine("</TableCell>")
        Next
        sw.WriteLine("</TableCells>")
        sw.WriteLine("<Height>0.25in</Height>")
        sw.WriteLine("</TableRow>")
        sw.WriteLine("</TableRows>")
        sw.WriteLine("</Details>")
        ' The table header row holds the literal column headings with top and bottom borders, and
        ' it repeats on each page.
        sw.WriteLine("<Header>")
        sw.WriteLine("<TableRows>")
        sw.WriteLine("<TableRow>")
        sw.WriteLine("<TableCells>")
        For Ind As Integer = 0 To F_DName.Length - 1
            sw.WriteLine("<TableCell>")
            sw.WriteLine("<ReportItems>")
            sw.WriteLine("<Textbox Name=""txt_Column" & Ind.ToString.Trim & """>")
            sw.WriteLine("<CanGrow>true</CanGrow>")
            ' Headings are written as literal values. A heading starting with "=" would be read by
            ' the renderer as an expression.
            sw.WriteLine("<Value>" & F_DName(Ind) & "</Value>")
            sw.WriteLine("<Style>")
            sw.WriteLine(BorderStyle(Border_Style.e_None, Border_Style.e_None, Border_Style.e_Solid, Border_Style.e_Solid))
            sw.WriteLine("<FontFamily>" & F_FName(Ind) & "</FontFamily>")
            sw.WriteLine("<FontSize>" & F_FSize(Ind) & "pt</FontSize>")
            sw.WriteLine("<TextAlign>" & TextAlign(F_Al(Ind)) & "</TextAlign>")
            sw.WriteLine(Padding(Val("2"), Val("2"), Val("2"), Val("2")))
            sw.WriteLine("</Style>")
            sw.WriteLine("</Textbox>")
            sw.WriteLine("</ReportItems>")
            sw.WriteLine("</TableCell>")
        Next
        sw.WriteLine("</TableCells>")
        sw.WriteLine("<Height>0.25in</Height>")
        sw.WriteLine("</TableRow>")
        sw.WriteLine("</TableRows>")
        sw.WriteLine("<RepeatOnNewPage>true</RepeatOnNewPage>")
        sw.WriteLine("</Header>")
        ' There is one TableColumn per field, in field order, with Fld_Wid as the width in inches.
        ' The count matches the cells in every row written above.
        sw.WriteLine("<TableColumns>")
        For Ind As Integer = 0 To F_Wid.Length - 1
            sw.WriteLine("<TableColumn>")
            sw.WriteLine("<Width>" & F_Wid(Ind) & "in</Width>")
            sw.WriteLine("</TableColumn>")
        Next
        sw.WriteLine("</TableColumns>")

        '===============================================================
        'Last Total Part Start
        If LTot Then

            ' The table-wide footer has one cell per field. AddTotal keeps the last expression
            ' produced, so the row is hidden only when no cell produced a total. For example,
            ' letters "" and "N" set LTot (the blank is not "N") but produce no expression, so the
            ' row is hidden.
            sw.WriteLine("<Footer>")
            sw.WriteLine("<TableRows>")
            sw.WriteLine("<TableRow>")
            sw.WriteLine("<TableCells>")

            AddTotal = ""
            For Ind As Integer = 0 To F_LTot.Length - 1
                sw.WriteLine("<TableCell>")
                sw.WriteLine("<ReportItems>")
                sw.WriteLine("<Textbox Name=""txt_Grp" & Ind.ToString.Trim & """>")
                sw.WriteLine("<rd:DefaultName>txt_Grp" & Ind.ToString.Trim & "</rd:DefaultName>")
                sw.WriteLine("<Style>")
                sw.WriteLine(BorderStyle(Border_Style.e_None, Border_Style.e_None, Border_Style.e_Solid, Border_Style.e_Solid))
                sw.WriteLine(Padding(Val("2"), Val("2"), Val("2"), Val("2")))
                ' Any non-blank letter, "N" included, gets bold font, size and alignment. A blank
                ' letter gets only the border and padding.
                If F_LTot(Ind) <> "" Then
                    sw.WriteLine("<FontWeight>700</FontWeight>")
                    sw.WriteLine("<FontFamily>" & F_FName(Ind) & "</FontFamily>")
                    sw.WriteLine("<FontSize>" & F_FSize(Ind) & "pt</FontSize>")
                    sw.WriteLine("<TextAlign>" & TextAlign(F_Al(Ind)) & "</TextAlign>")
                    If F_Fm(Ind) <> "" Then
                        If F_Typ(Ind) = "N" Then
                            If IsNumeric(F_Fm(Ind)) Then
                                sw.WriteLine("<Format>" & F_Fm(Ind) & "</Format>")
                            Else
                                sw.WriteLine("<Format>0</Format>")
                            End If
                        Else
                            sw.WriteLine("<Format>" & F_Fm(Ind) & "</Format>")
                        End If
                    End If
                End If
                sw.WriteLine("</Style>")
                sw.WriteLine("<CanGrow>true</CanGrow>")
                If F_LTot(Ind) = "" Or F_LTot(Ind) = "N" Then
                    sw.WriteLine("<Value/>")
                Else
                    ' The letters map as in the group footer, but here "C" counts distinct field-0
                    ' values across the whole dataset.
                    If F_LTot(Ind) = "C" Then
                        AddTotal = "CountDistinct(Fields!" & F_Name(0) & ".Value)"
                    ElseIf F_LTot(Ind) = "S" Then
                        AddTotal = "Sum(Fields!" & F_Name(Ind) & ".Value)"
                    ElseIf F_LTot(Ind) = "A" Then
                        AddTotal = "Avg(Fields!" & F_Name(Ind) & ".Value)"
                    Else
                        AddTotal = "Sum(Fields!" & F_Name(Ind) & ".Value)"
                    End If
                    sw.WriteLine("<Value>=" & AddTotal & "</Value>")
                End If
                sw.WriteLine("</Textbox>")
                sw.WriteLine("</ReportItems>")
                sw.WriteLine("</TableCell>")
            Next
            sw.WriteLine("</TableCells>")
            sw.WriteLine("<Height>0.25in</Height>")
            sw.WriteLine("<Visibility>")
            If AddTotal = "" Then
                sw.WriteLine("<Hidden>true</Hidden>")
            Else
                sw.WriteLine("<Hidden>false</Hidden>")
            End If

            sw.WriteLine("</Visibility>")
            sw.WriteLine("</TableRow>")
            sw.WriteLine("</TableRows>")
            sw.WriteLine("</Footer>")
        End If
        'Last Total Part End
        '===============================================================

        sw.WriteLine("</Table>")
        sw.WriteLine("</ReportItems>")
        ' The body height is a fixed 0.75in. The table's textboxes are set to CanGrow, so only
        ' their heights adjust to content.
        sw.WriteLine("<Height>0.75in</Height>")
        sw.WriteLine("</Body>")
        sw.WriteLine("</Report>")
        ' Close flushes the buffered text and releases the file. Nothing after this point writes
        ' to it.
        sw.Close()

    End Sub

    ''' <summary>
    ''' Writes a simpler report with at most one grouping level, taken from Grp_Nm and Grp_Brk in
    ''' the report table rather than from a group table. Compared with Generate_RDLC_File it uses
    ''' fixed widths and always writes a group footer (when grouped) and the table footer. It counts
    ''' with Count instead of CountDistinct, passes formats through without the numeric check, and
    ''' numbers rows with RowNumber.
    ''' </summary>
    Public Sub Generate_Old_RDLC_File(ByVal ReportTable As DataTable, _
                                      ByVal ParameterTable As DataTable, _
                                      ByVal FieldTable As DataTable)

        Dim sw As StreamWriter
        Dim ReportFileName As String = ReportTable.Rows(0)("File_name").ToString
        Dim DataSetName As String = ReportTable.Rows(0)("Ds_Name").ToString
        Dim DataTableName As String = ReportTable.Rows(0)("Dt_Name").ToString
        Dim RowFieldName As String = DataSetName & "_" & DataTableName
        ' An empty Grp_Nm means no grouping. A value of "Y" in Grp_Brk adds a page break before
        ' each group instance.
        Dim GroupName As String = ReportTable.Rows(0)("Grp_Nm").ToString
        Dim GroupBreak As String = ReportTable.Rows(0)("Grp_Brk").ToString
        Dim R_PageHeight As String = ReportTable.Rows(0)("Page_Height").ToString
        Dim R_PageWidth As String = ReportTable.Rows(0)("Page_Width").ToString
        Dim R_PageTopMargin, R_PageLeftMargin, R_PageRightMargin, R_PageBottomMargin As String

        R_PageTopMargin = ReportTable.Rows(0)("Top_Margin").ToString
        R_PageLeftMargin = ReportTable.Rows(0)("Left_Margin").ToString
        R_PageRightMargin = ReportTable.Rows(0)("Right_Margin").ToString
        R_PageBottomMargin = ReportTable.Rows(0)("Bottom_Margin").ToString

        Dim F_Name(), F_DName(), F_FName(), F_FSize(), F_Al(), F_GTot1(), F_LTot(), F_Rpt() As String
        Dim F_Fm(), F_Wid(), F_Typ(), AddTotal, GrpTotal As String

        ReDim F_Name(0 To FieldTable.Rows.Count - 1)
        ReDim F_DName(0 To FieldTable.Rows.Count - 1)
        ReDim F_Typ(0 To FieldTable.Rows.Count - 1)
        ReDim F_Wid(0 To FieldTable.Rows.Count - 1)
        ReDim F_FName(0 To FieldTable.Rows.Count - 1)
        ReDim F_FSize(0 To FieldTable.Rows.Count - 1)
        ReDim F_Al(0 To FieldTable.Rows.Count - 1)
        ReDim F_Fm(0 To FieldTable.Rows.Count - 1)
        ReDim F_GTot1(0 To FieldTable.Rows.Count - 1)
        ReDim F_LTot(0 To FieldTable.Rows.Count - 1)
        ReDim F_Rpt(0 To FieldTable.Rows.Count - 1)
        For Ind As Integer = 0 To FieldTable.Rows.Count - 1
            F_Name(Ind) = FieldTable.Rows(Ind)("Fld_Nm").ToString
            F_DName(Ind) = FieldTable.Rows(Ind)("Fld_HNm").ToString
            F_FName(Ind) = FieldTable.Rows(Ind)("Fld_FNm").ToString
            F_FSize(Ind) = FieldTable.Rows(Ind)("Fld_FSz").ToString
            F_Al(Ind) = FieldTable.Rows(Ind)("Fld_Ali").ToString
            F_Wid(Ind) = FieldTable.Rows(Ind)("Fld_Wid").ToString
            F_Typ(Ind) = FieldTable.Rows(Ind)("Fld_Typ").ToString
            F_Fm(Ind) = FieldTable.Rows(Ind)("Fld_Format").ToString
            F_GTot1(Ind) = FieldTable.Rows(Ind)("Fld_GTot1").ToString
            F_LTot(Ind) = FieldTable.Rows(Ind)("Fld_LTot").ToString
            F_Rpt(Ind) = ""
        Next

        sw = New StreamWriter(ReportFileName)
        sw.WriteLine("<?xml version=""1.0"" encoding=""utf-8""?>")
        sw.WriteLine("<Report xmlns=""http://schemas.microsoft.com/sqlserver/reporting/2005/01/reportdefinition"" xmlns:rd=""http://schemas.microsoft.com/SQLServer/reporting/reportdesigner"">")
        sw.WriteLine("<DataSources>")
        sw.WriteLine("<DataSource Name=""DummyDataSource"">")
        sw.WriteLine("<rd:DataSourceID>99e3908b-6377-496f-8fdf-3b71b96b5279</rd:DataSourceID>")
        sw.WriteLine("<ConnectionProperties>")
        sw.WriteLine("<DataProvider>SQL</DataProvider>")
        sw.WriteLine("<ConnectString />")
        sw.WriteLine("</ConnectionProperties>")
        sw.WriteLine("</DataSource>")
        sw.WriteLine("</DataSources>")
        sw.WriteLine("<InteractiveHeight>11in</InteractiveHeight>")
        ' The interactive width is fixed at 8.5in, whatever the page width.
        sw.WriteLine("<InteractiveWidth>8.5in</InteractiveWidth>")
        sw.WriteLine("<rd:DrawGrid>true</rd:DrawGrid>")
        sw.WriteLine("<rd:SnapToGrid>true</rd:SnapToGrid>")
        sw.WriteLine("<rd:ReportID>d0f3b57c-63b8-4efc-9d27-7f69cb54835e</rd:ReportID>")
        sw.WriteLine("<Language>en-US</Language>")
        sw.WriteLine("<TopMargin>" & R_PageTopMargin.ToString.Trim & "in</TopMargin>")
        sw.WriteLine("<LeftMargin>" & R_PageLeftMargin.ToString.Trim & "in</LeftMargin>")
        sw.WriteLine("<RightMargin>" & R_PageRightMargin.ToString.Trim & "in</RightMargin>")
        sw.WriteLine("<BottomMargin>" & R_PageBottomMargin.ToString.Trim & "in</BottomMargin>")
        sw.WriteLine("<PageHeight>" & R_PageHeight & "in</PageHeight>")
        sw.WriteLine("<PageWidth>" & R_PageWidth & "in</PageWidth>")

        Dim PaPa(ParameterTable.Rows.Count - 1, 1), PaPa_PorT(ParameterTable.Rows.Count - 1) As String

        For n As Integer = 0 To ParameterTable.Rows.Count - 1
            PaPa(n, 0) = ParameterTable.Rows(n)("parm_Nm").ToString
            PaPa(n, 1) = ParameterTable.Rows(n)("parm_Vl").ToString
            PaPa_PorT(n) = ParameterTable.Rows(n)("parm_PorT").ToString
        Next

        sw.WriteLine("<ReportParameters>")
        For n As Integer = 0 To PaPa.Length / 2 - 1

            If PaPa_PorT(n) = "T" Then
            ElseIf PaPa_PorT(n) = "P" Then
                sw.WriteLine("<ReportParameter Name=""" & PaPa(n, 0) & """>")
                sw.WriteLine("<DataType>String</DataType>")
                sw.WriteLine("<AllowBlank>true</AllowBlank>")
                sw.WriteLine("<Prompt>" & PaPa(n, 0) & "</Prompt>")
                sw.WriteLine("</ReportParameter>")
            End If
        Next
        sw.WriteLine("</ReportParameters>")

        HeaderFooter(sw, ParameterTable, "H")
        HeaderFooter(sw, ParameterTable, "F")

        sw.WriteLine("<DataSets>")
        sw.WriteLine("<DataSet Name=""" & RowFieldName & """>")
        sw.WriteLine("<Fields>")

        For m As Integer = 0 To F_Name.Length - 1
            sw.WriteLine("<Field Name=""" & F_Name(m) & """>")
            sw.WriteLine("<DataField>" & F_Name(m) & "</DataField>")
            sw.WriteLine("<rd:TypeName>" & FieldType(F_Typ(m)) & "</rd:TypeName>")
            sw.WriteLine("</Field>")
        Next

        sw.WriteLine("</Fields>")
        sw.WriteLine("<Query>")
        sw.WriteLine("<DataSourceName>DummyDataSource</DataSourceName>")
        sw.WriteLine("<CommandText/>")
        sw.WriteLine("<rd:UseGenericDesigner>true</rd:UseGenericDesigner>")
        sw.WriteLine("</Query>")
        sw.WriteLine("<rd:DataSetInfo>")
        sw.WriteLine("<rd:DataSetName>" & DataSetName & "</rd:DataSetName>")
        sw.WriteLine("<rd:TableName>" & DataTableName & "</rd:TableName>")
        sw.WriteLine("</rd:DataSetInfo>")
        sw.WriteLine("</DataSet>")
        sw.WriteLine("</DataSets>")
        sw.WriteLine("<Code />")
        ' The report width is fixed at 6.125in, whatever the page size and margins.
        sw.WriteLine("<Width>6.125in</Width>")

        sw.WriteLine("<Body>")

        sw.WriteLine("<ReportItems>")
        sw.WriteLine("<Table Name=""table1"">")
        sw.WriteLine("<DataSetName>" & RowFieldName & "</DataSetName>")
        sw.WriteLine("<Width>5.55in</Width>")
        '========================================
        'Group Part Start
        If GroupName <> "" Then
            ' The single group is always named table1_Group1, which is the scope RowNumber uses in
            ' the detail row.
            sw.WriteLine("<TableGroups>")
            sw.WriteLine("<TableGroup>")
            sw.WriteLine("<Grouping Name=""table1_Group1"">")
            sw.WriteLine("<GroupExpressions>")
            sw.WriteLine("<GroupExpression>=Fields!" & GroupName & ".Value</GroupExpression>")
            sw.WriteLine("</GroupExpressions>")
            If GroupBreak = "Y" Then sw.WriteLine("<PageBreakAtStart>true</PageBreakAtStart>")
            sw.WriteLine("</Grouping>")
            sw.WriteLine("<Sorting>")
            sw.WriteLine("<SortBy>")
            sw.WriteLine("<SortExpression>=Fields!" & GroupName & ".Value</SortExpression>")
            sw.WriteLine("<Direction>Ascending</Direction>")
            sw.WriteLine("</SortBy>")
            sw.WriteLine("</Sorting>")
            sw.WriteLine("<Header>")
            sw.WriteLine("<TableRows>")
            sw.WriteLine("<TableRow>")
            sw.WriteLine("<TableCells>")
            sw.WriteLine("<TableCell>")
            sw.WriteLine("<ColSpan>" & F_Name.Length.ToString.Trim & "</ColSpan>")
            sw.WriteLine("<ReportItems>")
            sw.WriteLine("<Textbox Name=""txtGrpNm1"">")
            sw.WriteLine("<rd:DefaultName>txtGrpNm1</rd:DefaultName>")
            sw.WriteLine("<Style>")
            sw.WriteLine("<FontFamily>Tahoma</FontFamily>")
            sw.WriteLine("<FontSize>12pt</FontSize>")
            sw.WriteLine("<TextAlign>Left</TextAlign>")
            sw.WriteLine("<FontWeight>700</FontWeight>")
            ' The group heading style is fixed: bold 12pt Tahoma, left aligned, with no per-group
            ' settings.
            sw.WriteLine("<Format>dd/MM/yy</Format>")
            sw.WriteLine(Padding(Val("2"), Val("2"), Val("8"), Val("2")))
            sw.WriteLine("</Style>")
            sw.WriteLine("<CanGrow>true</CanGrow>")
            sw.WriteLine("<Value>=Fields!" & GroupName & ".Value</Value>")
            sw.WriteLine("</Textbox>")
            sw.WriteLine("</ReportItems>")
            sw.WriteLine("</TableCell>")
            sw.WriteLine("</TableCells>")
            sw.WriteLine("<Height>0.30in</Height>")

            sw.WriteLine("</TableRow>")
            sw.WriteLine("</TableRows>")
            sw.WriteLine("</Header>")
            ' When a group exists its footer is always written, even if no field asks for a group
            ' total; such cells stay empty.
            sw.WriteLine("<Footer>")
            sw.WriteLine("<TableRows>")
            sw.WriteLine("<TableRow>")
            sw.WriteLine("<TableCells>")
            GrpTotal = "S"
            For Ind As Integer = 0 To F_GTot1.Length - 1
                sw.WriteLine("<TableCell>")
                sw.WriteLine("<ReportItems>")
                sw.WriteLine("<Textbox Name=""txt_Grp_F" & Ind.ToString.Trim & """>")
                sw.WriteLine("<rd:DefaultName>txt_Grp_F" & Ind.ToString.Trim & "</rd:DefaultName>")
                sw.WriteLine("<Style>")
                sw.WriteLine(Padding(Val("2"), Val("2"), Val("4"), Val("2")))
                ' As in Generate_RDLC_File, any non-empty letter, "N" included, gets the border
                ' and bold font. A blank letter gets padding only.
                If F_GTot1(Ind) <> "" Or F_GTot1(Ind) = "N" Then
                    sw.WriteLine(BorderStyle(Border_Style.e_None, Border_Style.e_None, Border_Style.e_Solid, Border_Style.e_Solid))
                    sw.WriteLine("<FontFamily>" & F_FName(Ind) & "</FontFamily>")
                    sw.WriteLine("<FontSize>" & F_FSize(Ind) & "pt</FontSize>")
                    sw.WriteLine("<FontWeight>700</FontWeight>")
                    sw.WriteLine("<TextAlign>" & TextAlign(F_Al(Ind)) & "</TextAlign>")
                    If F_Fm(Ind) <> "" Then
                        ' Formats are written as given, for numeric and non-numeric fields alike.
                        sw.WriteLine("<Format>" & F_Fm(Ind) & "</Format>")
                    End If
                End If
                sw.WriteLine("</Style>")
                sw.WriteLine("<CanGrow>true</CanGrow>")
                If F_GTot1(Ind) = "" Or F_GTot1(Ind) = "N" Then
                    sw.WriteLine("<Value/>")
                Else
                    ' Count here counts the non-null values of the first field in the group, not
                    ' its distinct values.
                    If F_GTot1(Ind) = "C" Then
                        GrpTotal = "Count(Fields!" & F_Name(0) & ".Value)"
                    ElseIf F_GTot1(Ind) = "S" Then
                        GrpTotal = "Sum(Fields!" & F_Name(Ind) & ".Value)"
                    ElseIf F_GTot1(Ind) = "A" Then
                        GrpTotal = "Avg(Fields!" & F_Name(Ind) & ".Value)"
                    Else
                        GrpTotal = "Sum(Fields!" & F_Name(Ind) & ".Value)"
                    End If
                    sw.WriteLine("<Value>=" & GrpTotal & "</Value>")
                End If
                sw.WriteLine("</Textbox>")
                sw.WriteLine("</ReportItems>")
                sw.WriteLine("</TableCell>")

            Next
            sw.WriteLine("</TableCells>")
            sw.WriteLine("<Height>0.25in</Height>")
            sw.WriteLine("</TableRow>")
            sw.WriteLine("</TableRows>")
            sw.WriteLine("</Footer>")
            sw.WriteLine("</TableGroup>")
            sw.WriteLine("</TableGroups>")
        End If
        'Group Part End

        sw.WriteLine("<Details>")
        sw.WriteLine("<TableRows>")
        sw.WriteLine("<TableRow>")
        sw.WriteLine("<TableCells>")
        For Ind As Integer = 0 To F_Name.Length - 1
            sw.WriteLine("<TableCell>")
            sw.WriteLine("<ReportItems>")
            sw.WriteLine("<Textbox Name=""txt_ColumnHeader" & Ind.ToString.Trim & """>")
            sw.WriteLine("<rd:DefaultName>txt_ColumnHeader" & Ind.ToString.Trim & "</rd:DefaultName>")
            ' A "Y" flag hides a value only when it equals the same field on the previous row; the
            ' first field is not compared.
            If F_Rpt(Ind) = "Y" Then
                sw.WriteLine("<Visibility>")
                sw.WriteLine("<Hidden>=Previous(Fields!" & F_Name(Ind) & ".Value)=Fields!" & F_Name(Ind) & ".Value</Hidden>")
                sw.WriteLine("</Visibility>")
            End If
            sw.WriteLine("<Style>")
            sw.WriteLine("<FontFamily>" & F_FName(Ind) & "</FontFamily>")
            sw.WriteLine("<FontSize>" & F_FSize(Ind) & "pt</FontSize>")
            sw.WriteLine("<TextAlign>" & TextAlign(F_Al(Ind)) & "</TextAlign>")
            If F_Fm(Ind) <> "" Then
                sw.WriteLine("<Format>" & F_Fm(Ind) & "</Format>")
            End If
            sw.WriteLine(Padding(Val("0"), Val("4"), Val("5"), Val("0")))
            sw.WriteLine("</Style>")

            sw.WriteLine("<CanGrow>true</CanGrow>")
            ' Here the whole field name must equal "SrNo". The number is RowNumber, restarting in
            ' each group when a group exists.
            If F_Name(Ind) = "SrNo" Then
                If GroupName = "" Then
                    sw.WriteLine("<Value>=RowNumber(Nothing)</Value>")
                Else
                    sw.WriteLine("<Value>=RowNumber(""table1_Group1"")</Value>")
                End If
            Else
                sw.WriteLine("<Value>=Fields!" & F_Name(Ind) & ".Value</Value>")
            End If

            sw.WriteLine("</Textbox>")
            sw.WriteLine("</ReportItems>")
            sw.WriteLine("</TableCell>")
        Next
        sw.WriteLine("</TableCells>")
        sw.WriteLine("<Height>0.25in</Height>")
        sw.WriteLine("</TableRow>")
        sw.WriteLine("</TableRows>")
        sw.WriteLine("</Details>")
        sw.WriteLine("<Header>")
        sw.WriteLine("<TableRows>")
        sw.WriteLine("<TableRow>")
        sw.WriteLine("<TableCells>")
        For Ind As Integer = 0 To F_DName.Length - 1
            sw.WriteLine("<TableCell>")
            sw.WriteLine("<ReportItems>")
            sw.WriteLine("<Textbox Name=""txt_Column" & Ind.ToString.Trim & """>")
            sw.WriteLine("<CanGrow>true</CanGrow>")
            sw.WriteLine("<Value>" & F_DName(Ind) & "</Value>")
            sw.WriteLine("<Style>")
            sw.WriteLine(BorderStyle(Border_Style.e_None, Border_Style.e_None, Border_Style.e_Solid, Border_Style.e_Solid))
            sw.WriteLine("<FontFamily>" & F_FName(Ind) & "</FontFamily>")
            sw.WriteLine("<FontSize>" & F_FSize(Ind) & "pt</FontSize>")
            sw.WriteLine("<TextAlign>" & TextAlign(F_Al(Ind)) & "</TextAlign>")
            sw.WriteLine(Padding(Val("2"), Val("2"), Val("2"), Val("2")))
            sw.WriteLine("</Style>")
            sw.WriteLine("</Textbox>")
            sw.WriteLine("</ReportItems>")
            sw.WriteLine("</TableCell>")
        Next
        sw.WriteLine("</TableCells>")
        sw.WriteLine("<Height>0.25in</Height>")
        sw.WriteLine("</TableRow>")
        sw.WriteLine("</TableRows>")
        sw.WriteLine("<RepeatOnNewPage>true</RepeatOnNewPage>")
        sw.WriteLine("</Header>")
        sw.WriteLine("<TableColumns>")
        For Ind As Integer = 0 To F_Wid.Length - 1
            sw.WriteLine("<TableColumn>")
            sw.WriteLine("<Width>" & F_Wid(Ind) & "in</Width>")
            sw.WriteLine("</TableColumn>")
        Next
        sw.WriteLine("</TableColumns>")

        '===============================================================
        'Last Total Part Start
        sw.WriteLine("<Footer>")
        ' The table-wide footer is written unconditionally and has no Visibility element, so the
        ' row appears even when every cell is empty.
        sw.WriteLine("<TableRows>")
        sw.WriteLine("<TableRow>")
        sw.WriteLine("<TableCells>")

        AddTotal = ""
        For Ind As Integer = 0 To F_LTot.Length - 1
            sw.WriteLine("<TableCell>")
            sw.WriteLine("<ReportItems>")
            sw.WriteLine("<Textbox Name=""txt_Grp" & Ind.ToString.Trim & """>")
            sw.WriteLine("<rd:DefaultName>txt_Grp" & Ind.ToString.Trim & "</rd:DefaultName>")
            sw.WriteLine("<Style>")
            sw.WriteLine(BorderStyle(Border_Style.e_None, Border_Style.e_None, Border_Style.e_Solid, Border_Style.e_Solid))
            sw.WriteLine(Padding(Val("2"), Val("2"), Val("2"), Val("2")))
            If F_LTot(Ind) <> "" Then
                sw.WriteLine("<FontWeight>700</FontWeight>")
                sw.WriteLine("<FontFamily>" & F_FName(Ind) & "</FontFamily>")
                sw.WriteLine("<FontSize>" & F_FSize(Ind) & "pt</FontSize>")
                sw.WriteLine("<TextAlign>" & TextAlign(F_Al(Ind)) & "</TextAlign>")
                If F_Fm(Ind) <> "" Then
                    sw.WriteLine("<Format>" & F_Fm(Ind) & "</Format>")
                End If
            End If
            sw.WriteLine("</Style>")
            sw.WriteLine("<CanGrow>true</CanGrow>")
            If F_LTot(Ind) = "" Or F_LTot(Ind) = "N" Then
                sw.WriteLine("<Value/>")
            Else
                If F_LTot(Ind) = "C" Then
                    ' Count over the first field across the whole dataset counts its non-null
                    ' values.
                    AddTotal = "Count(Fields!" & F_Name(0) & ".Value)"
                ElseIf F_LTot(Ind) = "S" Then
                    AddTotal = "Sum(Fields!" & F_Name(Ind) & ".Value)"
                ElseIf F_LTot(Ind) = "A" Then
                    AddTotal = "Avg(Fields!" & F_Name(Ind) & ".Value)"
                Else
                    AddTotal = "Sum(Fields!" & F_Name(Ind) & ".Value)"
                End If
                sw.WriteLine("<Value>=" & AddTotal & "</Value>")
            End If
            sw.WriteLine("</Textbox>")
            sw.WriteLine("</ReportItems>")
            sw.WriteLine("</TableCell>")
        Next
        sw.WriteLine("</TableCells>")
        sw.WriteLine("<Height>0.25in</Height>")
        sw.WriteLine("</TableRow>")
        sw.WriteLine("</TableRows>")
        sw.WriteLine("</Footer>")
        'Last Total Part End
        '===============================================================

        sw.WriteLine("</Table>")
        sw.WriteLine("</ReportItems>")
        sw.WriteLine("<Height>0.75in</Height>")
        sw.WriteLine("</Body>")
        sw.WriteLine("</Report>")
        sw.Close()

    End Sub

    ''' <summary>
    ''' Writes one PageHeader or PageFooter section from the parameter table, using only rows whose
    ''' parm_HorF equals the given letter. Each row becomes a Line or a Textbox. The section height
    ''' is then derived from the lowest item bottom. The section is written even when no row
    ''' matches, with empty ReportItems and a height of 0.2in.
    ''' </summary>
    Private Sub HeaderFooter(ByVal fl As StreamWriter, ByVal tbl As DataTable, ByVal HeaderFooter As String)

        ' Parallel arrays are indexed by row; the second column of Parm_Nm holds the value
        ' expression.
        Dim Parm_Nm(tbl.Rows.Count - 1, 1), Parm_Top(tbl.Rows.Count - 1), Parm_Left(tbl.Rows.Count - 1), Parm_Height(tbl.Rows.Count - 1), Parm_Width(tbl.Rows.Count - 1), Parm_F_Name(tbl.Rows.Count - 1), Parm_F_Size(tbl.Rows.Count - 1), Parm_F_Weight(tbl.Rows.Count - 1), Parm_Align(tbl.Rows.Count - 1), Parm_PorT(tbl.Rows.Count - 1), Parm_HorF(tbl.Rows.Count - 1) As String
        ' HighLimit equals the starting height of 0.2. The final clearance step compares against
        ' it to tell whether any item pushed the height up.
        Const HighLimit As Double = 0.2

        For Ind As Integer = 0 To tbl.Rows.Count - 1
            Parm_Nm(Ind, 0) = tbl.Rows(Ind)("parm_Nm").ToString
            Parm_Nm(Ind, 1) = tbl.Rows(Ind)("parm_Vl").ToString
            Parm_Top(Ind) = tbl.Rows(Ind)("parm_Top").ToString
            Parm_Left(Ind) = tbl.Rows(Ind)("parm_Lef").ToString
            Parm_Height(Ind) = tbl.Rows(Ind)("parm_Height").ToString
            Parm_Width(Ind) = tbl.Rows(Ind)("parm_Width").ToString
            Parm_F_Name(Ind) = tbl.Rows(Ind)("parm_F_Nm").ToString
            Parm_F_Size(Ind) = tbl.Rows(Ind)("parm_F_Sz").ToString
            Parm_F_Weight(Ind) = tbl.Rows(Ind)("parm_F_Wt").ToString
            Parm_Align(Ind) = tbl.Rows(Ind)("parm_Al").ToString
            Parm_PorT(Ind) = tbl.Rows(Ind)("parm_PorT").ToString
            Parm_HorF(Ind) = tbl.Rows(Ind)("parm_HorF").ToString
        Next

        ' Every call in this class passes "H" or "F". Any other letter opens no section element,
        ' although the body below is still written.
        If HeaderFooter = "H" Then
            fl.WriteLine("<PageHeader>")
        ElseIf HeaderFooter = "F" Then
            fl.WriteLine("<PageFooter>")
        End If
        fl.WriteLine("<PrintOnFirstPage>true</PrintOnFirstPage>")

        fl.WriteLine("<ReportItems>")
        For Ind As Integer = 0 To Parm_Nm.Length / 2 - 1

            ' The empty If branch is the match case. Rows for the other section are skipped.
            If Parm_HorF(Ind).ToString = HeaderFooter Then
            Else
                Continue For
            End If

            ' Line rows become Line items. They get no Left element and a 0in height, so they run
            ' horizontally across their Width at their Top.
            If Parm_PorT(Ind) = "L" Then
                fl.WriteLine("<Line Name=""" & Parm_Nm(Ind, 0).ToString.Trim & """>")
            Else
                fl.WriteLine("<Textbox Name=""" & Parm_Nm(Ind, 0).ToString.Trim & """>")
            End If
            fl.WriteLine("<Visibility>")
            fl.WriteLine("<Hidden>false</Hidden>")
            fl.WriteLine("</Visibility>")
            fl.WriteLine("<Top>" & Parm_Top(Ind) & "in</Top>")
            fl.WriteLine("<Width>" & Parm_Width(Ind) & "in</Width>")
            If Parm_PorT(Ind).ToString <> "L" Then
                fl.WriteLine("<Left>" & Parm_Left(Ind) & "in</Left>")
            End If
            If Parm_PorT(Ind).ToString = "L" Then
                fl.WriteLine("<Height>0in</Height>")
            Else
                ' Only textbox rows ("T") use their stored height. Parameter boxes, and textboxes
                ' with a blank height, get 0.25in.
                If Parm_Height(Ind).ToString <> "" AndAlso Parm_PorT(Ind) = "T" Then
                    fl.WriteLine("<Height>" & Parm_Height(Ind) & "in</Height>")
                Else
                    fl.WriteLine("<Height>0.25in</Height>")
                End If
            End If
            If Parm_PorT(Ind).ToString <> "L" Then
                fl.WriteLine("<CanGrow>true</CanGrow>")
            End If
            If Parm_PorT(Ind) = "T" Then
                ' A textbox value is written after "=" as an expression, so literal text must be
                ' stored with its quotes, while something like Globals!PageNumber works as is.
                ' Parameter boxes read Parameters! followed by their composed name, and lines get
                ' no value.
                fl.WriteLine("<Value>=" & Parm_Nm(Ind, 1) & "</Value>")
            ElseIf Parm_PorT(Ind) = "P" Then
                fl.WriteLine("<Value>=Parameters!" & Parm_Nm(Ind, 0) & ".Value</Value>")
            End If
            fl.WriteLine("<Style>")
            If Parm_PorT(Ind) = "L" Then
                fl.WriteLine("<BorderStyle>")
                fl.WriteLine("<Default>Solid</Default>")
                fl.WriteLine("</BorderStyle>")
            Else
                fl.WriteLine("<FontFamily>" & Parm_F_Name(Ind) & "</FontFamily>")
                fl.WriteLine("<TextAlign>" & TextAlign(Parm_Align(Ind)) & "</TextAlign>")
                fl.WriteLine("<FontSize>" & Parm_F_Size(Ind) & "pt</FontSize>")

                ' A blank weight writes no FontWeight element, leaving the renderer's default.
                If Parm_F_Weight(Ind) <> Nothing AndAlso Parm_F_Weight(Ind) <> "" Then
                    fl.WriteLine("<FontWeight>" & Parm_F_Weight(Ind) & "</FontWeight>")
                Else
                End If
                fl.WriteLine(Padding(Val("2"), Val("2"), Val("2"), Val("2")))
            End If
            fl.WriteLine("</Style>")
            If Parm_PorT(Ind) = "L" Then
                fl.WriteLine("</Line>")
            Else
                fl.WriteLine("</Textbox>")
            End If
        Next
        fl.WriteLine("</ReportItems>")

        ' The height starts at 0.2in and becomes the largest Top plus height among this section's
        ' items, where a blank height counts as 0.25. For example, items at Top 0 with height 0.25
        ' and at Top 0.3 with height 0.2 give 0.5. Line rows count with their stored height even
        ' though they are drawn at 0in.
        Dim HeaderFooterHeight As Double = 0.2
        For Ind As Integer = 0 To Parm_Nm.Length / 2 - 1
            If Parm_HorF(Ind).ToString = HeaderFooter Then
            Else
                Continue For
            End If
            Dim TempHeight As Double
            TempHeight = 0.25
            If Parm_Height(Ind) = "" Then
                TempHeight = 0.25
            Else
                TempHeight = Val(Parm_Height(Ind))
            End If
            ' This keeps a running maximum: when an item's bottom equals or exceeds the current
            ' height, that bottom becomes the new height.
            If HeaderFooterHeight > Val(Parm_Top(Ind)) + TempHeight Then
            Else
                HeaderFooterHeight = Val(Parm_Top(Ind))
                HeaderFooterHeight = HeaderFooterHeight + TempHeight
            End If
        Next
        ' 0.05in of clearance is added unless the height is still exactly 0.2, meaning no item's
        ' bottom went past 0.2in. In the example above, 0.5 becomes 0.55.
        If HeaderFooterHeight <> HighLimit Then
            HeaderFooterHeight = HeaderFooterHeight + 0.05
        End If
        ' Double.ToString uses the current culture, so the decimal separator written here follows
        ' it.
        fl.WriteLine("<Height>" & HeaderFooterHeight.ToString.Trim & "in</Height>")
        fl.WriteLine("<PrintOnLastPage>true</PrintOnLastPage>")
        If HeaderFooter = "H" Then
            fl.WriteLine("</PageHeader>")
        ElseIf HeaderFooter = "F" Then
            fl.WriteLine("</PageFooter>")
        End If

    End Sub

    ''' <summary>
    ''' Maps the stored type letter to a .NET type name for rd:TypeName: "N" becomes System.Double
    ''' and "D" becomes System.DateTime. "T" and anything else, including type names such as
    ''' "Double", become System.String.
    ''' </summary>
    Private Function FieldType(ByVal Typ As String) As String
        If Typ = "T" Then
            FieldType = "System.String"
        ElseIf Typ = "N" Then
            FieldType = "System.Double"
        ElseIf Typ = "D" Then
            FieldType = "System.DateTime"
        Else
            FieldType = "System.String"
        End If
        FieldType = FieldType
    End Function
    ''' <summary>
    ''' Turns the stored alignment letter back into Left, Center or Right. A blank or unknown letter
    ''' gives Left.
    ''' </summary>
    Private Function TextAlign(ByVal Typ As String) As String
        If Typ.ToString = "L" Then
            TextAlign = "Left"
        ElseIf Typ.ToString = "C" Then
            TextAlign = "Center"
        ElseIf Typ.ToString = "R" Then
            TextAlign = "Right"
        Else : TextAlign = "Left"
        End If
        TextAlign = TextAlign
    End Function

    ''' <summary>
    ''' Builds padding elements in points only for the non-zero sides, in the order Left, Right,
    ''' Top, Bottom. For example, (0, 4, 5, 0) yields PaddingRight 4pt followed by PaddingTop 5pt,
    ''' and all zeros yield an empty string.
    ''' </summary>
    Private Function Padding(Optional ByVal p_Left As Integer = 0, Optional ByVal p_Right As Integer = 0, Optional ByVal p_Top As Integer = 0, Optional ByVal p_Bottom As Integer = 0) As String
        Dim Temp As String = ""
        If p_Left <> 0 Then Temp = Temp & "<PaddingLeft>" & p_Left & "pt</PaddingLeft>"
        If p_Right <> 0 Then Temp = Temp & "<PaddingRight>" & p_Right & "pt</PaddingRight>"
        If p_Top <> 0 Then Temp = Temp & "<PaddingTop>" & p_Top & "pt</PaddingTop>"
        If p_Bottom <> 0 Then Temp = Temp & "<PaddingBottom>" & p_Bottom & "pt</PaddingBottom>"
        Padding = Temp
        Padding = Padding
    End Function

    ''' <summary>
    ''' Builds one BorderStyle element with a child for each side that is not e_None, using the enum
    ''' name after its prefix. For example, (None, None, Solid, Solid) yields Top and Bottom
    ''' children set to Solid. If all four sides are e_None, the BorderStyle element is still
    ''' written, just with no children.
    ''' </summary>
    Private Function BorderStyle(Optional ByVal p_Left As Border_Style = Border_Style.e_None, Optional ByVal p_Right As Border_Style = Border_Style.e_None, Optional ByVal p_Top As Border_Style = Border_Style.e_None, Optional ByVal p_Bottom As Border_Style = Border_Style.e_None) As String
        Dim Temp As String = "<BorderStyle>"
        '<BorderStyle>
        '    <Left>Solid</Left>
        '</BorderStyle>
        If p_Left <> Border_Style.e_None Then Temp = Temp & "<Left>" & p_Left.ToString.Substring(2) & "</Left>"
        If p_Right <> Border_Style.e_None Then Temp = Temp & "<Right>" & p_Right.ToString.Substring(2) & "</Right>"
        If p_Top <> Border_Style.e_None Then Temp = Temp & "<Top>" & p_Top.ToString.Substring(2) & "</Top>"
        If p_Bottom <> Border_Style.e_None Then Temp = Temp & "<Bottom>" & p_Bottom.ToString.Substring(2) & "</Bottom>"
        Temp = Temp & "</BorderStyle>"
        BorderStyle = Temp
        BorderStyle = BorderStyle
    End Function


    ''' <summary>
    ''' Writes a grouped report like Generate_RDLC_File, but with fixed layout and styling. Every
    ''' group heading is bold, underlined 12pt Tahoma showing only the group value. Every level gets
    ''' a totals footer, and the table-wide footer is always present. Format handling tests Fld_Typ
    ''' against numeric type names rather than the letter "N", and the serial number is always
    ''' scoped to the innermost group.
    ''' </summary>
    Public Sub Generate_RDLC_Summary(ByVal ReportTable As DataTable, _
                                      ByVal ParameterTable As DataTable, _
                                      ByVal FieldTable As DataTable, _
                                      ByVal GroupTable As DataTable)

        Dim sw As StreamWriter
        Dim ReportFileName As String = ReportTable.Rows(0)("File_name").ToString
        Dim DataSetName As String = ReportTable.Rows(0)("Ds_Name").ToString
        Dim DataTableName As String = ReportTable.Rows(0)("Dt_Name").ToString
        Dim RowFieldName As String = DataSetName & "_" & DataTableName
        Dim R_PageHeight As String = ReportTable.Rows(0)("Page_Height").ToString
        Dim R_PageWidth As String = ReportTable.Rows(0)("Page_Width").ToString
        Dim R_PageTopMargin, R_PageLeftMargin, R_PageRightMargin, R_PageBottomMargin As String

        R_PageTopMargin = ReportTable.Rows(0)("Top_Margin").ToString
        R_PageLeftMargin = ReportTable.Rows(0)("Left_Margin").ToString
        R_PageRightMargin = ReportTable.Rows(0)("Right_Margin").ToString
        R_PageBottomMargin = ReportTable.Rows(0)("Bottom_Margin").ToString

        Dim F_Name(), F_DName(), F_FName(), F_FSize(), F_Al(), F_GTot1(), F_LTot(), F_Rpt() As String
        Dim F_Fm(), F_Wid(), F_Typ(), AddTotal, GrpTotal As String

        ReDim F_Name(0 To FieldTable.Rows.Count - 1)
        ReDim F_DName(0 To FieldTable.Rows.Count - 1)
        ReDim F_Typ(0 To FieldTable.Rows.Count - 1)
        ReDim F_Wid(0 To FieldTable.Rows.Count - 1)
        ReDim F_FName(0 To FieldTable.Rows.Count - 1)
        ReDim F_FSize(0 To FieldTable.Rows.Count - 1)
        ReDim F_Al(0 To FieldTable.Rows.Count - 1)
        ReDim F_Fm(0 To FieldTable.Rows.Count - 1)
        ReDim F_GTot1(0 To FieldTable.Rows.Count - 1)
        ReDim F_LTot(0 To FieldTable.Rows.Count - 1)
        ReDim F_Rpt(0 To FieldTable.Rows.Count - 1)
        For Ind As Integer = 0 To FieldTable.Rows.Count - 1
            F_Name(Ind) = FieldTable.Rows(Ind)("Fld_Nm").ToString
            F_DName(Ind) = FieldTable.Rows(Ind)("Fld_HNm").ToString
            F_FName(Ind) = FieldTable.Rows(Ind)("Fld_FNm").ToString
            F_FSize(Ind) = FieldTable.Rows(Ind)("Fld_FSz").ToString
            F_Al(Ind) = FieldTable.Rows(Ind)("Fld_Ali").ToString
            F_Wid(Ind) = FieldTable.Rows(Ind)("Fld_Wid").ToString
            F_Typ(Ind) = FieldTable.Rows(Ind)("Fld_Typ").ToString
            F_Fm(Ind) = FieldTable.Rows(Ind)("Fld_Format").ToString
            F_GTot1(Ind) = FieldTable.Rows(Ind)("Fld_GTot1").ToString
            F_LTot(Ind) = FieldTable.Rows(Ind)("Fld_LTot").ToString
            F_Rpt(Ind) = FieldTable.Rows(Ind)("Fld_Rpt").ToString
        Next

        sw = New StreamWriter(ReportFileName)
        sw.WriteLine("<?xml version=""1.0"" encoding=""utf-8""?>")
        sw.WriteLine("<Report xmlns=""http://schemas.microsoft.com/sqlserver/reporting/2005/01/reportdefinition"" xmlns:rd=""http://schemas.microsoft.com/SQLServer/reporting/reportdesigner"">")
        sw.WriteLine("<DataSources>")
        sw.WriteLine("<DataSource Name=""DummyDataSource"">")
        sw.WriteLine("<rd:DataSourceID>99e3908b-6377-496f-8fdf-3b71b96b5279</rd:DataSourceID>")
        sw.WriteLine("<ConnectionProperties>")
        sw.WriteLine("<DataProvider>SQL</DataProvider>")
        sw.WriteLine("<ConnectString />")
        sw.WriteLine("</ConnectionProperties>")
        sw.WriteLine("</DataSource>")
        sw.WriteLine("</DataSources>")
        sw.WriteLine("<InteractiveHeight>11in</InteractiveHeight>")
        ' The interactive width is fixed at 8.5in, whatever the page width.
        sw.WriteLine("<InteractiveWidth>8.5in</InteractiveWidth>")
        sw.WriteLine("<rd:DrawGrid>true</rd:DrawGrid>")
        sw.WriteLine("<rd:SnapToGrid>true</rd:SnapToGrid>")
        sw.WriteLine("<rd:ReportID>d0f3b57c-63b8-4efc-9d27-7f69cb54835e</rd:ReportID>")
        sw.WriteLine("<Language>en-US</Language>")
        sw.WriteLine("<TopMargin>" & R_PageTopMargin.ToString.Trim & "in</TopMargin>")
        sw.WriteLine("<LeftMargin>" & R_PageLeftMargin.ToString.Trim & "in</LeftMargin>")
        sw.WriteLine("<RightMargin>" & R_PageRightMargin.ToString.Trim & "in</RightMargin>")
        sw.WriteLine("<BottomMargin>" & R_PageBottomMargin.ToString.Trim & "in</BottomMargin>")
        sw.WriteLine("<PageHeight>" & R_PageHeight & "in</PageHeight>")
        sw.WriteLine("<PageWidth>" & R_PageWidth & "in</PageWidth>")

        Dim PaPa(ParameterTable.Rows.Count - 1, 1), PaPa_PorT(ParameterTable.Rows.Count - 1) As String

        For n As Integer = 0 To ParameterTable.Rows.Count - 1
            PaPa(n, 0) = ParameterTable.Rows(n)("parm_Nm").ToString
            PaPa(n, 1) = ParameterTable.Rows(n)("parm_Vl").ToString
            PaPa_PorT(n) = ParameterTable.Rows(n)("parm_PorT").ToString
        Next

        sw.WriteLine("<ReportParameters>")
        For n As Integer = 0 To PaPa.Length / 2 - 1

            If PaPa_PorT(n) = "T" Then
            ElseIf PaPa_PorT(n) = "P" Then
                sw.WriteLine("<ReportParameter Name=""" & PaPa(n, 0) & """>")
                sw.WriteLine("<DataType>String</DataType>")
                sw.WriteLine("<AllowBlank>true</AllowBlank>")
                sw.WriteLine("<Prompt>" & PaPa(n, 0) & "</Prompt>")
                sw.WriteLine("</ReportParameter>")
            End If
        Next
        sw.WriteLine("</ReportParameters>")

        HeaderFooter(sw, ParameterTable, "H")
        HeaderFooter(sw, ParameterTable, "F")

        sw.WriteLine("<DataSets>")
        sw.WriteLine("<DataSet Name=""" & RowFieldName & """>")
        sw.WriteLine("<Fields>")

        For m As Integer = 0 To F_Name.Length - 1
            sw.WriteLine("<Field Name=""" & F_Name(m) & """>")
            sw.WriteLine("<DataField>" & F_Name(m) & "</DataField>")
            sw.WriteLine("<rd:TypeName>" & FieldType(F_Typ(m)) & "</rd:TypeName>")
            sw.WriteLine("</Field>")
        Next

        sw.WriteLine("</Fields>")
        sw.WriteLine("<Query>")
        sw.WriteLine("<DataSourceName>DummyDataSource</DataSourceName>")
        sw.WriteLine("<CommandText/>")
        sw.WriteLine("<rd:UseGenericDesigner>true</rd:UseGenericDesigner>")
        sw.WriteLine("</Query>")
        sw.WriteLine("<rd:DataSetInfo>")
        sw.WriteLine("<rd:DataSetName>" & DataSetName & "</rd:DataSetName>")
        sw.WriteLine("<rd:TableName>" & DataTableName & "</rd:TableName>")
        sw.WriteLine("</rd:DataSetInfo>")
        sw.WriteLine("</DataSet>")
        sw.WriteLine("</DataSets>")
        sw.WriteLine("<Code />")
        ' The report width is fixed at 6.125in, whatever the page size and margins.
        sw.WriteLine("<Width>6.125in</Width>")

        sw.WriteLine("<Body>")

        sw.WriteLine("<ReportItems>")
        sw.WriteLine("<Table Name=""table1"">")
        sw.WriteLine("<DataSetName>" & RowFieldName & "</DataSetName>")
        sw.WriteLine("<Width>5.55in</Width>")
        '========================================
        'Group Part Start

        If GroupTable.Rows.Count > 0 Then
            sw.WriteLine("<TableGroups>")
            For t As Integer = 0 To GroupTable.Rows.Count - 1
                sw.WriteLine("<TableGroup>")
                sw.WriteLine("<Grouping Name=""table1_Group1" & t.ToString.Trim & """>")
                sw.WriteLine("<GroupExpressions>")
                sw.WriteLine("<GroupExpression>=Fields!" & GroupTable.Rows(t)("Group_Name").ToString.Trim & ".Value</GroupExpression>")
                sw.WriteLine("</GroupExpressions>")
                ' As in Generate_RDLC_File, only an exact "Y", after trimming, breaks the page
                ' before each group instance.
                If GroupTable.Rows(t)("Group_Break").ToString.Trim = "Y" Then sw.WriteLine("<PageBreakAtStart>true</PageBreakAtStart>")
                sw.WriteLine("</Grouping>")
                sw.WriteLine("<Sorting>")
                sw.WriteLine("<SortBy>")
                sw.WriteLine("<SortExpression>=Fields!" & GroupTable.Rows(t)("Group_Name").ToString.Trim & ".Value</SortExpression>")
                sw.WriteLine("<Direction>Ascending</Direction>")
                sw.WriteLine("</SortBy>")
                sw.WriteLine("</Sorting>")
                sw.WriteLine("<Header>")
                sw.WriteLine("<TableRows>")
                sw.WriteLine("<TableRow>")
                sw.WriteLine("<TableCells>")
                sw.WriteLine("<TableCell>")
                sw.WriteLine("<ColSpan>" & F_Name.Length.ToString.Trim & "</ColSpan>")
                sw.WriteLine("<ReportItems>")
                sw.WriteLine("<Textbox Name=""txtGrpNm1" & t.ToString.Trim & """>")
                sw.WriteLine("<rd:DefaultName>txtGrpNm1" & t.ToString.Trim & "</rd:DefaultName>")
                sw.WriteLine("<Style>")
                ' Group font, size, weight and underline are fixed here. The font and description
                ' columns of the group table are not consulted.
                sw.WriteLine("<FontFamily>Tahoma</FontFamily>")
                sw.WriteLine("<FontSize>12pt</FontSize>")
                sw.WriteLine("<TextAlign>Left</TextAlign>")
                sw.WriteLine("<FontWeight>700</FontWeight>")
                sw.WriteLine("<Format>dd/MM/yy</Format>")
                sw.WriteLine("<TextDecoration>Underline</TextDecoration>")
                sw.WriteLine(Padding(Val("2"), Val("2"), Val("8"), Val("2")))
                sw.WriteLine("</Style>")
                sw.WriteLine("<CanGrow>true</CanGrow>")
                sw.WriteLine("<Value>=Fields!" & GroupTable.Rows(t)("Group_Name").ToString.Trim & ".Value</Value>")
                sw.WriteLine("</Textbox>")
                sw.WriteLine("</ReportItems>")
                sw.WriteLine("</TableCell>")
                sw.WriteLine("</TableCells>")
                sw.WriteLine("<Height>0.30in</Height>")
                sw.WriteLine("<Visibility>")
                sw.WriteLine("<Hidden>false</Hidden>")
                sw.WriteLine("</Visibility>")
                sw.WriteLine("</TableRow>")
                sw.WriteLine("</TableRows>")
                sw.WriteLine("</Header>")
                ' Every level gets a footer, whether or not any field totals. Cells with a blank
                ' or "N" letter stay empty.
                sw.WriteLine("<Footer>")
                sw.WriteLine("<TableRows>")
                sw.WriteLine("<TableRow>")
                sw.WriteLine("<TableCells>")
                GrpTotal = "S"
                For Ind As Integer = 0 To F_GTot1.Length - 1
                    sw.WriteLine("<TableCell>")
                    sw.WriteLine("<ReportItems>")
                    sw.WriteLine("<Textbox Name=""txt_Grp_F" & t.ToString.Trim & Ind.ToString.Trim & """>")
                    sw.WriteLine("<rd:DefaultName>txt_Grp_F" & t.ToString.Trim & Ind.ToString.Trim & "</rd:DefaultName>")
                    sw.WriteLine("<Style>")
                    sw.WriteLine(Padding(Val("2"), Val("2"), Val("4"), Val("2")))
                    If F_GTot1(Ind) <> "" Or F_GTot1(Ind) = "N" Then
                        sw.WriteLine(BorderStyle(Border_Style.e_None, Border_Style.e_None, Border_Style.e_Solid, Border_Style.e_Solid))
                        sw.WriteLine("<FontFamily>" & F_FName(Ind) & "</FontFamily>")
                        sw.WriteLine("<FontSize>" & F_FSize(Ind) & "pt</FontSize>")
                        sw.WriteLine("<FontWeight>700</FontWeight>")
                        sw.WriteLine("<TextAlign>" & TextAlign(F_Al(Ind)) & "</TextAlign>")
                        If F_Fm(Ind) <> "" Then
                            ' The format is dropped when the type text is Decimal, Double, Single
                            ' or Integer, and passed through otherwise. A type letter such as "N"
                            ' is not in that list, so its format is kept.
                            Select Case F_Typ(Ind)
                                Case "Decimal", "Double", "Single", "Integer"
                                Case Else
                                    sw.WriteLine("<Format>" & F_Fm(Ind) & "</Format>")
                            End Select
                        End If
                    End If
                    sw.WriteLine("</Style>")
                    sw.WriteLine("<CanGrow>true</CanGrow>")
                    If F_GTot1(Ind) = "" Or F_GTot1(Ind) = "N" Then
                        sw.WriteLine("<Value/>")
                    Else
                        If F_GTot1(Ind) = "C" Then
                            GrpTotal = "CountDistinct(Fields!" & F_Name(0) & ".Value)"
                        ElseIf F_GTot1(Ind) = "S" Then
                            GrpTotal = "Sum(Fields!" & F_Name(Ind) & ".Value)"
                        ElseIf F_GTot1(Ind) = "A" Then
                            GrpTotal = "Avg(Fields!" & F_Name(Ind) & ".Value)"
                        Else
                            GrpTotal = "Sum(Fields!" & F_Name(Ind) & ".Value)"
                        End If
                        sw.WriteLine("<Value>=" & GrpTotal & "</Value>")
                    End If
                    sw.WriteLine("</Textbox>")
                    sw.WriteLine("</ReportItems>")
                    sw.WriteLine("</TableCell>")
                Next
                sw.WriteLine("</TableCells>")
                sw.WriteLine("<Height>0.25in</Height>")
                sw.WriteLine("</TableRow>")
                sw.WriteLine("</TableRows>")
                sw.WriteLine("</Footer>")
                sw.WriteLine("</TableGroup>")
            Next
            sw.WriteLine("</TableGroups>")
        End If
        'Group Part End

        sw.WriteLine("<Details>")
        sw.WriteLine("<TableRows>")
        sw.WriteLine("<TableRow>")
        sw.WriteLine("<TableCells>")

        For Ind As Integer = 0 To F_Name.Length - 1
            sw.WriteLine("<TableCell>")
            sw.WriteLine("<ReportItems>")
            sw.WriteLine("<Textbox Name=""txt_ColumnHeader" & Ind.ToString.Trim & """>")
            sw.WriteLine("<rd:DefaultName>txt_ColumnHeader" & Ind.ToString.Trim & "</rd:DefaultName>")
            ' Repeat-hiding works as in Generate_RDLC_File: a flag of "N" hides the value when
            ' field 0 repeats and this field repeats, or for type "N" when the value is 0.
            If F_Rpt(Ind) = "N" Then
                sw.WriteLine("<Visibility>")
                Select Case F_Typ(Ind)
                    Case "N"
                        sw.WriteLine("<Hidden>=Fields!" & F_Name(Ind) & ".Value=0 and Previous(Fields!" & F_Name(0) & ".Value)=Fields!" & F_Name(0) & ".Value</Hidden>")
                    Case Else
                        sw.WriteLine("<Hidden>=Previous(Fields!" & F_Name(Ind) & ".Value)=Fields!" & F_Name(Ind) & ".Value and Previous(Fields!" & F_Name(0) & ".Value)=Fields!" & F_Name(0) & ".Value</Hidden>")

                End Select
                sw.WriteLine("</Visibility>")
            End If
            sw.WriteLine("<Style>")
            sw.WriteLine("<FontFamily>" & F_FName(Ind) & "</FontFamily>")
            sw.WriteLine("<FontSize>" & F_FSize(Ind) & "pt</FontSize>")
            sw.WriteLine("<TextAlign>" & TextAlign(F_Al(Ind)) & "</TextAlign>")
            ' Same type-name rule as the group footer: numeric type names drop the format, every
            ' other type keeps it.
            If F_Fm(Ind) <> "" Then
                Select Case F_Typ(Ind)
                    Case "Decimal", "Double", "Single", "Integer"
                    Case Else
                        sw.WriteLine("<Format>" & F_Fm(Ind) & "</Format>")
                End Select
            End If
            sw.WriteLine(Padding(Val("0"), Val("4"), Val("5"), Val("0")))
            sw.WriteLine("</Style>")

            sw.WriteLine("<CanGrow>true</CanGrow>")
            ' The same 9-character precondition applies here, because Substring(5, 4) throws on
            ' shorter field names.
            If F_Name(Ind).Substring(5, 4) = "SrNo" Then
                If GroupTable.Rows.Count <= 0 Then
                    sw.WriteLine("<Value>=RunningValue(Fields!" & F_Name(0) & ".Value, countdistinct,Nothing)</Value>")
                Else
                    ' The running count is always scoped to the innermost level, whatever the
                    ' visibility flags. For example, three groups give table1_Group12.
                    Dim GrpNm As String = "table1_Group1" & (GroupTable.Rows.Count - 1).ToString.Trim
                    sw.WriteLine("<Value>=RunningValue(Fields!" & F_Name(0) & ".Value, countdistinct,""" & GrpNm & """)</Value>")
                End If
            Else
                sw.WriteLine("<Value>=Fields!" & F_Name(Ind) & ".Value</Value>")
            End If

            sw.WriteLine("</Textbox>")
            sw.WriteLine("</ReportItems>")
            sw.WriteLine("</TableCell>")
        Next
        sw.WriteLine("</TableCells>")
        sw.WriteLine("<Height>0.25in</Height>")
        sw.WriteLine("</TableRow>")
        sw.WriteLine("</TableRows>")
        sw.WriteLine("</Details>")
        sw.WriteLine("<Header>")
        sw.WriteLine("<TableRows>")
        sw.WriteLine("<TableRow>")
        sw.WriteLine("<TableCells>")

        For Ind As Integer = 0 To F_DName.Length - 1
            sw.WriteLine("<TableCell>")
            sw.WriteLine("<ReportItems>")
            sw.WriteLine("<Textbox Name=""txt_Column" & Ind.ToString.Trim & """>")
            sw.WriteLine("<CanGrow>true</CanGrow>")
            sw.WriteLine("<Value>" & F_DName(Ind) & "</Value>")
            sw.WriteLine("<Style>")
            sw.WriteLine(BorderStyle(Border_Style.e_None, Border_Style.e_None, Border_Style.e_Solid, Border_Style.e_Solid))
            sw.WriteLine("<FontFamily>" & F_FName(Ind) & "</FontFamily>")
            sw.WriteLine("<FontSize>" & F_FSize(Ind) & "pt</FontSize>")
            sw.WriteLine("<TextAlign>" & TextAlign(F_Al(Ind)) & "</TextAlign>")
            sw.WriteLine(Padding(Val("2"), Val("2"), Val("2"), Val("2")))
            sw.WriteLine("</Style>")
            sw.WriteLine("</Textbox>")
            sw.WriteLine("</ReportItems>")
            sw.WriteLine("</TableCell>")
        Next

        sw.WriteLine("</TableCells>")
        sw.WriteLine("<Height>0.25in</Height>")
        sw.WriteLine("</TableRow>")
        sw.WriteLine("</TableRows>")
        sw.WriteLine("<RepeatOnNewPage>true</RepeatOnNewPage>")
        sw.WriteLine("</Header>")
        sw.WriteLine("<TableColumns>")
        For Ind As Integer = 0 To F_Wid.Length - 1
            sw.WriteLine("<TableColumn>")
            sw.WriteLine("<Width>" & F_Wid(Ind) & "in</Width>")
            sw.WriteLine("</TableColumn>")
        Next
        sw.WriteLine("</TableColumns>")

        '===============================================================
        'Last Total Part Start
        sw.WriteLine("<Footer>")
        ' The table-wide footer is always written. Its row is hidden when no field has a total
        ' letter other than blank or "N", because AddTotal is then still empty.
        sw.WriteLine("<TableRows>")
        sw.WriteLine("<TableRow>")
        sw.WriteLine("<TableCells>")

        AddTotal = ""
        For Ind As Integer = 0 To F_LTot.Length - 1
            sw.WriteLine("<TableCell>")
            sw.WriteLine("<ReportItems>")
            sw.WriteLine("<Textbox Name=""txt_Grp" & Ind.ToString.Trim & """>")
            sw.WriteLine("<rd:DefaultName>txt_Grp" & Ind.ToString.Trim & "</rd:DefaultName>")
            sw.WriteLine("<Style>")
            sw.WriteLine(BorderStyle(Border_Style.e_None, Border_Style.e_None, Border_Style.e_Solid, Border_Style.e_Solid))
            sw.WriteLine(Padding(Val("2"), Val("2"), Val("2"), Val("2")))
            If F_LTot(Ind) <> "" Then
                sw.WriteLine("<FontWeight>700</FontWeight>")
                sw.WriteLine("<FontFamily>" & F_FName(Ind) & "</FontFamily>")
                sw.WriteLine("<FontSize>" & F_FSize(Ind) & "pt</FontSize>")
                sw.WriteLine("<TextAlign>" & TextAlign(F_Al(Ind)) & "</TextAlign>")
                If F_Fm(Ind) <> "" Then
                    Select Case F_Typ(Ind)
                        Case "Decimal", "Double", "Single", "Integer"
                        Case Else
                            sw.WriteLine("<Format>" & F_Fm(Ind) & "</Format>")
                    End Select
                End If
            End If
            sw.WriteLine("</Style>")
            sw.WriteLine("<CanGrow>true</CanGrow>")
            If F_LTot(Ind) = "" Or F_LTot(Ind) = "N" Then
                sw.WriteLine("<Value/>")
            Else
                If F_LTot(Ind) = "C" Then
                    ' "C" counts distinct values of the first field across the whole dataset,
                    ' whichever column holds the cell.
                    AddTotal = "CountDistinct(Fields!" & F_Name(0) & ".Value)"
                ElseIf F_LTot(Ind) = "S" Then
                    AddTotal = "Sum(Fields!" & F_Name(Ind) & ".Value)"
                ElseIf F_LTot(Ind) = "A" Then
                    AddTotal = "Avg(Fields!" & F_Name(Ind) & ".Value)"
                Else
                    AddTotal = "Sum(Fields!" & F_Name(Ind) & ".Value)"
                End If
                sw.WriteLine("<Value>=" & AddTotal & "</Value>")
            End If
            sw.WriteLine("</Textbox>")
            sw.WriteLine("</ReportItems>")
            sw.WriteLine("</TableCell>")
        Next
        sw.WriteLine("</TableCells>")
        sw.WriteLine("<Height>0.25in</Height>")
        sw.WriteLine("<Visibility>")
        If AddTotal = "" Then
            sw.WriteLine("<Hidden>true</Hidden>")
        Else
            sw.WriteLine("<Hidden>false</Hidden>")
        End If

        sw.WriteLine("</Visibility>")
        sw.WriteLine("</TableRow>")
        sw.WriteLine("</TableRows>")
        sw.WriteLine("</Footer>")
        'Last Total Part End
        '===============================================================

        sw.WriteLine("</Table>")
        sw.WriteLine("</ReportItems>")
        sw.WriteLine("<Height>0.75in</Height>")
        sw.WriteLine("</Body>")
        sw.WriteLine("</Report>")
        sw.Close()

    End Sub

End Class
