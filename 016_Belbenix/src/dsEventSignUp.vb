' Defines a typed ADO.NET DataSet that holds one table of event sign-up records, with nested typed
' table, row and row-change-argument classes. The dataset creates the table in InitClass and
' caches it in a field. The table in turn caches its 49 DataColumn objects. The InitVars methods
' re-read both caches by name whenever the collections may hold new objects, as after
' deserialization, Clone, an XML read or a table removal. Row properties read and write cells
' through those cached columns, and paired IsXNull and SetXNull methods test and store DBNull.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(True),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEventSignUp"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsEventSignUp
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached reference to the EventSignUps table in Tables. InitClass sets it and InitVars
    ''' re-reads it by name. It becomes Nothing once that table is removed, and the EventSignUps
    ''' property then returns Nothing as is.
    ''' </summary>
    Private tableEventSignUps As EventSignUpsDataTable
    
    ''' <summary>
    ''' Backs the overridden SchemaSerializationMode. It starts at IncludeSchema, and InitClass sets
    ''' the same value again. The field lives in this class rather than the base, so Clone has to
    ''' copy it explicitly.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds an empty dataset with its one table. BeginInit and EndInit bracket InitClass so the
    ''' schema is built as one initialization batch. The collection-change handler is attached only
    ''' after InitClass, so the table's own Add is not seen; from then on, removing a table or
    ''' relation makes SchemaChanged refresh the cached table field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' One handler serves both the Tables and the Relations collections. It reacts only to
        ' Remove actions, so later additions leave tableEventSignUps unchanged until InitVars runs
        ' by some other route.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Deserialization constructor for both binary and XML payloads. A binary payload only needs
    ''' the cached field rebound. An XML payload carries a schema string, which is rebuilt here
    ''' before GetSerializationData loads the row data; the schema-change handlers are attached only
    ''' after both steps.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' False tells the base constructor not to build the schema from the serialized XML itself.
        ' The code below does that instead, so the table comes back as an EventSignUpsDataTable
        ' rather than a plain DataTable.
        MyBase.New(info, context, false)
        ' For a binary payload the base constructor has already restored the contents. This branch
        ' therefore only rebinds the cached table and hooks the handlers, then returns before the
        ' XML path.
        If (Me.IsBinarySerialized(info, context) = true) Then
            ' False rebinds tableEventSignUps without calling the table's own InitVars, because a
            ' table revived through its serialization constructor binds its columns there.
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The schema arrives as an XML Schema string stored under the key XmlSchema.
        ' SerializationInfo.GetValue throws SerializationException if that key is absent.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' IncludeSchema means the string describes the full structure. It is parsed into a scratch
        ' DataSet and grafted onto this instance; in the other mode the string is read straight
        ' into this dataset.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' If the serialized schema has no EventSignUps table, no typed table is added here.
            ' The InitVars call at the end of the branch then leaves tableEventSignUps as Nothing.
            If (Not (ds.Tables("EventSignUps")) Is Nothing) Then
                ' The Friend constructor copies only table-level settings. The columns arrive
                ' through the Merge below, which matches the scratch table to this one by name.
                MyBase.Tables.Add(New EventSignUpsDataTable(ds.Tables("EventSignUps")))
            End If
            ' These six dataset settings are taken from the stream rather than from InitClass, so
            ' a deserialized instance keeps the values it was serialized with.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' preserveChanges False together with MissingSchemaAction.Add lets the merge add the
            ' scratch table's columns and constraints to the typed table of the same name, which
            ' starts without columns.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Rebinds tableEventSignUps and, through the table's InitVars, all column fields to
            ' the columns the merge just created. Any column the schema lacked is left as Nothing.
            Me.InitVars
        Else
            ' Path for ExcludeSchema. There is no scratch dataset and no typed-table substitution;
            ' the schema text is applied to this instance directly.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is read only after the schema exists, because the data is matched to tables and
        ' columns by name.
        Me.GetSerializationData(info, context)
        ' The handlers go on last, as in the parameterless constructor, so the rebuilding above
        ' runs without them.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Typed access to the single table. It returns the cached field, so it is Nothing when the
    ''' table has been removed or a deserialized schema lacked it. Browsable False hides it from
    ''' property grids, and Content visibility lets the designer persist the table's contents.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EventSignUps() As EventSignUpsDataTable
        Get
            Return Me.tableEventSignUps
        End Get
    End Property
    
    ''' <summary>
    ''' Override that keeps the mode in _schemaSerializationMode. IncludeSchema writes the schema
    ''' together with the data when serializing. The deserialization constructor reads the mode back
    ''' from the payload to choose its branch.
    ''' </summary>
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
    
    ''' <summary>
    ''' Shadows the base Tables only to change its designer attributes; it returns the same
    ''' collection, so both names see the same tables. Hidden visibility, together with
    ''' ShouldSerializeTables, keeps the designer from persisting the table list that InitClass
    ''' rebuilds anyway.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Same pattern for relations. InitClass defines none, so this collection starts empty.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Hook the base DataSet calls when it needs the typed structure built on an existing instance.
    ''' It runs the same InitClass as the public constructor inside BeginInit and EndInit, but
    ''' attaches no handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Returns a structural copy typed as dsEventSignUp. The base creates the instance and rebuilds
    ''' its tables, so the clone's cached table field may be stale or Nothing until InitVars rebinds
    ''' it here.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsEventSignUp = CType(MyBase.Clone,dsEventSignUp)
        cln.InitVars
        ' The mode lives in a private field that the base Clone does not copy. Without this line,
        ' a clone of an ExcludeSchema dataset would fall back to the IncludeSchema its constructor
        ' sets.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' False stops the designer from writing the Tables collection into code, since the constructor
    ''' recreates the table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Same for Relations: nothing is persisted, since InitClass defines no relations to restore.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Loads this dataset's XML form for IXmlSerializable. The mode found in the stream decides the
    ''' route. Either the embedded schema replaces the current structure through a scratch dataset,
    ''' or the XML is read into the existing typed structure. Both branches end with InitVars so the
    ''' cached fields match the result.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' DetermineSchemaSerializationMode inspects the incoming XML to find which mode the writer
        ' used.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset drops every table and relation. The removal reaches SchemaChanged, so
            ' tableEventSignUps is Nothing until InitVars runs at the end of this branch.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' ReadXml on the scratch dataset picks up both the inline schema and the row data.
            ds.ReadXml(reader)
            ' Same graft as in the deserialization constructor: only a table named EventSignUps is
            ' replaced with the typed class. Without one, the cached field stays Nothing.
            If (Not (ds.Tables("EventSignUps")) Is Nothing) Then
                MyBase.Tables.Add(New EventSignUpsDataTable(ds.Tables("EventSignUps")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' This merge brings the scratch table's columns, constraints and rows into the typed
            ' table, adding any schema the typed table lacks.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' Without an embedded schema, the XML is matched against the columns InitClass already
            ' built.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces the dataset schema as an XmlSchema object by writing it into memory and parsing it
    ''' back. Both static schema providers call this to get the schema they register.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        ' Passing Nothing as the encoding makes XmlTextWriter write UTF-8.
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The writer leaves the stream positioned at its end. Rewinding is required, or the reader
        ' would find no content.
        stream.Position = 0
        ' The parsed schema's TargetNamespace is the dataset Namespace, which the schema providers
        ' use as their lookup key in a schema set.
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Shorthand that also rebinds the table's column fields. Clone, ReadXmlSerializable, the XML
    ''' deserialization path and SchemaChanged all use it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Re-reads the table from Tables by name. initTable False skips the table's own InitVars and
    ''' is passed only on the binary deserialization path.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' CType on a reference type does not convert. A missing table gives Nothing, but a table
        ' named EventSignUps that is not an EventSignUpsDataTable raises InvalidCastException
        ' here.
        Me.tableEventSignUps = CType(MyBase.Tables("EventSignUps"),EventSignUpsDataTable)
        If (initTable = true) Then
            ' Guard that allows a dataset without the table. The field then stays Nothing and no
            ' column rebinding happens.
            If (Not (Me.tableEventSignUps) Is Nothing) Then
                Me.tableEventSignUps.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Builds the fixed schema for a new instance. It is called from the public constructor and
    ''' from InitializeDerivedDataSet, each time inside BeginInit and EndInit.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsEventSignUp"
        Me.Prefix = ""
        ' This namespace becomes the schema's target namespace. Both schema providers key schema
        ' sets by it and place it in the types they return, so changing it changes how existing
        ' schema sets match.
        Me.Namespace = "http://www.tempuri.org/dsEventSignUp.xsd"
        ' With constraints enforced, the primary key on EventSignUpID and the non-null DisplayName
        ' are checked as rows are added.
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' The new table is kept in the field and added to Tables. InitVars can later find it only
        ' by the table name EventSignUps.
        Me.tableEventSignUps = New EventSignUpsDataTable()
        MyBase.Tables.Add(Me.tableEventSignUps)
    End Sub
    
    ''' <summary>
    ''' ShouldSerialize method for the EventSignUps property. False keeps the designer from writing
    ''' the table out as a property value.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeEventSignUps() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Keeps the cached table field current after removals from Tables or Relations. Add and
    ''' Refresh actions are ignored, so a table added later under the name EventSignUps is not
    ''' picked up until InitVars is called by some other route.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Static schema provider named by XmlSchemaProviderAttribute on the class. It returns a
    ''' complex type that wraps a single wildcard in the dataset's namespace. It also makes sure the
    ''' dataset's own schema is in the supplied set, adding it unless a matching one is already
    ''' registered.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A throwaway instance supplies the namespace and the schema, so each call runs the full
        ' constructor, InitClass included.
        Dim ds As dsEventSignUp = New dsEventSignUp()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        ' The wildcard admits any element from the dataset namespace, so the real structure lives
        ' in the registered schema rather than in this type.
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' A comparison is needed only when the set already holds schemas for the same namespace;
        ' otherwise the schema is simply added below.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' The candidate schema is serialized once into s1 and compared against each
                ' registered schema, which is serialized in turn into s2.
                dsSchema.Write(s1)
                ' xs.Schemas(namespace) yields every schema registered under that namespace, and
                ' each one is tested in order.
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' Truncating s2 before each write keeps bytes from a longer earlier schema out
                    ' of the comparison.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Differing lengths rule a candidate out without reading any bytes. For
                    ' example, 1200 bytes against 1184 moves straight to the next schema.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Advances both streams together until s1 is exhausted or a pair of bytes
                        ' differs.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Ending with s1 fully read is treated as a match. The schema is taken as
                        ' already registered, and the type is returned without adding a duplicate.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' Closes both memory streams on every exit from the Try, including the early
                ' Return.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when the namespace was new to the set or no candidate matched. The dataset
        ' schema is added before the type is returned.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Handler signature shared by the four typed row events on EventSignUpsDataTable. The
    ''' arguments carry the typed row and the DataRowAction.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub EventSignUpsRowChangeEventHandler(ByVal sender As Object, ByVal e As EventSignUpsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class EventSignUpsDataTable
        Inherits Global.System.Data.TypedTableBase(Of EventSignUpsRow)
        
        ''' <summary>
        ''' Each column field caches its DataColumn so row properties avoid name lookups; InitClass
        ''' creates them and InitVars re-reads them by name. The ordinals noted below are the
        ''' positions InitClass gives the columns, which AddEventSignUpsRow's value array must
        ''' follow. This field is the Integer key at ordinal 0: AutoIncrement, ReadOnly, non-null
        ''' and the primary key.
        ''' </summary>
        Private columnEventSignUpID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Integer, ordinal 1; allows DBNull.
        ''' </summary>
        Private columnEventID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Integer, ordinal 2; allows DBNull.
        ''' </summary>
        Private columnProfileID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 3; allows DBNull.
        ''' </summary>
        Private columnFName As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 4; allows DBNull.
        ''' </summary>
        Private columnLName As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 5; allows DBNull.
        ''' </summary>
        Private columnPhone As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 6; allows DBNull.
        ''' </summary>
        Private columnExt As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 7; allows DBNull.
        ''' </summary>
        Private columnEmail As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 8; allows DBNull.
        ''' </summary>
        Private columnAddress1 As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 9; allows DBNull.
        ''' </summary>
        Private columnAddress2 As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 10; allows DBNull.
        ''' </summary>
        Private columnCity As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 11; allows DBNull.
        ''' </summary>
        Private columnState As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 12; allows DBNull.
        ''' </summary>
        Private columnZip As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 13; allows DBNull.
        ''' </summary>
        Private columnZipExt As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 14; allows DBNull.
        ''' </summary>
        Private columnComments As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Date, ordinal 15; allows DBNull.
        ''' </summary>
        Private columnDateCreated As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Date, ordinal 16; allows DBNull.
        ''' </summary>
        Private columnDateChanged As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 17; allows DBNull.
        ''' </summary>
        Private columnReminderType As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 18; allows DBNull. This is a data column and is distinct from the
        ''' table's XML Prefix property.
        ''' </summary>
        Private columnPrefix As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 19; allows DBNull.
        ''' </summary>
        Private columnSuffix As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Integer, ordinal 20; allows DBNull.
        ''' </summary>
        Private columnAttendees As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Integer, ordinal 21; allows DBNull.
        ''' </summary>
        Private columnOrgProfileID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Boolean, ordinal 22; allows DBNull, so it can hold three states.
        ''' </summary>
        Private columnPaid As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Boolean, ordinal 23; allows DBNull.
        ''' </summary>
        Private columnAttended As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Boolean, ordinal 24; allows DBNull.
        ''' </summary>
        Private columnComp As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Boolean, ordinal 25; allows DBNull.
        ''' </summary>
        Private columnDoNotInvoice As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Integer, ordinal 26; allows DBNull.
        ''' </summary>
        Private columnEventPriceID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Double, ordinal 27; allows DBNull.
        ''' </summary>
        Private columnAmount As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Double, ordinal 28; allows DBNull.
        ''' </summary>
        Private columnQuantity As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Boolean, ordinal 29; allows DBNull.
        ''' </summary>
        Private columnOrgInd As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 30; allows DBNull.
        ''' </summary>
        Private columnOrgName As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 31; allows DBNull.
        ''' </summary>
        Private columnTitle As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 32; allows DBNull.
        ''' </summary>
        Private columnCC_NameOnCard As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 33; allows DBNull.
        ''' </summary>
        Private columnCC_BillingAddress As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 34; allows DBNull.
        ''' </summary>
        Private columnCC_City As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 35; allows DBNull.
        ''' </summary>
        Private columnCC_State As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 36; allows DBNull.
        ''' </summary>
        Private columnCC_Zip As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 37; allows DBNull.
        ''' </summary>
        Private columnCC_CardNumber As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 38; allows DBNull.
        ''' </summary>
        Private columnCC_SecurityCode As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Integer, ordinal 39; allows DBNull.
        ''' </summary>
        Private columnCC_MonthExpire As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Integer, ordinal 40; allows DBNull.
        ''' </summary>
        Private columnCC_YearExpire As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 41; allows DBNull.
        ''' </summary>
        Private columnCC_TypeOfCard As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Integer, ordinal 42; allows DBNull.
        ''' </summary>
        Private columnPaymentOption As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Integer, ordinal 43; allows DBNull.
        ''' </summary>
        Private columnPaymentTypeID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 44; allows DBNull.
        ''' </summary>
        Private columnCheckNum As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 45; allows DBNull.
        ''' </summary>
        Private columnRefNo As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Date, ordinal 46; allows DBNull.
        ''' </summary>
        Private columnSignUpDate As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' String, ordinal 47. Apart from the key, this is the only column created with AllowDBNull
        ''' False, so a row cannot be added while it holds DBNull.
        ''' </summary>
        Private columnDisplayName As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Integer, ordinal 48, the last column; allows DBNull.
        ''' </summary>
        Private columnCommunicateWithProfileID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds a standalone table with the full column set. The name is set before InitClass so
        ''' the table already carries it when the dataset adds it to Tables and InitVars later looks
        ''' it up.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "EventSignUps"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Wraps the settings of a table read from a schema, without copying its columns or rows;
        ''' those arrive later through Merge. The caller must pass a table that belongs to a
        ''' DataSet, since table.DataSet is dereferenced.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Case sensitivity, locale and namespace are copied only where the source table
            ' overrode its dataset's value. Otherwise this table keeps inheriting them from the
            ' dataset it joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture-name strings, so two distinct CultureInfo
            ' objects for the same culture count as equal here.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' These are DataTable properties. Prefix is the XML namespace prefix, unrelated to
            ' PrefixColumn, and MinimumCapacity is the row pre-allocation hint.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor for a standalone table. The base restores columns and rows,
        ''' and InitVars then binds every column field to them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' The column accessors return the cached field rather than looking the column up. After
        ''' InitVars they may therefore return Nothing for a column missing from a deserialized
        ''' schema. Row properties and the IsNull and SetNull helpers all go through these
        ''' accessors.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventSignUpIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUpID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZipExt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CommentsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComments
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCreated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateChanged
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ReminderTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReminderType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PrefixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrefix
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SuffixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuffix
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AttendeesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAttendees
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OrgProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrgProfileID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AttendedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAttended
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DoNotInvoiceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoNotInvoice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EventPriceIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPriceID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OrgIndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrgInd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OrgNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrgName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CC_NameOnCardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC_NameOnCard
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CC_BillingAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC_BillingAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CC_CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC_City
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CC_StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC_State
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CC_ZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC_Zip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CC_CardNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC_CardNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CC_SecurityCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC_SecurityCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CC_MonthExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC_MonthExpire
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CC_YearExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC_YearExpire
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CC_TypeOfCardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC_TypeOfCard
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PaymentOptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentOption
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PaymentTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentTypeID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CheckNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCheckNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RefNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRefNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SignUpDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSignUpDate
            End Get
        End Property
        
        ''' <summary>
        ''' DisplayName is the column every added row must fill with a non-null string, whether set
        ''' through the row property or through AddEventSignUpsRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DisplayNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisplayName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CommunicateWithProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommunicateWithProfileID
            End Get
        End Property
        
        ''' <summary>
        ''' Counts every row in the collection, including rows marked Deleted, since Rows keeps
        ''' those until changes are accepted. Browsable False keeps it out of property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Zero-based position into Rows, which also holds Deleted rows. A position outside 0 to
        ''' Count - 1 makes the collection throw IndexOutOfRangeException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As EventSignUpsRow
            Get
                Return CType(Me.Rows(index),EventSignUpsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised from OnRowChanging, before an added or edited row is committed to the table.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event EventSignUpsRowChanging As EventSignUpsRowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowChanged, after the change is in place.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event EventSignUpsRowChanged As EventSignUpsRowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowDeleting, before a row is marked deleted.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event EventSignUpsRowDeleting As EventSignUpsRowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowDeleted, once the row is marked deleted.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event EventSignUpsRowDeleted As EventSignUpsRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row created by NewEventSignUpsRow. Rows.Add rejects a row that already belongs to
        ''' a table and enforces the key and DisplayName rules at this point.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddEventSignUpsRow(ByVal row As EventSignUpsRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds, fills and adds a row in one call, then returns it. Each parameter maps by
        ''' position to one column after the key. Integer, Date, Boolean and Double parameters
        ''' cannot carry DBNull, so a cell that must stay null has to be cleared afterwards with its
        ''' SetXNull method.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddEventSignUpsRow( _
                    ByVal EventID As Integer,  _
                    ByVal ProfileID As Integer,  _
                    ByVal FName As String,  _
                    ByVal LName As String,  _
                    ByVal Phone As String,  _
                    ByVal Ext As String,  _
                    ByVal Email As String,  _
                    ByVal Address1 As String,  _
                    ByVal Address2 As String,  _
                    ByVal City As String,  _
                    ByVal State As String,  _
                    ByVal Zip As String,  _
                    ByVal ZipExt As String,  _
                    ByVal Comments As String,  _
                    ByVal DateCreated As Date,  _
                    ByVal DateChanged As Date,  _
                    ByVal ReminderType As String,  _
                    ByVal Prefix As String,  _
                    ByVal Suffix As String,  _
                    ByVal Attendees As Integer,  _
                    ByVal OrgProfileID As Integer,  _
                    ByVal Paid As Boolean,  _
                    ByVal Attended As Boolean,  _
                    ByVal Comp As Boolean,  _
                    ByVal DoNotInvoice As Boolean,  _
                    ByVal EventPriceID As Integer,  _
                    ByVal Amount As Double,  _
                    ByVal Quantity As Double,  _
                    ByVal OrgInd As Boolean,  _
                    ByVal OrgName As String,  _
                    ByVal Title As String,  _
                    ByVal CC_NameOnCard As String,  _
                    ByVal CC_BillingAddress As String,  _
                    ByVal CC_City As String,  _
                    ByVal CC_State As String,  _
                    ByVal CC_Zip As String,  _
                    ByVal CC_CardNumber As String,  _
                    ByVal CC_SecurityCode As String,  _
                    ByVal CC_MonthExpire As Integer,  _
                    ByVal CC_YearExpire As Integer,  _
                    ByVal CC_TypeOfCard As String,  _
                    ByVal PaymentOption As Integer,  _
                    ByVal PaymentTypeID As Integer,  _
                    ByVal CheckNum As String,  _
                    ByVal RefNo As String,  _
                    ByVal SignUpDate As Date,  _
                    ByVal DisplayName As String,  _
                    ByVal CommunicateWithProfileID As Integer) As EventSignUpsRow
            ' NewRow goes through NewRowFromBuilder, so the result is already an EventSignUpsRow.
            ' It holds its AutoIncrement key but is still detached.
            Dim rowEventSignUpsRow As EventSignUpsRow = CType(Me.NewRow,EventSignUpsRow)
            ' Positions must match the column ordinals from InitClass. Element 0 is the key,
            ' element 47 is DisplayName and element 48 is CommunicateWithProfileID, 49 elements in
            ' all.
            Dim columnValuesArray() As Object = New Object() {Nothing, EventID, ProfileID, FName, LName, Phone, Ext, Email, Address1, Address2, City, State, Zip, ZipExt, Comments, DateCreated, DateChanged, ReminderType, Prefix, Suffix, Attendees, OrgProfileID, Paid, Attended, Comp, DoNotInvoice, EventPriceID, Amount, Quantity, OrgInd, OrgName, Title, CC_NameOnCard, CC_BillingAddress, CC_City, CC_State, CC_Zip, CC_CardNumber, CC_SecurityCode, CC_MonthExpire, CC_YearExpire, CC_TypeOfCard, PaymentOption, PaymentTypeID, CheckNum, RefNo, SignUpDate, DisplayName, CommunicateWithProfileID}
            ' A Nothing element in ItemArray means no value is given, so element 0 keeps the
            ' AutoIncrement key. With the default seed 0 and step 1, the first row in an empty
            ' table gets key 0 and the next gets 1. A Nothing string likewise leaves its cell
            ' DBNull, which for DisplayName makes the Add below fail.
            rowEventSignUpsRow.ItemArray = columnValuesArray
            ' Constraint checks run on Add. A duplicate key or a DBNull DisplayName throws, and
            ' the row is not added.
            Me.Rows.Add(rowEventSignUpsRow)
            Return rowEventSignUpsRow
        End Function
        
        ''' <summary>
        ''' Looks a row up by the primary key set in InitClass. It returns Nothing when no row has
        ''' that key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByEventSignUpID(ByVal EventSignUpID As Integer) As EventSignUpsRow
            Return CType(Me.Rows.Find(New Object() {EventSignUpID}),EventSignUpsRow)
        End Function
        
        ''' <summary>
        ''' Copies structure only, without rows. The base builds the copy through CreateInstance,
        ''' and InitVars then binds the column fields to the columns the clone actually holds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EventSignUpsDataTable = CType(MyBase.Clone,EventSignUpsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Used by the base Clone and Copy so that copies stay EventSignUpsDataTable rather than
        ''' plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EventSignUpsDataTable()
        End Function
        
        ''' <summary>
        ''' Re-reads every column field by name. Columns(name) returns Nothing for an unknown name,
        ''' so a schema lacking a column leaves that field Nothing without raising an error here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnEventSignUpID = MyBase.Columns("EventSignUpID")
            Me.columnEventID = MyBase.Columns("EventID")
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnFName = MyBase.Columns("FName")
            Me.columnLName = MyBase.Columns("LName")
            Me.columnPhone = MyBase.Columns("Phone")
            Me.columnExt = MyBase.Columns("Ext")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnCity = MyBase.Columns("City")
            Me.columnState = MyBase.Columns("State")
            Me.columnZip = MyBase.Columns("Zip")
            Me.columnZipExt = MyBase.Columns("ZipExt")
            Me.columnComments = MyBase.Columns("Comments")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnReminderType = MyBase.Columns("ReminderType")
            Me.columnPrefix = MyBase.Columns("Prefix")
            Me.columnSuffix = MyBase.Columns("Suffix")
            Me.columnAttendees = MyBase.Columns("Attendees")
            Me.columnOrgProfileID = MyBase.Columns("OrgProfileID")
            Me.columnPaid = MyBase.Columns("Paid")
            Me.columnAttended = MyBase.Columns("Attended")
            Me.columnComp = MyBase.Columns("Comp")
            Me.columnDoNotInvoice = MyBase.Columns("DoNotInvoice")
            Me.columnEventPriceID = MyBase.Columns("EventPriceID")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnOrgInd = MyBase.Columns("OrgInd")
            Me.columnOrgName = MyBase.Columns("OrgName")
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnCC_NameOnCard = MyBase.Columns("CC_NameOnCard")
            Me.columnCC_BillingAddress = MyBase.Columns("CC_BillingAddress")
            Me.columnCC_City = MyBase.Columns("CC_City")
            Me.columnCC_State = MyBase.Columns("CC_State")
            Me.columnCC_Zip = MyBase.Columns("CC_Zip")
            Me.columnCC_CardNumber = MyBase.Columns("CC_CardNumber")
            Me.columnCC_SecurityCode = MyBase.Columns("CC_SecurityCode")
            Me.columnCC_MonthExpire = MyBase.Columns("CC_MonthExpire")
            Me.columnCC_YearExpire = MyBase.Columns("CC_YearExpire")
            Me.columnCC_TypeOfCard = MyBase.Columns("CC_TypeOfCard")
            Me.columnPaymentOption = MyBase.Columns("PaymentOption")
            Me.columnPaymentTypeID = MyBase.Columns("PaymentTypeID")
            Me.columnCheckNum = MyBase.Columns("CheckNum")
            Me.columnRefNo = MyBase.Columns("RefNo")
            Me.columnSignUpDate = MyBase.Columns("SignUpDate")
            Me.columnDisplayName = MyBase.Columns("DisplayName")
            Me.columnCommunicateWithProfileID = MyBase.Columns("CommunicateWithProfileID")
        End Sub
        
        ''' <summary>
        ''' Creates the 49 columns in the order that fixes their ordinals, then applies the key and
        ''' nullability rules. Every column maps to an XML element. Apart from the settings at the
        ''' end, all columns keep the defaults: DBNull allowed, no default value and no length
        ''' limit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' Nothing as the expression makes each column a stored value rather than a computed
            ' one.
            Me.columnEventSignUpID = New Global.System.Data.DataColumn("EventSignUpID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUpID)
            Me.columnEventID = New Global.System.Data.DataColumn("EventID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventID)
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnFName = New Global.System.Data.DataColumn("FName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFName)
            Me.columnLName = New Global.System.Data.DataColumn("LName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLName)
            Me.columnPhone = New Global.System.Data.DataColumn("Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone)
            Me.columnExt = New Global.System.Data.DataColumn("Ext", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExt)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnAddress1 = New Global.System.Data.DataColumn("Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress1)
            Me.columnAddress2 = New Global.System.Data.DataColumn("Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress2)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnZip = New Global.System.Data.DataColumn("Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZip)
            Me.columnZipExt = New Global.System.Data.DataColumn("ZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZipExt)
            Me.columnComments = New Global.System.Data.DataColumn("Comments", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComments)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnReminderType = New Global.System.Data.DataColumn("ReminderType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReminderType)
            Me.columnPrefix = New Global.System.Data.DataColumn("Prefix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrefix)
            Me.columnSuffix = New Global.System.Data.DataColumn("Suffix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuffix)
            Me.columnAttendees = New Global.System.Data.DataColumn("Attendees", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttendees)
            Me.columnOrgProfileID = New Global.System.Data.DataColumn("OrgProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrgProfileID)
            Me.columnPaid = New Global.System.Data.DataColumn("Paid", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaid)
            Me.columnAttended = New Global.System.Data.DataColumn("Attended", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttended)
            Me.columnComp = New Global.System.Data.DataColumn("Comp", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComp)
            Me.columnDoNotInvoice = New Global.System.Data.DataColumn("DoNotInvoice", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoNotInvoice)
            Me.columnEventPriceID = New Global.System.Data.DataColumn("EventPriceID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPriceID)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnOrgInd = New Global.System.Data.DataColumn("OrgInd", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrgInd)
            Me.columnOrgName = New Global.System.Data.DataColumn("OrgName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrgName)
            Me.columnTitle = New Global.System.Data.DataColumn("Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitle)
            Me.columnCC_NameOnCard = New Global.System.Data.DataColumn("CC_NameOnCard", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCC_NameOnCard)
            Me.columnCC_BillingAddress = New Global.System.Data.DataColumn("CC_BillingAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCC_BillingAddress)
            Me.columnCC_City = New Global.System.Data.DataColumn("CC_City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCC_City)
            Me.columnCC_State = New Global.System.Data.DataColumn("CC_State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCC_State)
            Me.columnCC_Zip = New Global.System.Data.DataColumn("CC_Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCC_Zip)
            Me.columnCC_CardNumber = New Global.System.Data.DataColumn("CC_CardNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCC_CardNumber)
            Me.columnCC_SecurityCode = New Global.System.Data.DataColumn("CC_SecurityCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCC_SecurityCode)
            Me.columnCC_MonthExpire = New Global.System.Data.DataColumn("CC_MonthExpire", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCC_MonthExpire)
            Me.columnCC_YearExpire = New Global.System.Data.DataColumn("CC_YearExpire", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCC_YearExpire)
            Me.columnCC_TypeOfCard = New Global.System.Data.DataColumn("CC_TypeOfCard", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCC_TypeOfCard)
            Me.columnPaymentOption = New Global.System.Data.DataColumn("PaymentOption", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentOption)
            Me.columnPaymentTypeID = New Global.System.Data.DataColumn("PaymentTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentTypeID)
            Me.columnCheckNum = New Global.System.Data.DataColumn("CheckNum", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCheckNum)
            Me.columnRefNo = New Global.System.Data.DataColumn("RefNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefNo)
            Me.columnSignUpDate = New Global.System.Data.DataColumn("SignUpDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSignUpDate)
            Me.columnDisplayName = New Global.System.Data.DataColumn("DisplayName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisplayName)
            Me.columnCommunicateWithProfileID = New Global.System.Data.DataColumn("CommunicateWithProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommunicateWithProfileID)
            ' The third argument True makes this unique constraint the table's primary key, which
            ' FindByEventSignUpID relies on.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnEventSignUpID}, true))
            ' AutoIncrement fills the key in NewRow, using the default seed 0 and step 1 since
            ' neither is changed here.
            Me.columnEventSignUpID.AutoIncrement = true
            Me.columnEventSignUpID.AllowDBNull = false
            ' ReadOnly keeps callers from editing the key. Its values come from the AutoIncrement
            ' counter or from loaded data.
            Me.columnEventSignUpID.ReadOnly = true
            Me.columnEventSignUpID.Unique = true
            ' DisplayName is the only non-key column that rejects DBNull. That is why it has no
            ' IsNull or SetNull helper and why its getter has no DBNull translation.
            Me.columnDisplayName.AllowDBNull = false
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row holding defaults and the next key. It joins the table only
        ''' through AddEventSignUpsRow or Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewEventSignUpsRow() As EventSignUpsRow
            Return CType(Me.NewRow,EventSignUpsRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this, which is what lets every NewRow result in this file be cast
        ''' to EventSignUpsRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EventSignUpsRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base which row class this table creates, for example when it builds typed row
        ''' arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EventSignUpsRow)
        End Function
        
        ''' <summary>
        ''' Each of the four row-event overrides calls the base first, which raises the untyped
        ''' DataTable event, and then raises the typed event. The event's implicit backing delegate
        ''' is Nothing while no handler is attached, so no argument object is built in that case.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.EventSignUpsRowChangedEvent) Is Nothing) Then
                RaiseEvent EventSignUpsRowChanged(Me, New EventSignUpsRowChangeEvent(CType(e.Row,EventSignUpsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Changing runs before the change is applied. An exception thrown by a handler propagates
        ''' out of the add or edit that caused it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.EventSignUpsRowChangingEvent) Is Nothing) Then
                RaiseEvent EventSignUpsRowChanging(Me, New EventSignUpsRowChangeEvent(CType(e.Row,EventSignUpsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Deleted fires after the row is marked deleted. The typed properties read the current
        ''' version, so they throw DeletedRowInaccessibleException on this row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.EventSignUpsRowDeletedEvent) Is Nothing) Then
                RaiseEvent EventSignUpsRowDeleted(Me, New EventSignUpsRowChangeEvent(CType(e.Row,EventSignUpsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Deleting fires before the row is marked, while its values are still readable through the
        ''' typed properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.EventSignUpsRowDeletingEvent) Is Nothing) Then
                RaiseEvent EventSignUpsRowDeleting(Me, New EventSignUpsRowChangeEvent(CType(e.Row,EventSignUpsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove deletes the row and accepts the deletion at once, so no pending delete
        ''' remains for a data adapter to send. Calling Delete on the row instead keeps the deletion
        ''' pending.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveEventSignUpsRow(ByVal row As EventSignUpsRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for the table type used on its own. The returned type expects an inline
        ''' XML Schema followed by a DiffGram, and it carries fixed attributes naming the dataset
        ''' namespace and the table class. Registering the dataset schema in xs follows the same
        ''' compare-then-add logic as GetTypedDataSetSchema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEventSignUp = New dsEventSignUp()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' First wildcard: elements from the XML Schema namespace, which hold the inline
            ' schema, validated laxly.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how MaxOccurs expresses unbounded, and MinOccurs 0 makes the
            ' schema part optional.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Second wildcard: exactly one required element from the DiffGram namespace, which
            ' carries the row data.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' Fixed attribute values let a reader identify the dataset namespace and the typed
            ' table class from the XML alone.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "EventSignUpsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' This is the same dataset schema that GetTypedDataSetSchema registers, so both
            ' providers check against each other's registration in a shared set.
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
                        ' Reset before each candidate so that a shorter schema is not compared
                        ' against leftover bytes.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Only equal lengths reach the byte loop; unequal ones go straight to the
                        ' next registered schema.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Ending with s1 fully read counts as already registered. The type is
                            ' returned without adding anything, and the Finally block closes both
                            ' streams.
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
            ' Reached when the namespace was new to the set or no candidate matched.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class EventSignUpsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed row. It caches its owning table so every property can reach the cached DataColumn
        ''' objects without looking columns up by name. The cast in the constructor ties each row to
        ''' an EventSignUpsDataTable.
        ''' </summary>
        Private tableEventSignUps As EventSignUpsDataTable
        
        ''' <summary>
        ''' Reached only through NewRowFromBuilder. Me.Table is already set by the base constructor,
        ''' and the CType fails for any other table type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEventSignUps = CType(Me.Table,EventSignUpsDataTable)
        End Sub
        
        ''' <summary>
        ''' Integer key with no DBNull translation, because the column disallows DBNull and
        ''' AutoIncrement fills it when the row is created. The column is ReadOnly, so this setter
        ''' is not the normal way a key gets its value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventSignUpID() As Integer
            Get
                Return CType(Me(Me.tableEventSignUps.EventSignUpIDColumn),Integer)
            End Get
            Set
                Me(Me.tableEventSignUps.EventSignUpIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' CType cannot turn DBNull into an Integer. The resulting InvalidCastException is rethrown
        ''' as StrongTypingException with the original as its inner exception, so check
        ''' IsEventIDNull before reading. The setter writes through the row indexer, which marks an
        ''' Unchanged row Modified.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DBNull cell throws StrongTypingException rather than reading as 0. Test it with
        ''' IsProfileIDNull and clear it with SetProfileIDNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ProfileID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.ProfileIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.ProfileIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DBNull cell does not come back as Nothing or as an empty string. VB's CType from
        ''' DBNull to String throws, and that is rethrown as StrongTypingException; IsFNameNull is
        ''' the test to use first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.FNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FName' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.FNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same DBNull translation as FName. Setting a value on a row already in the table raises
        ''' the table's changing and changed events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.LNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LName' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.LNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading after SetPhoneNull, or on a row loaded without a value, throws
        ''' StrongTypingException instead of returning an empty string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Phone() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.PhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Phone' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.PhoneColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Both accessors go through the cached ExtColumn, so if InitVars left that field Nothing,
        ''' every access fails before any cast.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ext() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.ExtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ext' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.ExtColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing here or in the column definition checks the format, so any string is stored as
        ''' given.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EmailColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The exception message names both the column and the table, so a failed read can be
        ''' traced from a log.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Address1() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Address1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address1' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Address1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A row built by the AddEventSignUpsRow overload holds DBNull here only when Nothing was
        ''' passed for Address2.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Address2() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.Address2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address2' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.Address2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting a value marks an Unchanged row Modified. SetCityNull is the only helper shown
        ''' that stores DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property City() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.CityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.CityColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The column definition sets no length or value limits.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property State() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.StateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.StateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as String, so leading zeros are kept.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.ZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Zip' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.ZipColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A separate cell from Zip; nothing in this file joins the two.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZipExt() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.ZipExtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZipExt' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.ZipExtColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' No MaxLength is set, so the column accepts text of any length.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comments() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.CommentsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comments' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.CommentsColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DBNull is not mapped to Date.MinValue; reading it throws StrongTypingException. The
        ''' AddEventSignUpsRow overload always supplies a Date, so rows built there are never null
        ''' in this column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DateCreated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.DateCreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.DateCreatedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set independently of DateCreated. Nothing in this file updates it when other columns
        ''' change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DateChanged() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.DateChangedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.DateChangedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value is not checked against any list in this file.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ReminderType() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.ReminderTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReminderType' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.ReminderTypeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The row's Prefix column value, unrelated to the DataTable.Prefix XML setting.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Prefix() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.PrefixColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Prefix' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.PrefixColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same DBNull rule as Prefix.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Suffix() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.SuffixColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Suffix' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.SuffixColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' No range check is applied, so negative values are accepted. A DBNull cell throws rather
        ''' than reading as 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Attendees() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.AttendeesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Attendees' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.AttendeesColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DBNull is allowed in the column, so callers tell an absent value from a present one with
        ''' IsOrgProfileIDNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OrgProfileID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.OrgProfileIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrgProfileID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.OrgProfileIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DBNull cell is neither True nor False, and reading it throws StrongTypingException. A
        ''' three-state check therefore needs IsPaidNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Paid() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.PaidColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Paid' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.PaidColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same three-state rule as Paid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Attended() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.AttendedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Attended' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.AttendedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DBNull throws on read rather than giving False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comp() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.CompColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comp' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.CompColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The AddEventSignUpsRow overload always supplies True or False. Only SetDoNotInvoiceNull
        ''' or loaded data makes this cell DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DoNotInvoice() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.DoNotInvoiceColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DoNotInvoice' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.DoNotInvoiceColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' This dataset defines no relations, so no foreign-key check ties this value to another
        ''' table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPriceID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPriceIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPriceID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPriceIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Double is binary floating point, so sums of Amount cells can carry rounding error; for
        ''' example, 0.1 + 0.2 gives 0.30000000000000004.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Amount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.AmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.AmountColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Double rather than an Integer, so fractional quantities are stored as given. Nothing
        ''' here multiplies it with Amount.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Quantity() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.QuantityColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.QuantityColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DBNull throws on read rather than giving False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OrgInd() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.OrgIndColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrgInd' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.OrgIndColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing here ties this value to OrgInd or OrgProfileID; each is set separately.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OrgName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.OrgNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrgName' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.OrgNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DBNull throws StrongTypingException on read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Title() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.TitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Title' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.TitleColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as given, with no validation in the column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CC_NameOnCard() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.CC_NameOnCardColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CC_NameOnCard' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.CC_NameOnCardColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as given; DBNull throws StrongTypingException on read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CC_BillingAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.CC_BillingAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CC_BillingAddress' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.CC_BillingAddressColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept separate from City; nothing here copies one to the other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CC_City() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.CC_CityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CC_City' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.CC_CityColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept separate from State; DBNull throws on read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CC_State() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.CC_StateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CC_State' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.CC_StateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as String, so leading zeros are kept, as for Zip.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CC_Zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.CC_ZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CC_Zip' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.CC_ZipColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as String, so any characters and leading zeros are kept; no format check happens
        ''' here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CC_CardNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.CC_CardNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CC_CardNumber' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.CC_CardNumberColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and read like the other text columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CC_SecurityCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.CC_SecurityCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CC_SecurityCode' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.CC_SecurityCodeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The column enforces no 1 to 12 range.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CC_MonthExpire() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.CC_MonthExpireColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CC_MonthExpire' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.CC_MonthExpireColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as given, with no check on the number of digits.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CC_YearExpire() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.CC_YearExpireColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CC_YearExpire' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.CC_YearExpireColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DBNull throws StrongTypingException on read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CC_TypeOfCard() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.CC_TypeOfCardColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CC_TypeOfCard' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.CC_TypeOfCardColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The code values are not interpreted anywhere in this file.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaymentOption() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.PaymentOptionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentOption' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.PaymentOptionColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' No relation constrains this value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaymentTypeID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.PaymentTypeIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentTypeID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.PaymentTypeIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as String, so leading zeros are kept.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CheckNum() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.CheckNumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CheckNum' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.CheckNumColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DBNull throws StrongTypingException on read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RefNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.RefNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefNo' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.RefNoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept separate from DateCreated and DateChanged; the AddEventSignUpsRow overload always
        ''' supplies a value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SignUpDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.SignUpDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SignUpDate' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.SignUpDateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Try block here. Committed rows cannot hold DBNull in this column, but a fresh row
        ''' from NewEventSignUpsRow still holds DBNull until it is set. Reading it then throws a
        ''' plain InvalidCastException rather than StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DisplayName() As String
            Get
                Return CType(Me(Me.tableEventSignUps.DisplayNameColumn),String)
            End Get
            Set
                Me(Me.tableEventSignUps.DisplayNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same DBNull translation as the other Integer columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CommunicateWithProfileID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.CommunicateWithProfileIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommunicateWithProfileID' in table 'EventSignUps' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.CommunicateWithProfileIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when the EventID cell holds DBNull. Helpers like this one exist for every column
        ''' except EventSignUpID and DisplayName, the two created with AllowDBNull False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventIDNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.EventIDColumn)
        End Function
        
        ''' <summary>
        ''' Stores Convert.DBNull, which is the DBNull.Value singleton. Afterwards IsEventIDNull
        ''' returns True and the EventID getter throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventIDNull()
            Me(Me.tableEventSignUps.EventIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Test this before reading ProfileID, whose getter throws on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.ProfileIDColumn)
        End Function
        
        ''' <summary>
        ''' Clears ProfileID to DBNull; the column allows it, so no constraint fails.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfileIDNull()
            Me(Me.tableEventSignUps.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when FName holds DBNull; an empty string returns False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFNameNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.FNameColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in FName, which is different from assigning an empty string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFNameNull()
            Me(Me.tableEventSignUps.FNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when LName holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLNameNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.LNameColumn)
        End Function
        
        ''' <summary>
        ''' Clears LName to DBNull; this counts as an edit, so an Unchanged row becomes Modified.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLNameNull()
            Me(Me.tableEventSignUps.LNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Phone holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPhoneNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.PhoneColumn)
        End Function
        
        ''' <summary>
        ''' Clears Phone to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPhoneNull()
            Me(Me.tableEventSignUps.PhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Ext holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsExtNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.ExtColumn)
        End Function
        
        ''' <summary>
        ''' Clears Ext to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetExtNull()
            Me(Me.tableEventSignUps.ExtColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Email holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.EmailColumn)
        End Function
        
        ''' <summary>
        ''' Clears Email to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEmailNull()
            Me(Me.tableEventSignUps.EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Address1 holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.Address1Column)
        End Function
        
        ''' <summary>
        ''' Clears Address1 to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAddress1Null()
            Me(Me.tableEventSignUps.Address1Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Address2 holds DBNull, for example on a row built by AddEventSignUpsRow with
        ''' Nothing for Address2.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.Address2Column)
        End Function
        
        ''' <summary>
        ''' Clears Address2 to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAddress2Null()
            Me(Me.tableEventSignUps.Address2Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when City holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CityColumn)
        End Function
        
        ''' <summary>
        ''' Clears City to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCityNull()
            Me(Me.tableEventSignUps.CityColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when State holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.StateColumn)
        End Function
        
        ''' <summary>
        ''' Clears State to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetStateNull()
            Me(Me.tableEventSignUps.StateColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Zip holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.ZipColumn)
        End Function
        
        ''' <summary>
        ''' Clears Zip to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetZipNull()
            Me(Me.tableEventSignUps.ZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when ZipExt holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsZipExtNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.ZipExtColumn)
        End Function
        
        ''' <summary>
        ''' Clears ZipExt to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetZipExtNull()
            Me(Me.tableEventSignUps.ZipExtColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Comments holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCommentsNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CommentsColumn)
        End Function
        
        ''' <summary>
        ''' Clears Comments to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCommentsNull()
            Me(Me.tableEventSignUps.CommentsColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when DateCreated holds DBNull; a Date.MinValue cell returns False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.DateCreatedColumn)
        End Function
        
        ''' <summary>
        ''' The only way in this file to make DateCreated null, since the AddEventSignUpsRow
        ''' overload always supplies a Date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDateCreatedNull()
            Me(Me.tableEventSignUps.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when DateChanged holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.DateChangedColumn)
        End Function
        
        ''' <summary>
        ''' Clears DateChanged to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDateChangedNull()
            Me(Me.tableEventSignUps.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when ReminderType holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsReminderTypeNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.ReminderTypeColumn)
        End Function
        
        ''' <summary>
        ''' Clears ReminderType to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetReminderTypeNull()
            Me(Me.tableEventSignUps.ReminderTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when the Prefix column holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPrefixNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.PrefixColumn)
        End Function
        
        ''' <summary>
        ''' Clears the Prefix column to DBNull; the table's XML Prefix setting is untouched.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPrefixNull()
            Me(Me.tableEventSignUps.PrefixColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Suffix holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSuffixNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.SuffixColumn)
        End Function
        
        ''' <summary>
        ''' Clears Suffix to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSuffixNull()
            Me(Me.tableEventSignUps.SuffixColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Attendees holds DBNull; a cell holding 0 returns False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAttendeesNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.AttendeesColumn)
        End Function
        
        ''' <summary>
        ''' Clears Attendees to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAttendeesNull()
            Me(Me.tableEventSignUps.AttendeesColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when OrgProfileID holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOrgProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.OrgProfileIDColumn)
        End Function
        
        ''' <summary>
        ''' Clears OrgProfileID to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOrgProfileIDNull()
            Me(Me.tableEventSignUps.OrgProfileIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Paid holds DBNull, the third state besides True and False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPaidNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.PaidColumn)
        End Function
        
        ''' <summary>
        ''' Puts Paid into its unknown state.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPaidNull()
            Me(Me.tableEventSignUps.PaidColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Attended holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAttendedNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.AttendedColumn)
        End Function
        
        ''' <summary>
        ''' Clears Attended to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAttendedNull()
            Me(Me.tableEventSignUps.AttendedColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Comp holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCompNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CompColumn)
        End Function
        
        ''' <summary>
        ''' Clears Comp to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCompNull()
            Me(Me.tableEventSignUps.CompColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when DoNotInvoice holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDoNotInvoiceNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.DoNotInvoiceColumn)
        End Function
        
        ''' <summary>
        ''' Clears DoNotInvoice to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDoNotInvoiceNull()
            Me(Me.tableEventSignUps.DoNotInvoiceColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when EventPriceID holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEventPriceIDNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.EventPriceIDColumn)
        End Function
        
        ''' <summary>
        ''' Clears EventPriceID to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEventPriceIDNull()
            Me(Me.tableEventSignUps.EventPriceIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Amount holds DBNull; a cell holding 0.0 returns False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.AmountColumn)
        End Function
        
        ''' <summary>
        ''' Clears Amount to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAmountNull()
            Me(Me.tableEventSignUps.AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Quantity holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQuantityNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.QuantityColumn)
        End Function
        
        ''' <summary>
        ''' Clears Quantity to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQuantityNull()
            Me(Me.tableEventSignUps.QuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when OrgInd holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOrgIndNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.OrgIndColumn)
        End Function
        
        ''' <summary>
        ''' Clears OrgInd to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOrgIndNull()
            Me(Me.tableEventSignUps.OrgIndColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when OrgName holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOrgNameNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.OrgNameColumn)
        End Function
        
        ''' <summary>
        ''' Clears OrgName to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOrgNameNull()
            Me(Me.tableEventSignUps.OrgNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Title holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.TitleColumn)
        End Function
        
        ''' <summary>
        ''' Clears Title to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTitleNull()
            Me(Me.tableEventSignUps.TitleColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when CC_NameOnCard holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCC_NameOnCardNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CC_NameOnCardColumn)
        End Function
        
        ''' <summary>
        ''' Clears CC_NameOnCard to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCC_NameOnCardNull()
            Me(Me.tableEventSignUps.CC_NameOnCardColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when CC_BillingAddress holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCC_BillingAddressNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CC_BillingAddressColumn)
        End Function
        
        ''' <summary>
        ''' Clears CC_BillingAddress to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCC_BillingAddressNull()
            Me(Me.tableEventSignUps.CC_BillingAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when CC_City holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCC_CityNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CC_CityColumn)
        End Function
        
        ''' <summary>
        ''' Clears CC_City to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCC_CityNull()
            Me(Me.tableEventSignUps.CC_CityColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when CC_State holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCC_StateNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CC_StateColumn)
        End Function
        
        ''' <summary>
        ''' Clears CC_State to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCC_StateNull()
            Me(Me.tableEventSignUps.CC_StateColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when CC_Zip holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCC_ZipNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CC_ZipColumn)
        End Function
        
        ''' <summary>
        ''' Clears CC_Zip to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCC_ZipNull()
            Me(Me.tableEventSignUps.CC_ZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when CC_CardNumber holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCC_CardNumberNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CC_CardNumberColumn)
        End Function
        
        ''' <summary>
        ''' Clears CC_CardNumber to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCC_CardNumberNull()
            Me(Me.tableEventSignUps.CC_CardNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when CC_SecurityCode holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCC_SecurityCodeNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CC_SecurityCodeColumn)
        End Function
        
        ''' <summary>
        ''' Clears CC_SecurityCode to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCC_SecurityCodeNull()
            Me(Me.tableEventSignUps.CC_SecurityCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when CC_MonthExpire holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCC_MonthExpireNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CC_MonthExpireColumn)
        End Function
        
        ''' <summary>
        ''' Clears CC_MonthExpire to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCC_MonthExpireNull()
            Me(Me.tableEventSignUps.CC_MonthExpireColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when CC_YearExpire holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCC_YearExpireNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CC_YearExpireColumn)
        End Function
        
        ''' <summary>
        ''' Clears CC_YearExpire to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCC_YearExpireNull()
            Me(Me.tableEventSignUps.CC_YearExpireColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when CC_TypeOfCard holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCC_TypeOfCardNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CC_TypeOfCardColumn)
        End Function
        
        ''' <summary>
        ''' Clears CC_TypeOfCard to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCC_TypeOfCardNull()
            Me(Me.tableEventSignUps.CC_TypeOfCardColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when PaymentOption holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPaymentOptionNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.PaymentOptionColumn)
        End Function
        
        ''' <summary>
        ''' Clears PaymentOption to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPaymentOptionNull()
            Me(Me.tableEventSignUps.PaymentOptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when PaymentTypeID holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPaymentTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.PaymentTypeIDColumn)
        End Function
        
        ''' <summary>
        ''' Clears PaymentTypeID to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPaymentTypeIDNull()
            Me(Me.tableEventSignUps.PaymentTypeIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when CheckNum holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCheckNumNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CheckNumColumn)
        End Function
        
        ''' <summary>
        ''' Clears CheckNum to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCheckNumNull()
            Me(Me.tableEventSignUps.CheckNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when RefNo holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRefNoNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.RefNoColumn)
        End Function
        
        ''' <summary>
        ''' Clears RefNo to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRefNoNull()
            Me(Me.tableEventSignUps.RefNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when SignUpDate holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSignUpDateNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.SignUpDateColumn)
        End Function
        
        ''' <summary>
        ''' Clears SignUpDate to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSignUpDateNull()
            Me(Me.tableEventSignUps.SignUpDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when CommunicateWithProfileID holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCommunicateWithProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableEventSignUps.CommunicateWithProfileIDColumn)
        End Function
        
        ''' <summary>
        ''' Clears CommunicateWithProfileID to DBNull; this is the last of the nullable columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCommunicateWithProfileIDNull()
            Me(Me.tableEventSignUps.CommunicateWithProfileIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class EventSignUpsRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The row the table event concerns, taken from e.Row in the table's four row-event
        ''' overrides.
        ''' </summary>
        Private eventRow As EventSignUpsRow
        
        ''' <summary>
        ''' Copied from DataRowChangeEventArgs.Action, for example Add, Change or Delete.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores both values without checking them, so a Nothing row is kept as given. One
        ''' instance is built per raised event and shared by all its handlers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As EventSignUpsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' Read-only, so one handler cannot change the row that later handlers see.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As EventSignUpsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Read-only view of the action passed in by the raising override.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
