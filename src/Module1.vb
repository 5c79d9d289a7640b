Imports System.Data.Common
Imports System.IO
Imports System.Runtime.InteropServices

Module Module1

    Public Structure usrFont
        Dim fName As String
        Dim fSize As Single
        Dim fStyle As FontStyle
        Dim fColor As Color
        Dim fULine As Boolean
        Dim fAlign As Integer
    End Structure

    ' The data store: frmLogin.ConDb picks the provider and opens these.
    Public factory As DbProviderFactory
    Public cn, ConCommit, ConFtpUpload, ConSettings As DbConnection
    Public Cmd As DbCommand
    Public CmdCommit As Object
    Public Trans As DbTransaction
    Public rd, dr As DbDataReader
    Public adp, adpCol, AdpPatient As DbDataAdapter
    Public ds As DataSet
    Public sql As String
    Public SqlData As Boolean
    Public DbName As String = "Laboratory"
    Public Oledb_Password As String = ""
    Public OledbName As String = Application.StartupPath & "\" & DbName & ".mdb"
    Public OledbConnectionString As String = "Provider = Microsoft.Jet.OLEDB.4.0;Data Source=" & OledbName & ";Jet OLEDB:Engine Type=4;Jet OLEDB:Database Password=" & Oledb_Password
    Public SQLConnectionString As String = "Data Source=(local);Initial Catalog=" & DbName & ";Integrated Security=True"

    ' The signed-in user and the company.
    Public UserCode As Integer
    Public UserNm As String = ""
    Public ADminlog As Boolean
    Public SoftwareType As String = ""
    Public ShortName As String = ""
    Public Lab_Name As String = ""
    Public OnlineLabId As String = ""
    Public OnlinePathologistId As String = ""
    Public IsSMS As String = "N"
    Public IsEmail As String = "N"
    Public LabType As String = "LAB"
    Public MultiLab As Boolean = False
    Public branch As Integer
    Public branchno As String = ""
    Public AccPeriodFromDt, AccPeriodTodt As String
    Public AccFrom As Date = New Date(Date.Today.Year - 1, 4, 1)
    Public AccTo As Date = New Date(Date.Today.Year + 1, 3, 31)
    Public ServerDateTime As Date
    Public SendCustomerDetail As Boolean
    Public MsgTitle As String = Application.ProductName
    Public info As New Globalization.CultureInfo("en-IN")

    ' Application settings, read from MstRegistry by the main window.
    Public ChargeOn As String = ""
    Public LabNoSeries As String = ""
    Public ProfileSortOrder As String = ""
    Public DoctorSortOrder As String = ""
    Public RateDisplay As String = ""
    Public InvoiceNoRequire, InvoiceNoOnEveryBill, HematologyData, NewProfile As Boolean
    Public ReportFormat As Integer = 1
    Public DefaultApplicationBackColor As Color = SystemColors.Control
    Public bkgcolor As Color = Color.White

    ' Shared by the entry, report and master forms.
    Public SelectiveCatagory As String = ""
    Public SelectivePatient As String = ""
    Public ReportLineHeight As Double
    Public iERepoFileName As String = ""
    Public N_Range As String
    Public L_Range, U_Range, MIN_Range, Max_Range As Double
    Public R_Validation As Boolean

    Private Const GlobalHost As String = "-\NoHost/-"

    Private Sub OpenCn()
        If cn.State = ConnectionState.Closed Then cn.Open()
    End Sub

    Private Function NewCommand(ByVal Query As String) As DbCommand
        OpenCn()
        Dim c As DbCommand = cn.CreateCommand()
        c.CommandText = Query
        If Trans IsNot Nothing AndAlso Trans.Connection Is cn Then c.Transaction = Trans
        Return c
    End Function

    Public Function ExecuteNonQuery(ByVal Query As String) As Integer
        Return NewCommand(Query).ExecuteNonQuery()
    End Function

    Public Function ExecuteScalar(ByVal Query As String) As Object
        Return NewCommand(Query).ExecuteScalar()
    End Function

    Public Function ExecuteReader(ByVal Query As String) As DbDataReader
        Return NewCommand(Query).ExecuteReader()
    End Function

    Public Function DataAdapter(ByVal Query As String) As DbDataAdapter
        Dim a As DbDataAdapter = factory.CreateDataAdapter()
        a.SelectCommand = cn.CreateCommand()
        a.SelectCommand.CommandText = Query
        Return a
    End Function

    ''' <summary>Creates the table with the field, or adds the field, when it is not there yet.</summary>
    Public Sub AddField(ByVal Table As String, ByVal Field As String, ByVal FieldType As String)
        OpenCn()
        If cn.GetSchema("Tables", New String() {Nothing, Nothing, Table, Nothing}).Rows.Count = 0 Then
            ExecuteNonQuery("Create Table [" & Table & "] ([" & Field & "] " & FieldType & ")")
        ElseIf cn.GetSchema("Columns", New String() {Nothing, Nothing, Table, Field}).Rows.Count = 0 Then
            ExecuteNonQuery("Alter Table [" & Table & "] Add " & IIf(SqlData, "", "Column ") & "[" & Field & "] " & FieldType)
        End If
    End Sub

    Public Sub AddIndex(ByVal Table As String, ByVal IndexName As String, ByVal Field As String)
        OpenCn()
        If cn.GetSchema("Indexes", New String() {Nothing, Nothing, IndexName, Nothing, Table}).Rows.Count = 0 Then
            ExecuteNonQuery("Create Index [" & IndexName & "] On [" & Table & "] ([" & Field & "])")
        End If
    End Sub

    ''' <summary>
    ''' Next free number of a key field. References under 10 and tests up to 10 are the program's own,
    ''' so the first test a user makes is 11; 'Self' is reference 10, where Patient Entry finds it.
    ''' </summary>
    Public Function Get_Id(ByVal Table As String, ByVal Field As String) As Integer
        Dim Reserved As Integer = IIf(Table = "MstDoctor", 9, IIf(Table = "MstTest", 10, 0))
        Return Math.Max(Reserved, Val(ExecuteScalar("Select Max(" & Field & ") From " & Table).ToString)) + 1
    End Function

    ''' <summary>Next entry number of one entry type (Purchase, Inward ...).</summary>
    Public Function Gen_Id(ByVal EntType As String, ByVal Table As String, ByVal Field As String) As Integer
        Return Val(ExecuteScalar("Select Max(" & Field & ") From " & Table & " Where EntType='" & EntType & "'").ToString) + 1
    End Function

    ''' <summary>True when another table still uses the record, so it may not be deleted.</summary>
    Public Function DoesRecordExist(ByVal Table As String, ByVal Id As Integer) As Boolean
        Dim Users As String() = {}
        Select Case Table.ToUpper
            Case "MSTLAB" : Users = {"MstPatient.LabId"}
            Case "MSTTEST" : Users = {"TrnTestSub.TestId", "MstTestGroupSub.TestId"}
            Case "MSTCATAGORY" : Users = {"TrnTestSub.CatagoryId", "MstCatagorySetSub.CatagoryId"}
            Case "MSTCATAGORYSET" : Users = {"TrnTestSub.CatagorySetId"}
            Case "MSTACCOUNT", "ACCOUNTMASTER" : Users = {"TrnSalePurchase.PartyId", "TrnSalePurchase.BookId"}
            Case "MSTCOLLECTIONMAN" : Users = {"MstPatient.CollectionmanId"}
            Case "MSTTAX" : Users = {"MstTaxSetting.TaxId"}
        End Select
        For Each U As String In Users
            Dim Part As String() = U.Split("."c)
            If ExecuteScalar("Select Count(*) From " & Part(0) & " Where " & Part(1) & "=" & Id) > 0 Then Return True
        Next
        Return False
    End Function

    ''' <summary>True when another patient of the same numbering period already has this number.</summary>
    Public Function Duplicate_Invoice(ByVal Table As String, ByVal Field As String, ByVal Value As String, ByVal Id As Integer, ByVal EntDate As Date) As Boolean
        Return ExecuteScalar("Select Count(*) From " & Table & " Where " & Field & "=" & Val(Value) & " And PatientId<>" & Id & PeriodWhere(Field, EntDate)) > 0
    End Function

    ''' <summary>The next lab (case) number or invoice number, counted Single, Datewise or Monthwise as set.</summary>
    Public Function New_LabNo_Or_Invoice(ByVal Field As String, ByVal EntDate As Date) As Integer
        Return Val(ExecuteScalar("Select Max(" & Field & ") From MstPatient Where 1=1" & PeriodWhere(Field, EntDate)).ToString) + 1
    End Function

    Private Function PeriodWhere(ByVal Field As String, ByVal EntDate As Date) As String
        Dim Series As String = Get_Setting("Application", IIf(Field = "InvoiceNo", "InvoiceOn", "LabNo"), "Single", 1, 0, 0, 0, 0)
        Dim FromDate As Date = EntDate.Date, ToDate As Date = EntDate.Date
        Select Case Series
            Case "Datewise"
            Case "Monthwise"
                FromDate = New Date(EntDate.Year, EntDate.Month, 1) : ToDate = FromDate.AddMonths(1).AddDays(-1)
            Case Else
                Return ""
        End Select
        Dim q As String = IIf(SqlData, "'", "#")
        Return " And EntDate>=" & q & OurDateFormat(FromDate, "yyyy/MM/dd") & q & " And EntDate<=" & q & OurDateFormat(ToDate, "yyyy/MM/dd") & q
    End Function

    ''' <summary>A setting from MstRegistry; Common 1 reads the one shared by every computer.</summary>
    Public Function Get_Setting(ByVal Section As String, ByVal Key As String, ByVal DefaultValue As String, ByVal Common As Integer, ByVal Format As Integer, Optional ByVal Unused1 As Integer = 0, Optional ByVal Unused2 As Integer = 0, Optional ByVal Unused3 As Integer = 0) As String
        Dim c As DbCommand = NewCommand("Select Data1 From MstRegistry Where [Section]=@S And Key1=@K And Host=@H And ReportFormat=@F")
        AddParameter(c, "@S", Section) : AddParameter(c, "@K", Key) : AddParameter(c, "@H", SettingHost(Common)) : AddParameter(c, "@F", Format)
        Dim v As Object = c.ExecuteScalar()
        If v Is Nothing OrElse IsDBNull(v) Then Return DefaultValue
        Return v.ToString
    End Function

    Public Sub Set_Setting(ByVal Section As String, ByVal Key As String, ByVal Value As Object, ByVal Common As Integer, Optional ByVal Format As Integer = 0, Optional ByVal Unused1 As Integer = 0, Optional ByVal Unused2 As Integer = 0)
        Dim c As DbCommand = NewCommand("Update MstRegistry Set Data1=@D Where [Section]=@S And Key1=@K And Host=@H And ReportFormat=@F")
        AddParameter(c, "@D", CStr(Value)) : AddParameter(c, "@S", Section) : AddParameter(c, "@K", Key) : AddParameter(c, "@H", SettingHost(Common)) : AddParameter(c, "@F", Format)
        If c.ExecuteNonQuery() = 0 Then
            c.CommandText = "Insert Into MstRegistry (Data1,[Section],Key1,Host,ReportFormat) Values (@D,@S,@K,@H,@F)"
            c.ExecuteNonQuery()
        End If
    End Sub

    Private Function SettingHost(ByVal Common As Integer) As String
        Return IIf(Common = 1, GlobalHost, Environment.MachineName)
    End Function

    ''' <summary>
    ''' A command on cn whose values go in as parameters: the i-th @name in the text takes Values(i), so each
    ''' name is used once (Jet binds them by position).
    ''' </summary>
    Public Function Qry(ByVal Query As String, ByVal ParamArray Values() As Object) As DbCommand
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim c As DbCommand = cn.CreateCommand()
        c.CommandText = Query
        Dim Names As System.Text.RegularExpressions.MatchCollection = System.Text.RegularExpressions.Regex.Matches(Query, "@\w+")
        For i As Integer = 0 To Values.Length - 1
            AddParameter(c, Names(i).Value, Values(i))
        Next
        Return c
    End Function

    ''' <summary>The rows of a query whose values go in as parameters, as Qry binds them.</summary>
    Public Function Tbl(ByVal Query As String, ByVal ParamArray Values() As Object) As DataTable
        Dim a As DbDataAdapter = factory.CreateDataAdapter()
        Dim t As New DataTable
        a.SelectCommand = Qry(Query, Values)
        a.Fill(t)
        Return t
    End Function

    ''' <summary>
    ''' Text for a RowFilter Like pattern, taken literally: "[" is wrapped as "[[]" and a single quote is doubled, so
    ''' O'BR[1] gives O''BR[[]1]. A lone "]" already matches itself.
    ''' </summary>
    Public Function EscapeLike(ByVal Text As String) As String
        Return Replace(Replace(Text, "[", "[[]"), "'", "''")
    End Function

    ''' <summary>Adds a named parameter with its value to a command (the masters' and the mail setting's new SQL).</summary>
    Public Sub AddParameter(ByVal c As DbCommand, ByVal Name As String, ByVal Value As Object)
        Dim p As DbParameter = c.CreateParameter()
        p.ParameterName = Name
        p.Value = Value
        c.Parameters.Add(p)
    End Sub

    ''' <summary>The rights letters of a user on a menu: F form, N new, E edit, V view, D delete, S show and P print report.</summary>
    Public Function Get_Right(ByVal UserId As Integer, ByVal MenuId As Integer) As String
        If ADminlog Then Return "FNEVDSP"
        Dim Rights As String = ""
        Using r As DbDataReader = ExecuteReader("Select UFormShow,UAddNew,UEdit,UView,UDelete,UShowReport,UPrintReport From MstUserRights Where UserId=" & UserId & " And MenuId=" & MenuId)
            If r.Read Then
                For i As Integer = 0 To 6
                    If Not r.IsDBNull(i) AndAlso CBool(r(i)) Then Rights &= "FNEVDSP".Substring(i, 1)
                Next
            End If
        End Using
        Return Rights
    End Function

    Public Sub Deny()
        MsgBox("Access Denied ! ! !", MsgBoxStyle.Exclamation, MsgTitle)
    End Sub

    ''' <summary>Registers this computer in MstHost and loads the company's details.</summary>
    Public Sub host()
        If ExecuteScalar("Select Count(*) From MstHost Where HostNm='" & Environment.MachineName.Replace("'", "''") & "'") = 0 Then
            ExecuteNonQuery("Insert Into MstHost (HostNm) Values ('" & Environment.MachineName.Replace("'", "''") & "')")
        End If
        Using r As DbDataReader = ExecuteReader("Select * From MstCmp Where CdCmp=1")
            If r.Read Then
                Lab_Name = r("CmpNmE").ToString
                ShortName = r("ShortName").ToString
                OnlineLabId = r("OnlineLabId").ToString
                OnlinePathologistId = r("OnlinePathologistId").ToString
                IsSMS = r("IsSMS").ToString
                IsEmail = r("IsEmail").ToString
                If Not IsDBNull(r("Per1")) Then AccFrom = r("Per1")
                If Not IsDBNull(r("Per2")) Then AccTo = r("Per2")
            End If
        End Using
    End Sub

    Public Sub ServerDate()
        ServerDateTime = ExecuteScalar(IIf(SqlData, "Select GetDate()", "Select Now()"))
    End Sub

    Public Function OurDateFormat(ByVal Value As Object, ByVal DateFormat As String) As String
        Return Format(CDate(Value), DateFormat)
    End Function

    Public Function Dbl(ByVal Value As Object) As Double
        If Value Is Nothing OrElse IsDBNull(Value) Then Return 0
        Return Val(Value.ToString.Replace(",", ""))
    End Function

    Public Function HasNumber(ByVal Value As String) As Boolean
        Return Value IsNot Nothing AndAlso Value.IndexOfAny("0123456789".ToCharArray) >= 0
    End Function

    ''' <summary>Key filter for number boxes: digits, backspace and one decimal point.</summary>
    Public Function onlynumber(ByVal KeyAscii As Integer, ByVal sender As Object) As Integer
        If KeyAscii = 46 AndAlso Not CStr(sender.Text).Contains(".") Then Return KeyAscii
        Return onlynum(KeyAscii)
    End Function

    Public Function onlynum(ByVal KeyAscii As Integer) As Integer
        If (KeyAscii >= 48 AndAlso KeyAscii <= 57) OrElse KeyAscii = 8 OrElse KeyAscii = 13 Then Return KeyAscii
        Return 0
    End Function

    ''' <summary>Enter moves on to the next control, as Tab does.</summary>
    Public Sub key13(ByVal KeyAscii As Integer)
        If KeyAscii = 13 Then MoveFocus(True)
    End Sub

    Public Sub keyShiftTab()
        MoveFocus(False)
    End Sub

    Private Sub MoveFocus(ByVal Forward As Boolean)
        ' The form holding the focus; an MDI child before the main window around it.
        Dim Holder As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.ContainsFocus AndAlso (Holder Is Nothing OrElse Holder.IsMdiContainer) Then Holder = f
        Next
        If Holder IsNot Nothing Then Holder.SelectNextControl(Holder.ActiveControl, Forward, True, True, True)
    End Sub

    Public Sub GotColor(ByVal Ctrl As Control)
        Ctrl.BackColor = Color.Khaki
    End Sub

    Public Sub LostColor(ByVal Ctrl As Control)
        Ctrl.BackColor = Color.White
    End Sub

    ''' <summary>The look every search grid shares: read-only, whole rows, no user rows.</summary>
    Public Sub dgvControl(ByVal Dgv As DataGridView)
        With Dgv
            .ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
            .RowHeadersVisible = False
            .AlternatingRowsDefaultCellStyle.BackColor = Color.Lavender
        End With
    End Sub

    ''' <summary>True while the cell counter's own interface program holds the analyser port.</summary>
    Public Function IsCCIRunning() As Boolean
        Return Process.GetProcessesByName("CCI").Length > 0
    End Function

    Public Function INIRead(ByVal FilePath As String, ByVal Section As String, ByVal Key As String, ByVal DefaultValue As String) As String
        If Not File.Exists(FilePath) Then Return DefaultValue
        Dim InSection As Boolean = False
        For Each Line As String In File.ReadAllLines(FilePath)
            Line = Line.Trim
            If Line.StartsWith("[") Then
                InSection = String.Equals(Line.Trim("["c, "]"c), Section, StringComparison.OrdinalIgnoreCase)
            ElseIf InSection AndAlso Line.Contains("=") AndAlso String.Equals(Line.Split("="c)(0).Trim, Key, StringComparison.OrdinalIgnoreCase) Then
                Return Line.Substring(Line.IndexOf("="c) + 1).Trim
            End If
        Next
        Return DefaultValue
    End Function

    ''' <summary>One-way digest of Length hex characters, for passwords and the licence date.</summary>
    Public Function Elrania_crypt(ByVal Text As String, ByVal Length As Integer) As String
        Dim Hash As Byte() = Security.Cryptography.MD5.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes(Text))
        Return BitConverter.ToString(Hash).Replace("-", "").Substring(0, Math.Min(Length, 32))
    End Function

    ''' <summary>Stores a new licence date together with its check value.</summary>
    Public Sub PasteLDT(ByVal Ldt As String, ByVal ShowMessage As Boolean)
        Set_Setting("Application", "Ldt", Ldt, 1, 0, 0, 0)
        Set_Setting("Application", "CNP", Elrania_crypt(Ldt, 32), 1, 0, 0, 0)
        If ShowMessage Then MsgBox("Valid Till " & Ldt)
    End Sub

    ''' <summary>Reads back a password that the mail settings stored as hexadecimal character codes.</summary>
    Public Function DecryptH(ByVal Hex As String, ByVal Key As String) As String
        Dim Text As New System.Text.StringBuilder
        For i As Integer = 0 To Hex.Length - 2 Step 2
            Dim Code As Integer = Convert.ToInt32(Hex.Substring(i, 2), 16)
            If Key <> "" Then Code = Code Xor AscW(Key(i \ 2 Mod Key.Length))
            Text.Append(ChrW(Code))
        Next
        Return Text.ToString
    End Function

    ''' <summary>The rows of a query as Insert statements, one a line.</summary>
    Public Function CreateQry(ByVal Query As String) As String
        Dim Table As String = Query.Substring(Query.ToUpper.LastIndexOf(" FROM ") + 6).Trim.Split(" "c)(0)
        Dim t As New DataTable
        DataAdapter(Query).Fill(t)
        Dim Lines As New System.Text.StringBuilder
        For Each r As DataRow In t.Rows
            Dim Values As New List(Of String)
            For Each v As Object In r.ItemArray
                Values.Add(IIf(IsDBNull(v), "Null", "'" & v.ToString.Replace("'", "''") & "'"))
            Next
            Lines.AppendLine("Insert Into " & Table & " (" & String.Join(",", t.Columns.Cast(Of DataColumn).Select(Function(c) "[" & c.ColumnName & "]")) & ") Values (" & String.Join(",", Values) & ")")
        Next
        Return Lines.ToString
    End Function

    <StructLayout(LayoutKind.Sequential)>
    Private Structure SYSTEMTIME
        Dim wYear, wMonth, wDayOfWeek, wDay, wHour, wMinute, wSecond, wMilliseconds As Short
    End Structure

    <DllImport("kernel32.dll", SetLastError:=True)>
    Private Function SetLocalTime(ByRef Time As SYSTEMTIME) As Boolean
    End Function

    ''' <summary>Sets the computer's clock (Windows only; where kernel32 is not to be had, the clock stays).</summary>
    Public Sub SetDeviceTime(ByVal Value As Date)
        Dim t As New SYSTEMTIME With {.wYear = Value.Year, .wMonth = Value.Month, .wDay = Value.Day, .wHour = Value.Hour, .wMinute = Value.Minute, .wSecond = Value.Second}
        Dim Changed As Boolean
        Try
            Changed = SetLocalTime(t)
        Catch ex As Exception When TypeOf ex Is EntryPointNotFoundException OrElse TypeOf ex Is DllNotFoundException
        End Try
        If Changed Then MsgBox("System Date Changed") Else MsgBox("System Date Not Changed")
    End Sub

End Module
