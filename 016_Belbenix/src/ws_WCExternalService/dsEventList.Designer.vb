Option Strict Off
Option Explicit On

Namespace ws_WCExternalService
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEventList"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1")>  _
Public Class dsEventList
    Inherits Global.System.Data.DataSet
    
    Private tableEventList As EventListDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
            If (Not (ds.Tables("EventList")) Is Nothing) Then
                MyBase.Tables.Add(New EventListDataTable(ds.Tables("EventList")))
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EventList() As EventListDataTable
        Get
            Return Me.tableEventList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsEventList = CType(MyBase.Clone,dsEventList)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("EventList")) Is Nothing) Then
                MyBase.Tables.Add(New EventListDataTable(ds.Tables("EventList")))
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableEventList = CType(MyBase.Tables("EventList"),EventListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEventList) Is Nothing) Then
                Me.tableEventList.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsEventList"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsEventList.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableEventList = New EventListDataTable()
        MyBase.Tables.Add(Me.tableEventList)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeEventList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsEventList = CType(New dsEventList(),dsEventList)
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub EventListRowChangeEventHandler(ByVal sender As Object, ByVal e As EventListRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class EventListDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnEventList_EventId As Global.System.Data.DataColumn
        
        Private columnEventList_EventTime As Global.System.Data.DataColumn
        
        Private columnEventList_EndTime As Global.System.Data.DataColumn
        
        Private columnEventList_EventDate As Global.System.Data.DataColumn
        
        Private columnEventList_EventEndDate As Global.System.Data.DataColumn
        
        Private columnEventList_EventType As Global.System.Data.DataColumn
        
        Private columnEventList_Descr As Global.System.Data.DataColumn
        
        Private columnEventList_DateCreated As Global.System.Data.DataColumn
        
        Private columnEventList_DateChanged As Global.System.Data.DataColumn
        
        Private columnEventList_Location As Global.System.Data.DataColumn
        
        Private columnEventList_Phone As Global.System.Data.DataColumn
        
        Private columnEventList_Email As Global.System.Data.DataColumn
        
        Private columnEventList_RelatedWebsite As Global.System.Data.DataColumn
        
        Private columnEventList_EventName As Global.System.Data.DataColumn
        
        Private columnEventList_MaxAttendees As Global.System.Data.DataColumn
        
        Private columnEventList_Address1 As Global.System.Data.DataColumn
        
        Private columnEventList_Address2 As Global.System.Data.DataColumn
        
        Private columnEventList_City As Global.System.Data.DataColumn
        
        Private columnEventList_State As Global.System.Data.DataColumn
        
        Private columnEventList_Zip As Global.System.Data.DataColumn
        
        Private columnEventList_ZipExt As Global.System.Data.DataColumn
        
        Private columnEventList_OrgEvent As Global.System.Data.DataColumn
        
        Private columnEventList_IsPublic As Global.System.Data.DataColumn
        
        Private columnEventList_MembersOnly As Global.System.Data.DataColumn
        
        Private columnEventList_Internal As Global.System.Data.DataColumn
        
        Private columnEventList_ProfileID As Global.System.Data.DataColumn
        
        Private columnEventList_Closed As Global.System.Data.DataColumn
        
        Private columnEventList_AssignedTo As Global.System.Data.DataColumn
        
        Private columnEventList_DisableRegistration As Global.System.Data.DataColumn
        
        Private columnEventList_SendQuestionsToEmail As Global.System.Data.DataColumn
        
        Private columnEventList_SpecialRegistrationURL As Global.System.Data.DataColumn
        
        Private columnEventList_ProjectID As Global.System.Data.DataColumn
        
        Private columnEventList_FreeEvent As Global.System.Data.DataColumn
        
        Private columnEventList_AcceptAmex As Global.System.Data.DataColumn
        
        Private columnEventList_AcceptMasterCard As Global.System.Data.DataColumn
        
        Private columnEventList_AcceptVisa As Global.System.Data.DataColumn
        
        Private columnEventList_AcceptDiscover As Global.System.Data.DataColumn
        
        Private columnEventList_AcceptBillSignUp As Global.System.Data.DataColumn
        
        Private columnEventList_AcceptPayAtDoor As Global.System.Data.DataColumn
        
        Private columnEventList_MapLink As Global.System.Data.DataColumn
        
        Private columnEventList_WeatherLink As Global.System.Data.DataColumn
        
        Private columnEventList_EntityID As Global.System.Data.DataColumn
        
        Private columnEventTypes_EventType As Global.System.Data.DataColumn
        
        Private columnEventTypes_Descr As Global.System.Data.DataColumn
        
        Private columnEventTypes_DateCreated As Global.System.Data.DataColumn
        
        Private columnEventTypes_DateChanged As Global.System.Data.DataColumn
        
        Private columnEventTypes_IsPublic As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "EventList"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_EventIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_EventId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_EventTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_EventTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_EndTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_EndTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_EventDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_EventDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_EventEndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_EventEndDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_EventTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_EventType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Descr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_DateCreated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_DateChanged
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Location
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_PhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Phone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Email
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_RelatedWebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_RelatedWebsite
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_EventNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_EventName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_MaxAttendeesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_MaxAttendees
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Address1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Address2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_City
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_State
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_ZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Zip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_ZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_ZipExt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_OrgEventColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_OrgEvent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_IsPublicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_IsPublic
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_MembersOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_MembersOnly
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_InternalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Internal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_ProfileID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_ClosedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Closed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_AssignedToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_AssignedTo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_DisableRegistrationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_DisableRegistration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_SendQuestionsToEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_SendQuestionsToEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_SpecialRegistrationURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_SpecialRegistrationURL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_ProjectIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_ProjectID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_FreeEventColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_FreeEvent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_AcceptAmexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_AcceptAmex
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_AcceptMasterCardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_AcceptMasterCard
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_AcceptVisaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_AcceptVisa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_AcceptDiscoverColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_AcceptDiscover
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_AcceptBillSignUpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_AcceptBillSignUp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_AcceptPayAtDoorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_AcceptPayAtDoor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_MapLinkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_MapLink
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_WeatherLinkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_WeatherLink
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventList_EntityIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_EntityID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventTypes_EventTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventTypes_EventType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventTypes_DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventTypes_Descr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventTypes_DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventTypes_DateCreated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventTypes_DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventTypes_DateChanged
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventTypes_IsPublicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventTypes_IsPublic
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As EventListRow
            Get
                Return CType(Me.Rows(index),EventListRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event EventListRowChanging As EventListRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event EventListRowChanged As EventListRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event EventListRowDeleting As EventListRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event EventListRowDeleted As EventListRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddEventListRow(ByVal row As EventListRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddEventListRow( _
                    ByVal EventList_EventId As Integer,  _
                    ByVal EventList_EventTime As String,  _
                    ByVal EventList_EndTime As String,  _
                    ByVal EventList_EventDate As Date,  _
                    ByVal EventList_EventEndDate As Date,  _
                    ByVal EventList_EventType As String,  _
                    ByVal EventList_Descr As String,  _
                    ByVal EventList_DateCreated As Date,  _
                    ByVal EventList_DateChanged As Date,  _
                    ByVal EventList_Location As String,  _
                    ByVal EventList_Phone As String,  _
                    ByVal EventList_Email As String,  _
                    ByVal EventList_RelatedWebsite As String,  _
                    ByVal EventList_EventName As String,  _
                    ByVal EventList_MaxAttendees As Integer,  _
                    ByVal EventList_Address1 As String,  _
                    ByVal EventList_Address2 As String,  _
                    ByVal EventList_City As String,  _
                    ByVal EventList_State As String,  _
                    ByVal EventList_Zip As String,  _
                    ByVal EventList_ZipExt As String,  _
                    ByVal EventList_OrgEvent As Boolean,  _
                    ByVal EventList_IsPublic As Boolean,  _
                    ByVal EventList_MembersOnly As Boolean,  _
                    ByVal EventList_Internal As Boolean,  _
                    ByVal EventList_ProfileID As Integer,  _
                    ByVal EventList_Closed As Boolean,  _
                    ByVal EventList_AssignedTo As Integer,  _
                    ByVal EventList_DisableRegistration As Boolean,  _
                    ByVal EventList_SendQuestionsToEmail As String,  _
                    ByVal EventList_SpecialRegistrationURL As String,  _
                    ByVal EventList_ProjectID As Integer,  _
                    ByVal EventList_FreeEvent As Boolean,  _
                    ByVal EventList_AcceptAmex As Boolean,  _
                    ByVal EventList_AcceptMasterCard As Boolean,  _
                    ByVal EventList_AcceptVisa As Boolean,  _
                    ByVal EventList_AcceptDiscover As Boolean,  _
                    ByVal EventList_AcceptBillSignUp As Boolean,  _
                    ByVal EventList_AcceptPayAtDoor As Boolean,  _
                    ByVal EventList_MapLink As String,  _
                    ByVal EventList_WeatherLink As String,  _
                    ByVal EventList_EntityID As Integer,  _
                    ByVal EventTypes_EventType As String,  _
                    ByVal EventTypes_Descr As String,  _
                    ByVal EventTypes_DateCreated As Date,  _
                    ByVal EventTypes_DateChanged As Date,  _
                    ByVal EventTypes_IsPublic As Boolean) As EventListRow
            Dim rowEventListRow As EventListRow = CType(Me.NewRow,EventListRow)
            Dim columnValuesArray() As Object = New Object() {EventList_EventId, EventList_EventTime, EventList_EndTime, EventList_EventDate, EventList_EventEndDate, EventList_EventType, EventList_Descr, EventList_DateCreated, EventList_DateChanged, EventList_Location, EventList_Phone, EventList_Email, EventList_RelatedWebsite, EventList_EventName, EventList_MaxAttendees, EventList_Address1, EventList_Address2, EventList_City, EventList_State, EventList_Zip, EventList_ZipExt, EventList_OrgEvent, EventList_IsPublic, EventList_MembersOnly, EventList_Internal, EventList_ProfileID, EventList_Closed, EventList_AssignedTo, EventList_DisableRegistration, EventList_SendQuestionsToEmail, EventList_SpecialRegistrationURL, EventList_ProjectID, EventList_FreeEvent, EventList_AcceptAmex, EventList_AcceptMasterCard, EventList_AcceptVisa, EventList_AcceptDiscover, EventList_AcceptBillSignUp, EventList_AcceptPayAtDoor, EventList_MapLink, EventList_WeatherLink, EventList_EntityID, EventTypes_EventType, EventTypes_Descr, EventTypes_DateCreated, EventTypes_DateChanged, EventTypes_IsPublic}
            rowEventListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEventListRow)
            Return rowEventListRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByEventList_EventId(ByVal EventList_EventId As Integer) As EventListRow
            Return CType(Me.Rows.Find(New Object() {EventList_EventId}),EventListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EventListDataTable = CType(MyBase.Clone,EventListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EventListDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnEventList_EventId = MyBase.Columns("EventList_EventId")
            Me.columnEventList_EventTime = MyBase.Columns("EventList_EventTime")
            Me.columnEventList_EndTime = MyBase.Columns("EventList_EndTime")
            Me.columnEventList_EventDate = MyBase.Columns("EventList_EventDate")
            Me.columnEventList_EventEndDate = MyBase.Columns("EventList_EventEndDate")
            Me.columnEventList_EventType = MyBase.Columns("EventList_EventType")
            Me.columnEventList_Descr = MyBase.Columns("EventList_Descr")
            Me.columnEventList_DateCreated = MyBase.Columns("EventList_DateCreated")
            Me.columnEventList_DateChanged = MyBase.Columns("EventList_DateChanged")
            Me.columnEventList_Location = MyBase.Columns("EventList_Location")
            Me.columnEventList_Phone = MyBase.Columns("EventList_Phone")
            Me.columnEventList_Email = MyBase.Columns("EventList_Email")
            Me.columnEventList_RelatedWebsite = MyBase.Columns("EventList_RelatedWebsite")
            Me.columnEventList_EventName = MyBase.Columns("EventList_EventName")
            Me.columnEventList_MaxAttendees = MyBase.Columns("EventList_MaxAttendees")
            Me.columnEventList_Address1 = MyBase.Columns("EventList_Address1")
            Me.columnEventList_Address2 = MyBase.Columns("EventList_Address2")
            Me.columnEventList_City = MyBase.Columns("EventList_City")
            Me.columnEventList_State = MyBase.Columns("EventList_State")
            Me.columnEventList_Zip = MyBase.Columns("EventList_Zip")
            Me.columnEventList_ZipExt = MyBase.Columns("EventList_ZipExt")
            Me.columnEventList_OrgEvent = MyBase.Columns("EventList_OrgEvent")
            Me.columnEventList_IsPublic = MyBase.Columns("EventList_IsPublic")
            Me.columnEventList_MembersOnly = MyBase.Columns("EventList_MembersOnly")
            Me.columnEventList_Internal = MyBase.Columns("EventList_Internal")
            Me.columnEventList_ProfileID = MyBase.Columns("EventList_ProfileID")
            Me.columnEventList_Closed = MyBase.Columns("EventList_Closed")
            Me.columnEventList_AssignedTo = MyBase.Columns("EventList_AssignedTo")
            Me.columnEventList_DisableRegistration = MyBase.Columns("EventList_DisableRegistration")
            Me.columnEventList_SendQuestionsToEmail = MyBase.Columns("EventList_SendQuestionsToEmail")
            Me.columnEventList_SpecialRegistrationURL = MyBase.Columns("EventList_SpecialRegistrationURL")
            Me.columnEventList_ProjectID = MyBase.Columns("EventList_ProjectID")
            Me.columnEventList_FreeEvent = MyBase.Columns("EventList_FreeEvent")
            Me.columnEventList_AcceptAmex = MyBase.Columns("EventList_AcceptAmex")
            Me.columnEventList_AcceptMasterCard = MyBase.Columns("EventList_AcceptMasterCard")
            Me.columnEventList_AcceptVisa = MyBase.Columns("EventList_AcceptVisa")
            Me.columnEventList_AcceptDiscover = MyBase.Columns("EventList_AcceptDiscover")
            Me.columnEventList_AcceptBillSignUp = MyBase.Columns("EventList_AcceptBillSignUp")
            Me.columnEventList_AcceptPayAtDoor = MyBase.Columns("EventList_AcceptPayAtDoor")
            Me.columnEventList_MapLink = MyBase.Columns("EventList_MapLink")
            Me.columnEventList_WeatherLink = MyBase.Columns("EventList_WeatherLink")
            Me.columnEventList_EntityID = MyBase.Columns("EventList_EntityID")
            Me.columnEventTypes_EventType = MyBase.Columns("EventTypes_EventType")
            Me.columnEventTypes_Descr = MyBase.Columns("EventTypes_Descr")
            Me.columnEventTypes_DateCreated = MyBase.Columns("EventTypes_DateCreated")
            Me.columnEventTypes_DateChanged = MyBase.Columns("EventTypes_DateChanged")
            Me.columnEventTypes_IsPublic = MyBase.Columns("EventTypes_IsPublic")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnEventList_EventId = New Global.System.Data.DataColumn("EventList_EventId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventId)
            Me.columnEventList_EventTime = New Global.System.Data.DataColumn("EventList_EventTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventTime)
            Me.columnEventList_EndTime = New Global.System.Data.DataColumn("EventList_EndTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EndTime)
            Me.columnEventList_EventDate = New Global.System.Data.DataColumn("EventList_EventDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventDate)
            Me.columnEventList_EventEndDate = New Global.System.Data.DataColumn("EventList_EventEndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventEndDate)
            Me.columnEventList_EventType = New Global.System.Data.DataColumn("EventList_EventType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventType)
            Me.columnEventList_Descr = New Global.System.Data.DataColumn("EventList_Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Descr)
            Me.columnEventList_DateCreated = New Global.System.Data.DataColumn("EventList_DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_DateCreated)
            Me.columnEventList_DateChanged = New Global.System.Data.DataColumn("EventList_DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_DateChanged)
            Me.columnEventList_Location = New Global.System.Data.DataColumn("EventList_Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Location)
            Me.columnEventList_Phone = New Global.System.Data.DataColumn("EventList_Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Phone)
            Me.columnEventList_Email = New Global.System.Data.DataColumn("EventList_Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Email)
            Me.columnEventList_RelatedWebsite = New Global.System.Data.DataColumn("EventList_RelatedWebsite", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_RelatedWebsite)
            Me.columnEventList_EventName = New Global.System.Data.DataColumn("EventList_EventName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventName)
            Me.columnEventList_MaxAttendees = New Global.System.Data.DataColumn("EventList_MaxAttendees", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_MaxAttendees)
            Me.columnEventList_Address1 = New Global.System.Data.DataColumn("EventList_Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Address1)
            Me.columnEventList_Address2 = New Global.System.Data.DataColumn("EventList_Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Address2)
            Me.columnEventList_City = New Global.System.Data.DataColumn("EventList_City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_City)
            Me.columnEventList_State = New Global.System.Data.DataColumn("EventList_State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_State)
            Me.columnEventList_Zip = New Global.System.Data.DataColumn("EventList_Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Zip)
            Me.columnEventList_ZipExt = New Global.System.Data.DataColumn("EventList_ZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_ZipExt)
            Me.columnEventList_OrgEvent = New Global.System.Data.DataColumn("EventList_OrgEvent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_OrgEvent)
            Me.columnEventList_IsPublic = New Global.System.Data.DataColumn("EventList_IsPublic", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_IsPublic)
            Me.columnEventList_MembersOnly = New Global.System.Data.DataColumn("EventList_MembersOnly", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_MembersOnly)
            Me.columnEventList_Internal = New Global.System.Data.DataColumn("EventList_Internal", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Internal)
            Me.columnEventList_ProfileID = New Global.System.Data.DataColumn("EventList_ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_ProfileID)
            Me.columnEventList_Closed = New Global.System.Data.DataColumn("EventList_Closed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Closed)
            Me.columnEventList_AssignedTo = New Global.System.Data.DataColumn("EventList_AssignedTo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AssignedTo)
            Me.columnEventList_DisableRegistration = New Global.System.Data.DataColumn("EventList_DisableRegistration", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_DisableRegistration)
            Me.columnEventList_SendQuestionsToEmail = New Global.System.Data.DataColumn("EventList_SendQuestionsToEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_SendQuestionsToEmail)
            Me.columnEventList_SpecialRegistrationURL = New Global.System.Data.DataColumn("EventList_SpecialRegistrationURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_SpecialRegistrationURL)
            Me.columnEventList_ProjectID = New Global.System.Data.DataColumn("EventList_ProjectID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_ProjectID)
            Me.columnEventList_FreeEvent = New Global.System.Data.DataColumn("EventList_FreeEvent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_FreeEvent)
            Me.columnEventList_AcceptAmex = New Global.System.Data.DataColumn("EventList_AcceptAmex", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptAmex)
            Me.columnEventList_AcceptMasterCard = New Global.System.Data.DataColumn("EventList_AcceptMasterCard", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptMasterCard)
            Me.columnEventList_AcceptVisa = New Global.System.Data.DataColumn("EventList_AcceptVisa", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptVisa)
            Me.columnEventList_AcceptDiscover = New Global.System.Data.DataColumn("EventList_AcceptDiscover", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptDiscover)
            Me.columnEventList_AcceptBillSignUp = New Global.System.Data.DataColumn("EventList_AcceptBillSignUp", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptBillSignUp)
            Me.columnEventList_AcceptPayAtDoor = New Global.System.Data.DataColumn("EventList_AcceptPayAtDoor", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptPayAtDoor)
            Me.columnEventList_MapLink = New Global.System.Data.DataColumn("EventList_MapLink", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_MapLink)
            Me.columnEventList_WeatherLink = New Global.System.Data.DataColumn("EventList_WeatherLink", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_WeatherLink)
            Me.columnEventList_EntityID = New Global.System.Data.DataColumn("EventList_EntityID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EntityID)
            Me.columnEventTypes_EventType = New Global.System.Data.DataColumn("EventTypes_EventType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventTypes_EventType)
            Me.columnEventTypes_Descr = New Global.System.Data.DataColumn("EventTypes_Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventTypes_Descr)
            Me.columnEventTypes_DateCreated = New Global.System.Data.DataColumn("EventTypes_DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventTypes_DateCreated)
            Me.columnEventTypes_DateChanged = New Global.System.Data.DataColumn("EventTypes_DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventTypes_DateChanged)
            Me.columnEventTypes_IsPublic = New Global.System.Data.DataColumn("EventTypes_IsPublic", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventTypes_IsPublic)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnEventList_EventId}, true))
            Me.columnEventList_EventId.AllowDBNull = false
            Me.columnEventList_EventId.Unique = true
            Me.columnEventList_EventTime.MaxLength = 50
            Me.columnEventList_EndTime.MaxLength = 50
            Me.columnEventList_EventType.MaxLength = 100
            Me.columnEventList_Descr.MaxLength = 2147483647
            Me.columnEventList_Location.MaxLength = 1073741823
            Me.columnEventList_Phone.MaxLength = 50
            Me.columnEventList_Email.MaxLength = 254
            Me.columnEventList_RelatedWebsite.MaxLength = 254
            Me.columnEventList_EventName.MaxLength = 254
            Me.columnEventList_Address1.MaxLength = 150
            Me.columnEventList_Address2.MaxLength = 150
            Me.columnEventList_City.MaxLength = 50
            Me.columnEventList_State.MaxLength = 50
            Me.columnEventList_Zip.MaxLength = 50
            Me.columnEventList_ZipExt.MaxLength = 10
            Me.columnEventList_SendQuestionsToEmail.MaxLength = 150
            Me.columnEventList_SpecialRegistrationURL.MaxLength = 1073741823
            Me.columnEventList_MapLink.MaxLength = 1073741823
            Me.columnEventList_WeatherLink.MaxLength = 1073741823
            Me.columnEventTypes_EventType.ReadOnly = true
            Me.columnEventTypes_EventType.MaxLength = 50
            Me.columnEventTypes_Descr.ReadOnly = true
            Me.columnEventTypes_Descr.MaxLength = 254
            Me.columnEventTypes_DateCreated.ReadOnly = true
            Me.columnEventTypes_DateChanged.ReadOnly = true
            Me.columnEventTypes_IsPublic.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewEventListRow() As EventListRow
            Return CType(Me.NewRow,EventListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EventListRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EventListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent EventListRowChanged(Me, New EventListRowChangeEvent(CType(e.Row,EventListRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent EventListRowChanging(Me, New EventListRowChangeEvent(CType(e.Row,EventListRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent EventListRowDeleted(Me, New EventListRowChangeEvent(CType(e.Row,EventListRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent EventListRowDeleting(Me, New EventListRowChangeEvent(CType(e.Row,EventListRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveEventListRow(ByVal row As EventListRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEventList = New dsEventList()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "EventListDataTable"
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class EventListRow
        Inherits Global.System.Data.DataRow
        
        Private tableEventList As EventListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEventList = CType(Me.Table,EventListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_EventId() As Integer
            Get
                Return CType(Me(Me.tableEventList.EventList_EventIdColumn),Integer)
            End Get
            Set
                Me(Me.tableEventList.EventList_EventIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_EventTime() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_EventTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventTime' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_EventTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_EndTime() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_EndTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EndTime' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_EndTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_EventDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_EventDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventDate' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_EventDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_EventEndDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_EventEndDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventEndDate' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_EventEndDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_EventType() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_EventTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventType' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_EventTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_Descr() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_DescrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Descr' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_DescrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_DateCreated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_DateCreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_DateCreated' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_DateCreatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_DateChanged() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_DateChangedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_DateChanged' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_DateChangedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_Location() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_LocationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Location' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_LocationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_Phone() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_PhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Phone' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_PhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_Email() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Email' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_RelatedWebsite() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_RelatedWebsiteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_RelatedWebsite' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_RelatedWebsiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_EventName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_EventNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventName' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_EventNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_MaxAttendees() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_MaxAttendeesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_MaxAttendees' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_MaxAttendeesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_Address1() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_Address1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Address1' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_Address1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_Address2() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_Address2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Address2' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_Address2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_City() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_CityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_City' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_State() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_StateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_State' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_StateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_Zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_ZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Zip' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_ZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_ZipExt() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_ZipExtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_ZipExt' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_ZipExtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_OrgEvent() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_OrgEventColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_OrgEvent' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_OrgEventColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_IsPublic() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_IsPublicColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_IsPublic' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_IsPublicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_MembersOnly() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_MembersOnlyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_MembersOnly' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_MembersOnlyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_Internal() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_InternalColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Internal' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_InternalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_ProfileID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_ProfileIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_ProfileID' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_ProfileIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_Closed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_ClosedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Closed' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_ClosedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_AssignedTo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_AssignedToColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AssignedTo' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_AssignedToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_DisableRegistration() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_DisableRegistrationColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_DisableRegistration' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_DisableRegistrationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_SendQuestionsToEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_SendQuestionsToEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_SendQuestionsToEmail' in table 'EventList' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_SendQuestionsToEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_SpecialRegistrationURL() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_SpecialRegistrationURLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_SpecialRegistrationURL' in table 'EventList' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_SpecialRegistrationURLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_ProjectID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_ProjectIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_ProjectID' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_ProjectIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_FreeEvent() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_FreeEventColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_FreeEvent' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_FreeEventColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_AcceptAmex() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_AcceptAmexColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptAmex' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_AcceptAmexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_AcceptMasterCard() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_AcceptMasterCardColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptMasterCard' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_AcceptMasterCardColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_AcceptVisa() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_AcceptVisaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptVisa' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_AcceptVisaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_AcceptDiscover() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_AcceptDiscoverColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptDiscover' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_AcceptDiscoverColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_AcceptBillSignUp() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_AcceptBillSignUpColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptBillSignUp' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_AcceptBillSignUpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_AcceptPayAtDoor() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_AcceptPayAtDoorColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_AcceptPayAtDoor' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_AcceptPayAtDoorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_MapLink() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_MapLinkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_MapLink' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_MapLinkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_WeatherLink() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_WeatherLinkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_WeatherLink' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_WeatherLinkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventList_EntityID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventList_EntityIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EntityID' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventList_EntityIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventTypes_EventType() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventTypes_EventTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventTypes_EventType' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventTypes_EventTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventTypes_Descr() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventTypes_DescrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventTypes_Descr' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventTypes_DescrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventTypes_DateCreated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventTypes_DateCreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventTypes_DateCreated' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventTypes_DateCreatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventTypes_DateChanged() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventTypes_DateChangedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventTypes_DateChanged' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventTypes_DateChangedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventTypes_IsPublic() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventList.EventTypes_IsPublicColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventTypes_IsPublic' in table 'EventList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventList.EventTypes_IsPublicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_EventTimeNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_EventTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_EventTimeNull()
            Me(Me.tableEventList.EventList_EventTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_EndTimeNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_EndTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_EndTimeNull()
            Me(Me.tableEventList.EventList_EndTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_EventDateNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_EventDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_EventDateNull()
            Me(Me.tableEventList.EventList_EventDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_EventEndDateNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_EventEndDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_EventEndDateNull()
            Me(Me.tableEventList.EventList_EventEndDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_EventTypeNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_EventTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_EventTypeNull()
            Me(Me.tableEventList.EventList_EventTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_DescrNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_DescrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_DescrNull()
            Me(Me.tableEventList.EventList_DescrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_DateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_DateCreatedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_DateCreatedNull()
            Me(Me.tableEventList.EventList_DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_DateChangedNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_DateChangedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_DateChangedNull()
            Me(Me.tableEventList.EventList_DateChangedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_LocationNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_LocationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_LocationNull()
            Me(Me.tableEventList.EventList_LocationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_PhoneNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_PhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_PhoneNull()
            Me(Me.tableEventList.EventList_PhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_EmailNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_EmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_EmailNull()
            Me(Me.tableEventList.EventList_EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_RelatedWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_RelatedWebsiteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_RelatedWebsiteNull()
            Me(Me.tableEventList.EventList_RelatedWebsiteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_EventNameNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_EventNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_EventNameNull()
            Me(Me.tableEventList.EventList_EventNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_MaxAttendeesNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_MaxAttendeesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_MaxAttendeesNull()
            Me(Me.tableEventList.EventList_MaxAttendeesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_Address1Null() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_Address1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_Address1Null()
            Me(Me.tableEventList.EventList_Address1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_Address2Null() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_Address2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_Address2Null()
            Me(Me.tableEventList.EventList_Address2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_CityNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_CityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_CityNull()
            Me(Me.tableEventList.EventList_CityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_StateNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_StateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_StateNull()
            Me(Me.tableEventList.EventList_StateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_ZipNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_ZipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_ZipNull()
            Me(Me.tableEventList.EventList_ZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_ZipExtNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_ZipExtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_ZipExtNull()
            Me(Me.tableEventList.EventList_ZipExtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_OrgEventNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_OrgEventColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_OrgEventNull()
            Me(Me.tableEventList.EventList_OrgEventColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_IsPublicNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_IsPublicColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_IsPublicNull()
            Me(Me.tableEventList.EventList_IsPublicColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_MembersOnlyNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_MembersOnlyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_MembersOnlyNull()
            Me(Me.tableEventList.EventList_MembersOnlyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_InternalNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_InternalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_InternalNull()
            Me(Me.tableEventList.EventList_InternalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_ProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_ProfileIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_ProfileIDNull()
            Me(Me.tableEventList.EventList_ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_ClosedNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_ClosedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_ClosedNull()
            Me(Me.tableEventList.EventList_ClosedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_AssignedToNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_AssignedToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_AssignedToNull()
            Me(Me.tableEventList.EventList_AssignedToColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_DisableRegistrationNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_DisableRegistrationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_DisableRegistrationNull()
            Me(Me.tableEventList.EventList_DisableRegistrationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_SendQuestionsToEmailNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_SendQuestionsToEmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_SendQuestionsToEmailNull()
            Me(Me.tableEventList.EventList_SendQuestionsToEmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_SpecialRegistrationURLNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_SpecialRegistrationURLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_SpecialRegistrationURLNull()
            Me(Me.tableEventList.EventList_SpecialRegistrationURLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_ProjectIDNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_ProjectIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_ProjectIDNull()
            Me(Me.tableEventList.EventList_ProjectIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_FreeEventNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_FreeEventColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_FreeEventNull()
            Me(Me.tableEventList.EventList_FreeEventColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_AcceptAmexNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_AcceptAmexColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_AcceptAmexNull()
            Me(Me.tableEventList.EventList_AcceptAmexColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_AcceptMasterCardNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_AcceptMasterCardColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_AcceptMasterCardNull()
            Me(Me.tableEventList.EventList_AcceptMasterCardColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_AcceptVisaNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_AcceptVisaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_AcceptVisaNull()
            Me(Me.tableEventList.EventList_AcceptVisaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_AcceptDiscoverNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_AcceptDiscoverColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_AcceptDiscoverNull()
            Me(Me.tableEventList.EventList_AcceptDiscoverColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_AcceptBillSignUpNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_AcceptBillSignUpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_AcceptBillSignUpNull()
            Me(Me.tableEventList.EventList_AcceptBillSignUpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_AcceptPayAtDoorNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_AcceptPayAtDoorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_AcceptPayAtDoorNull()
            Me(Me.tableEventList.EventList_AcceptPayAtDoorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_MapLinkNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_MapLinkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_MapLinkNull()
            Me(Me.tableEventList.EventList_MapLinkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_WeatherLinkNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_WeatherLinkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_WeatherLinkNull()
            Me(Me.tableEventList.EventList_WeatherLinkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventList_EntityIDNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventList_EntityIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventList_EntityIDNull()
            Me(Me.tableEventList.EventList_EntityIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventTypes_EventTypeNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventTypes_EventTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventTypes_EventTypeNull()
            Me(Me.tableEventList.EventTypes_EventTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventTypes_DescrNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventTypes_DescrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventTypes_DescrNull()
            Me(Me.tableEventList.EventTypes_DescrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventTypes_DateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventTypes_DateCreatedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventTypes_DateCreatedNull()
            Me(Me.tableEventList.EventTypes_DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventTypes_DateChangedNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventTypes_DateChangedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventTypes_DateChangedNull()
            Me(Me.tableEventList.EventTypes_DateChangedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventTypes_IsPublicNull() As Boolean
            Return Me.IsNull(Me.tableEventList.EventTypes_IsPublicColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventTypes_IsPublicNull()
            Me(Me.tableEventList.EventTypes_IsPublicColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class EventListRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As EventListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As EventListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As EventListRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace
