Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dtsPatientBill"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dtsPatientBill
    Inherits Global.System.Data.DataSet
    
    Private tablePatient As PatientDataTable
    
    Private tableLabDetail As LabDetailDataTable
    
    Private tableFooter1 As Footer1DataTable
    
    Private tableFooter2 As Footer2DataTable
    
    Private tableFooter3 As Footer3DataTable
    
    Private tableFooter4 As Footer4DataTable
    
    Private tableFooter5 As Footer5DataTable
    
    Private tableHeader1 As Header1DataTable
    
    Private tableHeader2 As Header2DataTable
    
    Private tableHeader3 As Header3DataTable
    
    Private tableHeader4 As Header4DataTable
    
    Private tableHeader5 As Header5DataTable
    
    Private tableTestGroup As TestGroupDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Patient")) Is Nothing) Then
                MyBase.Tables.Add(New PatientDataTable(ds.Tables("Patient")))
            End If
            If (Not (ds.Tables("LabDetail")) Is Nothing) Then
                MyBase.Tables.Add(New LabDetailDataTable(ds.Tables("LabDetail")))
            End If
            If (Not (ds.Tables("Footer1")) Is Nothing) Then
                MyBase.Tables.Add(New Footer1DataTable(ds.Tables("Footer1")))
            End If
            If (Not (ds.Tables("Footer2")) Is Nothing) Then
                MyBase.Tables.Add(New Footer2DataTable(ds.Tables("Footer2")))
            End If
            If (Not (ds.Tables("Footer3")) Is Nothing) Then
                MyBase.Tables.Add(New Footer3DataTable(ds.Tables("Footer3")))
            End If
            If (Not (ds.Tables("Footer4")) Is Nothing) Then
                MyBase.Tables.Add(New Footer4DataTable(ds.Tables("Footer4")))
            End If
            If (Not (ds.Tables("Footer5")) Is Nothing) Then
                MyBase.Tables.Add(New Footer5DataTable(ds.Tables("Footer5")))
            End If
            If (Not (ds.Tables("Header1")) Is Nothing) Then
                MyBase.Tables.Add(New Header1DataTable(ds.Tables("Header1")))
            End If
            If (Not (ds.Tables("Header2")) Is Nothing) Then
                MyBase.Tables.Add(New Header2DataTable(ds.Tables("Header2")))
            End If
            If (Not (ds.Tables("Header3")) Is Nothing) Then
                MyBase.Tables.Add(New Header3DataTable(ds.Tables("Header3")))
            End If
            If (Not (ds.Tables("Header4")) Is Nothing) Then
                MyBase.Tables.Add(New Header4DataTable(ds.Tables("Header4")))
            End If
            If (Not (ds.Tables("Header5")) Is Nothing) Then
                MyBase.Tables.Add(New Header5DataTable(ds.Tables("Header5")))
            End If
            If (Not (ds.Tables("TestGroup")) Is Nothing) Then
                MyBase.Tables.Add(New TestGroupDataTable(ds.Tables("TestGroup")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Patient() As PatientDataTable
        Get
            Return Me.tablePatient
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LabDetail() As LabDetailDataTable
        Get
            Return Me.tableLabDetail
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Footer1() As Footer1DataTable
        Get
            Return Me.tableFooter1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Footer2() As Footer2DataTable
        Get
            Return Me.tableFooter2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Footer3() As Footer3DataTable
        Get
            Return Me.tableFooter3
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Footer4() As Footer4DataTable
        Get
            Return Me.tableFooter4
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Footer5() As Footer5DataTable
        Get
            Return Me.tableFooter5
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Header1() As Header1DataTable
        Get
            Return Me.tableHeader1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Header2() As Header2DataTable
        Get
            Return Me.tableHeader2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Header3() As Header3DataTable
        Get
            Return Me.tableHeader3
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Header4() As Header4DataTable
        Get
            Return Me.tableHeader4
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Header5() As Header5DataTable
        Get
            Return Me.tableHeader5
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TestGroup() As TestGroupDataTable
        Get
            Return Me.tableTestGroup
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dtsPatientBill = CType(MyBase.Clone,dtsPatientBill)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Patient")) Is Nothing) Then
                MyBase.Tables.Add(New PatientDataTable(ds.Tables("Patient")))
            End If
            If (Not (ds.Tables("LabDetail")) Is Nothing) Then
                MyBase.Tables.Add(New LabDetailDataTable(ds.Tables("LabDetail")))
            End If
            If (Not (ds.Tables("Footer1")) Is Nothing) Then
                MyBase.Tables.Add(New Footer1DataTable(ds.Tables("Footer1")))
            End If
            If (Not (ds.Tables("Footer2")) Is Nothing) Then
                MyBase.Tables.Add(New Footer2DataTable(ds.Tables("Footer2")))
            End If
            If (Not (ds.Tables("Footer3")) Is Nothing) Then
                MyBase.Tables.Add(New Footer3DataTable(ds.Tables("Footer3")))
            End If
            If (Not (ds.Tables("Footer4")) Is Nothing) Then
                MyBase.Tables.Add(New Footer4DataTable(ds.Tables("Footer4")))
            End If
            If (Not (ds.Tables("Footer5")) Is Nothing) Then
                MyBase.Tables.Add(New Footer5DataTable(ds.Tables("Footer5")))
            End If
            If (Not (ds.Tables("Header1")) Is Nothing) Then
                MyBase.Tables.Add(New Header1DataTable(ds.Tables("Header1")))
            End If
            If (Not (ds.Tables("Header2")) Is Nothing) Then
                MyBase.Tables.Add(New Header2DataTable(ds.Tables("Header2")))
            End If
            If (Not (ds.Tables("Header3")) Is Nothing) Then
                MyBase.Tables.Add(New Header3DataTable(ds.Tables("Header3")))
            End If
            If (Not (ds.Tables("Header4")) Is Nothing) Then
                MyBase.Tables.Add(New Header4DataTable(ds.Tables("Header4")))
            End If
            If (Not (ds.Tables("Header5")) Is Nothing) Then
                MyBase.Tables.Add(New Header5DataTable(ds.Tables("Header5")))
            End If
            If (Not (ds.Tables("TestGroup")) Is Nothing) Then
                MyBase.Tables.Add(New TestGroupDataTable(ds.Tables("TestGroup")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tablePatient = CType(MyBase.Tables("Patient"),PatientDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePatient) Is Nothing) Then
                Me.tablePatient.InitVars
            End If
        End If
        Me.tableLabDetail = CType(MyBase.Tables("LabDetail"),LabDetailDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLabDetail) Is Nothing) Then
                Me.tableLabDetail.InitVars
            End If
        End If
        Me.tableFooter1 = CType(MyBase.Tables("Footer1"),Footer1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableFooter1) Is Nothing) Then
                Me.tableFooter1.InitVars
            End If
        End If
        Me.tableFooter2 = CType(MyBase.Tables("Footer2"),Footer2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableFooter2) Is Nothing) Then
                Me.tableFooter2.InitVars
            End If
        End If
        Me.tableFooter3 = CType(MyBase.Tables("Footer3"),Footer3DataTable)
        If (initTable = true) Then
            If (Not (Me.tableFooter3) Is Nothing) Then
                Me.tableFooter3.InitVars
            End If
        End If
        Me.tableFooter4 = CType(MyBase.Tables("Footer4"),Footer4DataTable)
        If (initTable = true) Then
            If (Not (Me.tableFooter4) Is Nothing) Then
                Me.tableFooter4.InitVars
            End If
        End If
        Me.tableFooter5 = CType(MyBase.Tables("Footer5"),Footer5DataTable)
        If (initTable = true) Then
            If (Not (Me.tableFooter5) Is Nothing) Then
                Me.tableFooter5.InitVars
            End If
        End If
        Me.tableHeader1 = CType(MyBase.Tables("Header1"),Header1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableHeader1) Is Nothing) Then
                Me.tableHeader1.InitVars
            End If
        End If
        Me.tableHeader2 = CType(MyBase.Tables("Header2"),Header2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableHeader2) Is Nothing) Then
                Me.tableHeader2.InitVars
            End If
        End If
        Me.tableHeader3 = CType(MyBase.Tables("Header3"),Header3DataTable)
        If (initTable = true) Then
            If (Not (Me.tableHeader3) Is Nothing) Then
                Me.tableHeader3.InitVars
            End If
        End If
        Me.tableHeader4 = CType(MyBase.Tables("Header4"),Header4DataTable)
        If (initTable = true) Then
            If (Not (Me.tableHeader4) Is Nothing) Then
                Me.tableHeader4.InitVars
            End If
        End If
        Me.tableHeader5 = CType(MyBase.Tables("Header5"),Header5DataTable)
        If (initTable = true) Then
            If (Not (Me.tableHeader5) Is Nothing) Then
                Me.tableHeader5.InitVars
            End If
        End If
        Me.tableTestGroup = CType(MyBase.Tables("TestGroup"),TestGroupDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTestGroup) Is Nothing) Then
                Me.tableTestGroup.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dtsPatientBill"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dtsPatientBill.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablePatient = New PatientDataTable()
        MyBase.Tables.Add(Me.tablePatient)
        Me.tableLabDetail = New LabDetailDataTable()
        MyBase.Tables.Add(Me.tableLabDetail)
        Me.tableFooter1 = New Footer1DataTable()
        MyBase.Tables.Add(Me.tableFooter1)
        Me.tableFooter2 = New Footer2DataTable()
        MyBase.Tables.Add(Me.tableFooter2)
        Me.tableFooter3 = New Footer3DataTable()
        MyBase.Tables.Add(Me.tableFooter3)
        Me.tableFooter4 = New Footer4DataTable()
        MyBase.Tables.Add(Me.tableFooter4)
        Me.tableFooter5 = New Footer5DataTable()
        MyBase.Tables.Add(Me.tableFooter5)
        Me.tableHeader1 = New Header1DataTable()
        MyBase.Tables.Add(Me.tableHeader1)
        Me.tableHeader2 = New Header2DataTable()
        MyBase.Tables.Add(Me.tableHeader2)
        Me.tableHeader3 = New Header3DataTable()
        MyBase.Tables.Add(Me.tableHeader3)
        Me.tableHeader4 = New Header4DataTable()
        MyBase.Tables.Add(Me.tableHeader4)
        Me.tableHeader5 = New Header5DataTable()
        MyBase.Tables.Add(Me.tableHeader5)
        Me.tableTestGroup = New TestGroupDataTable()
        MyBase.Tables.Add(Me.tableTestGroup)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePatient() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLabDetail() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFooter1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFooter2() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFooter3() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFooter4() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFooter5() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeHeader1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeHeader2() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeHeader3() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeHeader4() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeHeader5() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTestGroup() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dtsPatientBill = New dtsPatientBill()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class PatientDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnPatientId As Global.System.Data.DataColumn
        
        Private columnPatientName As Global.System.Data.DataColumn
        
        Private columnAddress As Global.System.Data.DataColumn
        
        Private columnAge As Global.System.Data.DataColumn
        
        Private columnMonths As Global.System.Data.DataColumn
        
        Private columnDays As Global.System.Data.DataColumn
        
        Private columnAgeType As Global.System.Data.DataColumn
        
        Private columnGender As Global.System.Data.DataColumn
        
        Private columnEntDate As Global.System.Data.DataColumn
        
        Private columnCaseNo As Global.System.Data.DataColumn
        
        Private columnPatientType As Global.System.Data.DataColumn
        
        Private columnDoctorName As Global.System.Data.DataColumn
        
        Private columnReferenceType As Global.System.Data.DataColumn
        
        Private columnDegree As Global.System.Data.DataColumn
        
        Private columnCost As Global.System.Data.DataColumn
        
        Private columnDiscount As Global.System.Data.DataColumn
        
        Private columnDiscPer As Global.System.Data.DataColumn
        
        Private columnServiceChargePer As Global.System.Data.DataColumn
        
        Private columnServiceCharge As Global.System.Data.DataColumn
        
        Private columnPayableAmount As Global.System.Data.DataColumn
        
        Private columnAdvance As Global.System.Data.DataColumn
        
        Private columnDueAmount As Global.System.Data.DataColumn
        
        Private columnInvoiceNo As Global.System.Data.DataColumn
        
        Private columnDoctorName2 As Global.System.Data.DataColumn
        
        Private columnReferenceType2 As Global.System.Data.DataColumn
        
        Private columnPageBreak As Global.System.Data.DataColumn
        
        Private columnMobNo As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Patient"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PatientIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPatientId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PatientNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPatientName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MonthsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMonths
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDays
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgeTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgeType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGender
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EntDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEntDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CaseNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCaseNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PatientTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPatientType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DoctorNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoctorName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReferenceTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReferenceType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DegreeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDegree
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DiscountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscount
            End Get
        End Property
        
        Public Event PatientRowChanging As PatientRowChangeEventHandler
        
        Public Event PatientRowChanged As PatientRowChangeEventHandler
        
        Public Event PatientRowDeleting As PatientRowChangeEventHandler
        
        Public Event PatientRowDeleted As PatientRowChangeEventHandler
        
    End Class
    
End Class
