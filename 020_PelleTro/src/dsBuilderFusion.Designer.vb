'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsBuilderFusion"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsBuilderFusion
    Inherits Global.System.Data.DataSet
    
    Private tableExport_Accounting As Export_AccountingDataTable
    
    Private tableExport_Accounting2 As Export_Accounting2DataTable
    
    Private tableExport_AdditionalInformation As Export_AdditionalInformationDataTable
    
    Private tableExport_AdditionalInformation1 As Export_AdditionalInformation1DataTable
    
    Private tableExport_BusinessActivities As Export_BusinessActivitiesDataTable
    
    Private tableExport_Committees As Export_CommitteesDataTable
    
    Private tableExport_CompanyInformation1 As Export_CompanyInformation1DataTable
    
    Private tableExport_CompanyInformation2 As Export_CompanyInformation2DataTable
    
    Private tableExport_Councils As Export_CouncilsDataTable
    
    Private tableExport_Events As Export_EventsDataTable
    
    Private tableExport_Events2 As Export_Events2DataTable
    
    Private tableExport_Events3 As Export_Events3DataTable
    
    Private tableExport_Messaging As Export_MessagingDataTable
    
    Private tableExport_BELBETOInformation1 As Export_BELBETOInformation1DataTable
    
    Private tableExport_BELBETOInformation2 As Export_BELBETOInformation2DataTable
    
    Private tableExport_Notes As Export_NotesDataTable
    
    Private tableExport_Relationships As Export_RelationshipsDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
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
            If (Not (ds.Tables("Export_Accounting")) Is Nothing) Then
                MyBase.Tables.Add(New Export_AccountingDataTable(ds.Tables("Export_Accounting")))
            End If
            If (Not (ds.Tables("Export_Accounting2")) Is Nothing) Then
                MyBase.Tables.Add(New Export_Accounting2DataTable(ds.Tables("Export_Accounting2")))
            End If
            If (Not (ds.Tables("Export_AdditionalInformation")) Is Nothing) Then
                MyBase.Tables.Add(New Export_AdditionalInformationDataTable(ds.Tables("Export_AdditionalInformation")))
            End If
            If (Not (ds.Tables("Export_AdditionalInformation1")) Is Nothing) Then
                MyBase.Tables.Add(New Export_AdditionalInformation1DataTable(ds.Tables("Export_AdditionalInformation1")))
            End If
            If (Not (ds.Tables("Export_BusinessActivities")) Is Nothing) Then
                MyBase.Tables.Add(New Export_BusinessActivitiesDataTable(ds.Tables("Export_BusinessActivities")))
            End If
            If (Not (ds.Tables("Export_Committees")) Is Nothing) Then
                MyBase.Tables.Add(New Export_CommitteesDataTable(ds.Tables("Export_Committees")))
            End If
            If (Not (ds.Tables("Export_CompanyInformation1")) Is Nothing) Then
                MyBase.Tables.Add(New Export_CompanyInformation1DataTable(ds.Tables("Export_CompanyInformation1")))
            End If
            If (Not (ds.Tables("Export_CompanyInformation2")) Is Nothing) Then
                MyBase.Tables.Add(New Export_CompanyInformation2DataTable(ds.Tables("Export_CompanyInformation2")))
            End If
            If (Not (ds.Tables("Export_Councils")) Is Nothing) Then
                MyBase.Tables.Add(New Export_CouncilsDataTable(ds.Tables("Export_Councils")))
            End If
            If (Not (ds.Tables("Export_Events")) Is Nothing) Then
                MyBase.Tables.Add(New Export_EventsDataTable(ds.Tables("Export_Events")))
            End If
            If (Not (ds.Tables("Export_Events2")) Is Nothing) Then
                MyBase.Tables.Add(New Export_Events2DataTable(ds.Tables("Export_Events2")))
            End If
            If (Not (ds.Tables("Export_Events3")) Is Nothing) Then
                MyBase.Tables.Add(New Export_Events3DataTable(ds.Tables("Export_Events3")))
            End If
            If (Not (ds.Tables("Export_Messaging")) Is Nothing) Then
                MyBase.Tables.Add(New Export_MessagingDataTable(ds.Tables("Export_Messaging")))
            End If
            If (Not (ds.Tables("Export_BELBETOInformation1")) Is Nothing) Then
                MyBase.Tables.Add(New Export_BELBETOInformation1DataTable(ds.Tables("Export_BELBETOInformation1")))
            End If
            If (Not (ds.Tables("Export_BELBETOInformation2")) Is Nothing) Then
                MyBase.Tables.Add(New Export_BELBETOInformation2DataTable(ds.Tables("Export_BELBETOInformation2")))
            End If
            If (Not (ds.Tables("Export_Notes")) Is Nothing) Then
                MyBase.Tables.Add(New Export_NotesDataTable(ds.Tables("Export_Notes")))
            End If
            If (Not (ds.Tables("Export_Relationships")) Is Nothing) Then
                MyBase.Tables.Add(New Export_RelationshipsDataTable(ds.Tables("Export_Relationships")))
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_Accounting() As Export_AccountingDataTable
        Get
            Return Me.tableExport_Accounting
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_Accounting2() As Export_Accounting2DataTable
        Get
            Return Me.tableExport_Accounting2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_AdditionalInformation() As Export_AdditionalInformationDataTable
        Get
            Return Me.tableExport_AdditionalInformation
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_AdditionalInformation1() As Export_AdditionalInformation1DataTable
        Get
            Return Me.tableExport_AdditionalInformation1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_BusinessActivities() As Export_BusinessActivitiesDataTable
        Get
            Return Me.tableExport_BusinessActivities
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_Committees() As Export_CommitteesDataTable
        Get
            Return Me.tableExport_Committees
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_CompanyInformation1() As Export_CompanyInformation1DataTable
        Get
            Return Me.tableExport_CompanyInformation1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_CompanyInformation2() As Export_CompanyInformation2DataTable
        Get
            Return Me.tableExport_CompanyInformation2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_Councils() As Export_CouncilsDataTable
        Get
            Return Me.tableExport_Councils
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_Events() As Export_EventsDataTable
        Get
            Return Me.tableExport_Events
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_Events2() As Export_Events2DataTable
        Get
            Return Me.tableExport_Events2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_Events3() As Export_Events3DataTable
        Get
            Return Me.tableExport_Events3
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_Messaging() As Export_MessagingDataTable
        Get
            Return Me.tableExport_Messaging
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_BELBETOInformation1() As Export_BELBETOInformation1DataTable
        Get
            Return Me.tableExport_BELBETOInformation1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_BELBETOInformation2() As Export_BELBETOInformation2DataTable
        Get
            Return Me.tableExport_BELBETOInformation2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_Notes() As Export_NotesDataTable
        Get
            Return Me.tableExport_Notes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Export_Relationships() As Export_RelationshipsDataTable
        Get
            Return Me.tableExport_Relationships
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsBuilderFusion = CType(MyBase.Clone,dsBuilderFusion)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Export_Accounting")) Is Nothing) Then
                MyBase.Tables.Add(New Export_AccountingDataTable(ds.Tables("Export_Accounting")))
            End If
            If (Not (ds.Tables("Export_Accounting2")) Is Nothing) Then
                MyBase.Tables.Add(New Export_Accounting2DataTable(ds.Tables("Export_Accounting2")))
            End If
            If (Not (ds.Tables("Export_AdditionalInformation")) Is Nothing) Then
                MyBase.Tables.Add(New Export_AdditionalInformationDataTable(ds.Tables("Export_AdditionalInformation")))
            End If
            If (Not (ds.Tables("Export_AdditionalInformation1")) Is Nothing) Then
                MyBase.Tables.Add(New Export_AdditionalInformation1DataTable(ds.Tables("Export_AdditionalInformation1")))
            End If
            If (Not (ds.Tables("Export_BusinessActivities")) Is Nothing) Then
                MyBase.Tables.Add(New Export_BusinessActivitiesDataTable(ds.Tables("Export_BusinessActivities")))
            End If
            If (Not (ds.Tables("Export_Committees")) Is Nothing) Then
                MyBase.Tables.Add(New Export_CommitteesDataTable(ds.Tables("Export_Committees")))
            End If
            If (Not (ds.Tables("Export_CompanyInformation1")) Is Nothing) Then
                MyBase.Tables.Add(New Export_CompanyInformation1DataTable(ds.Tables("Export_CompanyInformation1")))
            End If
            If (Not (ds.Tables("Export_CompanyInformation2")) Is Nothing) Then
                MyBase.Tables.Add(New Export_CompanyInformation2DataTable(ds.Tables("Export_CompanyInformation2")))
            End If
            If (Not (ds.Tables("Export_Councils")) Is Nothing) Then
                MyBase.Tables.Add(New Export_CouncilsDataTable(ds.Tables("Export_Councils")))
            End If
            If (Not (ds.Tables("Export_Events")) Is Nothing) Then
                MyBase.Tables.Add(New Export_EventsDataTable(ds.Tables("Export_Events")))
            End If
            If (Not (ds.Tables("Export_Events2")) Is Nothing) Then
                MyBase.Tables.Add(New Export_Events2DataTable(ds.Tables("Export_Events2")))
            End If
            If (Not (ds.Tables("Export_Events3")) Is Nothing) Then
                MyBase.Tables.Add(New Export_Events3DataTable(ds.Tables("Export_Events3")))
            End If
            If (Not (ds.Tables("Export_Messaging")) Is Nothing) Then
                MyBase.Tables.Add(New Export_MessagingDataTable(ds.Tables("Export_Messaging")))
            End If
            If (Not (ds.Tables("Export_BELBETOInformation1")) Is Nothing) Then
                MyBase.Tables.Add(New Export_BELBETOInformation1DataTable(ds.Tables("Export_BELBETOInformation1")))
            End If
            If (Not (ds.Tables("Export_BELBETOInformation2")) Is Nothing) Then
                MyBase.Tables.Add(New Export_BELBETOInformation2DataTable(ds.Tables("Export_BELBETOInformation2")))
            End If
            If (Not (ds.Tables("Export_Notes")) Is Nothing) Then
                MyBase.Tables.Add(New Export_NotesDataTable(ds.Tables("Export_Notes")))
            End If
            If (Not (ds.Tables("Export_Relationships")) Is Nothing) Then
                MyBase.Tables.Add(New Export_RelationshipsDataTable(ds.Tables("Export_Relationships")))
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableExport_Accounting = CType(MyBase.Tables("Export_Accounting"),Export_AccountingDataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_Accounting) Is Nothing) Then
                Me.tableExport_Accounting.InitVars
            End If
        End If
        Me.tableExport_Accounting2 = CType(MyBase.Tables("Export_Accounting2"),Export_Accounting2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_Accounting2) Is Nothing) Then
                Me.tableExport_Accounting2.InitVars
            End If
        End If
        Me.tableExport_AdditionalInformation = CType(MyBase.Tables("Export_AdditionalInformation"),Export_AdditionalInformationDataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_AdditionalInformation) Is Nothing) Then
                Me.tableExport_AdditionalInformation.InitVars
            End If
        End If
        Me.tableExport_AdditionalInformation1 = CType(MyBase.Tables("Export_AdditionalInformation1"),Export_AdditionalInformation1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_AdditionalInformation1) Is Nothing) Then
                Me.tableExport_AdditionalInformation1.InitVars
            End If
        End If
        Me.tableExport_BusinessActivities = CType(MyBase.Tables("Export_BusinessActivities"),Export_BusinessActivitiesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_BusinessActivities) Is Nothing) Then
                Me.tableExport_BusinessActivities.InitVars
            End If
        End If
        Me.tableExport_Committees = CType(MyBase.Tables("Export_Committees"),Export_CommitteesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_Committees) Is Nothing) Then
                Me.tableExport_Committees.InitVars
            End If
        End If
        Me.tableExport_CompanyInformation1 = CType(MyBase.Tables("Export_CompanyInformation1"),Export_CompanyInformation1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_CompanyInformation1) Is Nothing) Then
                Me.tableExport_CompanyInformation1.InitVars
            End If
        End If
        Me.tableExport_CompanyInformation2 = CType(MyBase.Tables("Export_CompanyInformation2"),Export_CompanyInformation2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_CompanyInformation2) Is Nothing) Then
                Me.tableExport_CompanyInformation2.InitVars
            End If
        End If
        Me.tableExport_Councils = CType(MyBase.Tables("Export_Councils"),Export_CouncilsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_Councils) Is Nothing) Then
                Me.tableExport_Councils.InitVars
            End If
        End If
        Me.tableExport_Events = CType(MyBase.Tables("Export_Events"),Export_EventsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_Events) Is Nothing) Then
                Me.tableExport_Events.InitVars
            End If
        End If
        Me.tableExport_Events2 = CType(MyBase.Tables("Export_Events2"),Export_Events2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_Events2) Is Nothing) Then
                Me.tableExport_Events2.InitVars
            End If
        End If
        Me.tableExport_Events3 = CType(MyBase.Tables("Export_Events3"),Export_Events3DataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_Events3) Is Nothing) Then
                Me.tableExport_Events3.InitVars
            End If
        End If
        Me.tableExport_Messaging = CType(MyBase.Tables("Export_Messaging"),Export_MessagingDataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_Messaging) Is Nothing) Then
                Me.tableExport_Messaging.InitVars
            End If
        End If
        Me.tableExport_BELBETOInformation1 = CType(MyBase.Tables("Export_BELBETOInformation1"),Export_BELBETOInformation1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_BELBETOInformation1) Is Nothing) Then
                Me.tableExport_BELBETOInformation1.InitVars
            End If
        End If
        Me.tableExport_BELBETOInformation2 = CType(MyBase.Tables("Export_BELBETOInformation2"),Export_BELBETOInformation2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_BELBETOInformation2) Is Nothing) Then
                Me.tableExport_BELBETOInformation2.InitVars
            End If
        End If
        Me.tableExport_Notes = CType(MyBase.Tables("Export_Notes"),Export_NotesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_Notes) Is Nothing) Then
                Me.tableExport_Notes.InitVars
            End If
        End If
        Me.tableExport_Relationships = CType(MyBase.Tables("Export_Relationships"),Export_RelationshipsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableExport_Relationships) Is Nothing) Then
                Me.tableExport_Relationships.InitVars
            End If
        End If
    End Sub
End Class
