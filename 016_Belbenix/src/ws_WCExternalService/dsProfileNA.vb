' Defines a typed DataSet that holds a single table, Profile_View, and exposes that table's
' nineteen columns as typed properties on each row. The DataSet creates its table in InitClass and
' keeps a typed reference to it in a field. InitVars re-reads that reference, and the table's
' column references, whenever the base collections are rebuilt: after deserialization, cloning,
' reading XML, or removing a table. The table raises the base row events again as typed events
' that carry Profile_ViewRow and Profile_ViewRowChangeEvent. Each row reads and writes its values
' through the column references that its table caches. For XML serialization, the DataSet and the
' table each describe themselves with a schema type and add the DataSet schema to the caller's
' XmlSchemaSet, unless an identical copy is already there.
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
 Global.System.Xml.Serialization.XmlRootAttribute("dsProfileNA"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1")>  _
Public Class dsProfileNA
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Typed reference to the Profile_View table held in MyBase.Tables. It goes stale whenever the
    ''' base collection is rebuilt, until InitVars runs again. It is Nothing when the current schema
    ''' has no table by that name.
    ''' </summary>
    Private tableProfile_View As Profile_ViewDataTable
    
    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode property. The base class never sees
    ''' this value. For that reason Clone copies it by hand, and InitClass resets it to
    ''' IncludeSchema.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        ' BeginInit and EndInit bracket the schema setup, so the DataSet finishes initialising
        ' only after InitClass has added the table.
        Me.BeginInit
        Me.InitClass
        ' The same handler is attached to both Tables and Relations after InitClass has run. From
        ' then on, removing a table or relation makes SchemaChanged call InitVars, so the cached
        ' table field is refreshed.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' The false argument asks the base not to build the schema itself. This constructor then
        ' rebuilds it below so that the table is the typed Profile_ViewDataTable rather than a
        ' plain DataTable.
        MyBase.New(info, context, false)
        ' For a binary payload, only the cached references are refreshed. InitVars(false) skips
        ' rebinding the columns, the handlers are attached, and the constructor returns early
        ' without touching the XML schema string.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The schema travels as text under the "XmlSchema" key. Both branches below parse it from
        ' this string.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' IncludeSchema means the schema is rebuilt through a throwaway DataSet so that a typed
        ' table can be swapped in. The Else branch reads the schema directly into this instance
        ' instead.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' A plain DataSet parses the schema first. This lets the code inspect the table by
            ' name before anything is added to this typed instance.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' The typed table is added only when the incoming schema contains a Profile_View
            ' table. Without one, InitVars later leaves tableProfile_View as Nothing.
            If (Not (ds.Tables("Profile_View")) Is Nothing) Then
                ' The Friend constructor copies only table-level settings, so the new typed table
                ' has no columns yet. Its columns arrive through the Merge call below.
                MyBase.Tables.Add(New Profile_ViewDataTable(ds.Tables("Profile_View")))
            End If
            ' The DataSet-level settings are copied from the parsed schema before merging, so that
            ' the name, namespace, locale and constraint setting match the sender's.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            ' EnforceConstraints is copied before Merge, so the sender's choice decides whether
            ' constraints are checked while rows and columns are merged in.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With preserveChanges False and MissingSchemaAction.Add, Merge adds every column and
            ' table that this DataSet lacks. This fills the empty typed table with the incoming
            ' columns.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' The parameterless InitVars also rebinds the table's column fields. This works only
            ' now, because before Merge those columns did not exist and every lookup would have
            ' returned Nothing.
            Me.InitVars
        Else
            ' With ExcludeSchema, the stored schema text is read straight into this instance,
            ' without the typed-table substitution done in the other branch.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only after the schema is in place, because the data needs the columns
        ' to exist. Reversing the order would leave the values with nowhere to go.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        ' The handlers are attached last, after both schema paths have finished. Any table
        ' additions made while restoring therefore never reach SchemaChanged.
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Profile_View() As Profile_ViewDataTable
        Get
            ' Returns the cached field, not a lookup. It can be Nothing after a deserialization or
            ' XML read whose schema had no Profile_View table.
            Return Me.tableProfile_View
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            ' Reads the local field. The base property is overridden entirely, so its own storage
            ' is never consulted.
            Return Me._schemaSerializationMode
        End Get
        Set
            ' Only the local field changes. Clone and InitClass are the places in this class that
            ' assign it, besides callers.
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            ' Shadows the base property only to hide it from designer serialization. The returned
            ' collection is the base one itself.
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            ' Like Tables, this returns the base collection unchanged. The Shadows declaration
            ' exists for the Hidden designer attribute.
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        ' The base class calls this when it needs the typed schema rebuilt. It repeats the public
        ' constructor's setup without attaching the schema-change handlers.
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base Clone copies the schema into a new instance of this class. The cast therefore
        ' succeeds, but the clone's cached field still needs rebinding.
        Dim cln As dsProfileNA = CType(MyBase.Clone,dsProfileNA)
        ' Without this call, the clone's tableProfile_View field would not refer to its own
        ' Profile_View table, since the field is only set by InitClass and InitVars.
        cln.InitVars
        ' The mode lives in a field the base Clone does not copy. Without this line the clone
        ' would keep whatever value its own InitClass assigned, IncludeSchema.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning False keeps the designer from persisting the Tables collection. The schema is
        ' rebuilt by InitClass instead.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        ' Relations are likewise left to InitClass rather than persisted by the designer. This
        ' DataSet defines none in InitClass.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' The reader is inspected to decide whether it carries an inline schema. That choice
        ' selects the typed-table rebuild path or a direct ReadXml.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset removes the existing tables. The removal fires SchemaChanged, so InitVars runs
            ' and leaves tableProfile_View as Nothing until the rebuild below finishes.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' ReadXml on the throwaway DataSet reads both the inline schema and the data, so the
            ' Merge below brings rows as well as columns.
            ds.ReadXml(reader)
            If (Not (ds.Tables("Profile_View")) Is Nothing) Then
                ' As in the deserialization constructor, an empty typed shell replaces the plain
                ' table, and it receives its columns from Merge.
                MyBase.Tables.Add(New Profile_ViewDataTable(ds.Tables("Profile_View")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The merge copies the incoming schema and rows into this instance. After this call
            ' the typed table holds the data read from the reader.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' The column fields are rebound now that Merge has created the columns. Row property
            ' getters would otherwise throw through Nothing column references.
            Me.InitVars
        Else
            ' Without an inline schema, the data is read into the existing typed schema as is, and
            ' the cached references are refreshed afterwards.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' The schema is written to memory and parsed back, which converts the DataSet's own schema
        ' output into an XmlSchema object.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The stream is rewound after writing. Without this the reader would start at the end of
        ' the stream and find no schema to parse.
        stream.Position = 0
        ' The second argument to XmlSchema.Read is Nothing, so no validation callback is supplied;
        ' a malformed schema would throw here.
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        ' Defaults to rebinding the table's column fields as well. The binary deserialization path
        ' calls InitVars(False) to skip that step.
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' Looks up the table by name. A missing table gives Nothing; a table by that name that is
        ' not a Profile_ViewDataTable makes the CType throw InvalidCastException.
        Me.tableProfile_View = CType(MyBase.Tables("Profile_View"),Profile_ViewDataTable)
        If (initTable = true) Then
            ' Column rebinding is skipped when the table is absent, so a DataSet without
            ' Profile_View leaves the field Nothing instead of failing here.
            If (Not (Me.tableProfile_View) Is Nothing) Then
                Me.tableProfile_View.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        ' The DataSet name becomes the root element name in XML output. It matches the XmlRoot
        ' attribute declared on the class.
        Me.DataSetName = "dsProfileNA"
        Me.Prefix = ""
        ' This namespace is the target namespace of the written schema. GetTypedDataSetSchema and
        ' GetTypedTableSchema both reuse it through ds.Namespace.
        Me.Namespace = "http://tempuri.org/dsProfileNA.xsd"
        ' Constraints are checked as rows change. The constraints this table has come from its
        ' column settings, such as MaxLength and ReadOnly.
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' The table builds its nineteen columns in its own constructor before it is added, and
        ' this field caches the reference for the Profile_View property.
        Me.tableProfile_View = New Profile_ViewDataTable()
        MyBase.Tables.Add(Me.tableProfile_View)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeProfile_View() As Boolean
        ' The designer checks this to decide whether to persist the Profile_View property.
        ' Returning False leaves the table to InitClass.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals refresh the cached references. Added or refreshed collections leave
        ' tableProfile_View untouched; the constructors and read methods call InitVars themselves.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' This is the method named in XmlSchemaProviderAttribute, so the XML serializer calls it
        ' with its schema set. A fresh instance supplies the namespace and the schema.
        Dim ds As dsProfileNA = New dsProfileNA()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        ' The complex type is a sequence holding one wildcard element in this DataSet's namespace.
        ' The real element shapes come from the schema added to xs.
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        ' The full DataSet schema is added to xs below unless an identical copy is already present
        ' under the same target namespace.
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' A byte comparison is needed only when the namespace is already present. Otherwise the
        ' schema goes straight to the Add at the end.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' The candidate schema is serialised once into s1. Each existing schema is then
                ' serialised into s2 and compared against it.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) empties s2 before each candidate is written, so a shorter
                    ' schema cannot leave bytes from a previous, longer one.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Streams of unequal length are skipped without reading any bytes. For
                    ' example, 4100 bytes against 4096 moves on to the next candidate at once.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' The loop advances both streams one byte per pass. It stops when s1
                        ' reaches its end or when a pair of bytes read together differs.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 counts as a match. The method then returns
                        ' without adding, so xs does not receive a second copy of the schema.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' Both streams were created before the Try, so these checks always pass. Close
                ' runs whether the loop returned early or finished.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when the namespace was absent or no stored schema matched. Either way the
        ' DataSet schema is added to the caller's set.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Handler type shared by the four typed row events. The argument carries the typed row and the
    ''' DataRowAction that caused the event.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Profile_ViewRowChangeEventHandler(ByVal sender As Object, ByVal e As Profile_ViewRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Profile_ViewDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' The column fields are created in InitClass on construction and looked up again by name
        ''' in InitVars. Every typed row property reads through them.
        ''' </summary>
        Private columnProfile_Address1 As Global.System.Data.DataColumn
        
        Private columnProfile_Address2 As Global.System.Data.DataColumn
        
        Private columnProfile_State As Global.System.Data.DataColumn
        
        Private columnProfile_Zip As Global.System.Data.DataColumn
        
        Private columnProfile_County As Global.System.Data.DataColumn
        
        Private columnProfile_FirstName As Global.System.Data.DataColumn
        
        Private columnProfile_LastName As Global.System.Data.DataColumn
        
        Private columnProfile_Title As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' This column is marked ReadOnly in InitClass, so its field refers to a column that
        ''' refuses value changes once a row is in the table.
        ''' </summary>
        Private columnRelation_Title As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' This is the only column whose type is Date. All other columns hold String values.
        ''' </summary>
        Private columnProfile_BirthDate As Global.System.Data.DataColumn
        
        Private columnProfile_Gender As Global.System.Data.DataColumn
        
        Private columnProfile_Email As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Like Relation_Title, this column is set ReadOnly in InitClass with a MaxLength of 150.
        ''' </summary>
        Private columnMC_ReportName As Global.System.Data.DataColumn
        
        Private columnProfile_Fax As Global.System.Data.DataColumn
        
        Private columnProfile_WorkPhone As Global.System.Data.DataColumn
        
        Private columnProfile_Username As Global.System.Data.DataColumn
        
        Private columnProfile_Password As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' This column is given no MaxLength in InitClass, so it keeps the DataColumn default of
        ''' -1, meaning no length limit.
        ''' </summary>
        Private columnProfile_City As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Like Profile_City, this column has no MaxLength assigned and accepts strings of any
        ''' length.
        ''' </summary>
        Private columnProfile_CellPhone As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' The table name is set before InitClass. The DataSet's InitVars finds the table by
            ' this exact name, "Profile_View".
            Me.TableName = "Profile_View"
            Me.BeginInit
            ' InitClass creates all columns during BeginInit/EndInit, so a table from this
            ' constructor is complete and its column fields are set.
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            ' This constructor builds an empty shell with no columns. The column fields stay
            ' Nothing until a Merge supplies columns and InitVars binds them.
            MyBase.New
            Me.TableName = table.TableName
            ' The setting is copied only when it differs from the source table's DataSet.
            ' Otherwise this table inherits it from the DataSet it joins. For example, a table set
            ' to True in a DataSet set to False copies True.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture names through ToString, so two CultureInfo
            ' objects for the same culture count as equal.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            ' As with case sensitivity and locale, an explicit namespace is kept only when it
            ' differs from the source DataSet's namespace.
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            ' MinimumCapacity carries over the source table's initial row-storage size.
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base restores the columns and rows from the serialized data. InitVars then binds
            ' the typed fields to those restored columns by name.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_Address1Column() As Global.System.Data.DataColumn
            Get
                ' Returns the cached column. The value is Nothing for a table built through the
                ' Friend constructor until InitVars runs after the Merge.
                Return Me.columnProfile_Address1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfile_Address2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_StateColumn() As Global.System.Data.DataColumn
            Get
                ' State values are limited to 50 characters by the MaxLength set in InitClass.
                Return Me.columnProfile_State
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_ZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfile_Zip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_CountyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfile_County
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfile_FirstName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_LastNameColumn() As Global.System.Data.DataColumn
            Get
                ' LastName shares FirstName's 100-character limit.
                Return Me.columnProfile_LastName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfile_Title
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Relation_TitleColumn() As Global.System.Data.DataColumn
            Get
                ' The column returned here is ReadOnly. It can be used to read values or build
                ' filters, but not to change rows already in the table.
                Return Me.columnRelation_Title
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_BirthDateColumn() As Global.System.Data.DataColumn
            Get
                ' This column's DataType is Date, so string values assigned through it are
                ' converted by the base class or rejected.
                Return Me.columnProfile_BirthDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_GenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfile_Gender
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfile_Email
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MC_ReportNameColumn() As Global.System.Data.DataColumn
            Get
                ' Returns the second ReadOnly column. Its values can be read but not changed on
                ' rows in the table.
                Return Me.columnMC_ReportName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfile_Fax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_WorkPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfile_WorkPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_UsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfile_Username
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_PasswordColumn() As Global.System.Data.DataColumn
            Get
                ' Password values are plain strings limited to 50 characters, like the other
                ' 50-character columns.
                Return Me.columnProfile_Password
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfile_City
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Profile_CellPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfile_CellPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every row in Rows, including rows marked Deleted but not yet accepted.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Profile_ViewRow
            Get
                ' Every row in this table is created by NewRowFromBuilder as a Profile_ViewRow, so
                ' this cast holds. An index outside 0 to Count - 1 throws from Rows.
                Return CType(Me.Rows(index),Profile_ViewRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised from OnRowChanging after the base handlers run, with the same DataRowAction the
        ''' base event reported.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Profile_ViewRowChanging As Profile_ViewRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Profile_ViewRowChanged As Profile_ViewRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Profile_ViewRowDeleting As Profile_ViewRowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowDeleted. Its row is already in the Deleted state, so reading its
        ''' current values through the typed properties fails.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Profile_ViewRowDeleted As Profile_ViewRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddProfile_ViewRow(ByVal row As Profile_ViewRow)
            ' The row must be a detached row of this table, such as one from NewProfile_ViewRow.
            ' The base Add rejects a row that already belongs to a table.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddProfile_ViewRow( _
                    ByVal Profile_Address1 As String,  _
                    ByVal Profile_Address2 As String,  _
                    ByVal Profile_State As String,  _
                    ByVal Profile_Zip As String,  _
                    ByVal Profile_County As String,  _
                    ByVal Profile_FirstName As String,  _
                    ByVal Profile_LastName As String,  _
                    ByVal Profile_Title As String,  _
                    ByVal Relation_Title As String,  _
                    ByVal Profile_BirthDate As Date,  _
                    ByVal Profile_Gender As String,  _
                    ByVal Profile_Email As String,  _
                    ByVal MC_ReportName As String,  _
                    ByVal Profile_Fax As String,  _
                    ByVal Profile_WorkPhone As String,  _
                    ByVal Profile_Username As String,  _
                    ByVal Profile_Password As String,  _
                    ByVal Profile_City As String,  _
                    ByVal Profile_CellPhone As String) As Profile_ViewRow
            ' NewRow goes through NewRowFromBuilder, so the detached row is typed and bound to
            ' this table's columns.
            Dim rowProfile_ViewRow As Profile_ViewRow = CType(Me.NewRow,Profile_ViewRow)
            ' The array order must match the column order in InitClass, because ItemArray assigns
            ' by position. For example, the tenth element, Profile_BirthDate, lands in the only
            ' Date column.
            Dim columnValuesArray() As Object = New Object() {Profile_Address1, Profile_Address2, Profile_State, Profile_Zip, Profile_County, Profile_FirstName, Profile_LastName, Profile_Title, Relation_Title, Profile_BirthDate, Profile_Gender, Profile_Email, MC_ReportName, Profile_Fax, Profile_WorkPhone, Profile_Username, Profile_Password, Profile_City, Profile_CellPhone}
            ' Each value passes the column checks as it is assigned. A 151-character
            ' Profile_Address1, for example, exceeds MaxLength 150 and throws before the row is
            ' ever added.
            rowProfile_ViewRow.ItemArray = columnValuesArray
            ' Adding the row raises RowChanging and RowChanged with action Add. These surface as
            ' Profile_ViewRowChanging and Profile_ViewRowChanged through the overrides below.
            Me.Rows.Add(rowProfile_ViewRow)
            Return rowProfile_ViewRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' The enumerator yields rows typed as Object. Each of them is a Profile_ViewRow, so
            ' callers can cast them directly.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone creates its copy through CreateInstance, so the result is a
            ' Profile_ViewDataTable. InitVars then rebinds the clone's column fields to its own
            ' columns.
            Dim cln As Profile_ViewDataTable = CType(MyBase.Clone,Profile_ViewDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base class calls this when cloning or copying. Returning the typed class keeps
            ' copies typed, and their InitClass gives them a full column set.
            Return New Profile_ViewDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            ' The columns are looked up by name. A missing name gives Nothing, and the matching
            ' row property then fails when it dereferences that column.
            Me.columnProfile_Address1 = MyBase.Columns("Profile_Address1")
            Me.columnProfile_Address2 = MyBase.Columns("Profile_Address2")
            Me.columnProfile_State = MyBase.Columns("Profile_State")
            Me.columnProfile_Zip = MyBase.Columns("Profile_Zip")
            Me.columnProfile_County = MyBase.Columns("Profile_County")
            Me.columnProfile_FirstName = MyBase.Columns("Profile_FirstName")
            Me.columnProfile_LastName = MyBase.Columns("Profile_LastName")
            Me.columnProfile_Title = MyBase.Columns("Profile_Title")
            Me.columnRelation_Title = MyBase.Columns("Relation_Title")
            Me.columnProfile_BirthDate = MyBase.Columns("Profile_BirthDate")
            Me.columnProfile_Gender = MyBase.Columns("Profile_Gender")
            Me.columnProfile_Email = MyBase.Columns("Profile_Email")
            Me.columnMC_ReportName = MyBase.Columns("MC_ReportName")
            Me.columnProfile_Fax = MyBase.Columns("Profile_Fax")
            Me.columnProfile_WorkPhone = MyBase.Columns("Profile_WorkPhone")
            Me.columnProfile_Username = MyBase.Columns("Profile_Username")
            Me.columnProfile_Password = MyBase.Columns("Profile_Password")
            Me.columnProfile_City = MyBase.Columns("Profile_City")
            Me.columnProfile_CellPhone = MyBase.Columns("Profile_CellPhone")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' The order of these Add calls fixes the column positions that AddProfile_ViewRow's
            ' ItemArray depends on. MappingType.Element writes each value as a child element in
            ' XML.
            Me.columnProfile_Address1 = New Global.System.Data.DataColumn("Profile_Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_Address1)
            Me.columnProfile_Address2 = New Global.System.Data.DataColumn("Profile_Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_Address2)
            Me.columnProfile_State = New Global.System.Data.DataColumn("Profile_State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_State)
            Me.columnProfile_Zip = New Global.System.Data.DataColumn("Profile_Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_Zip)
            Me.columnProfile_County = New Global.System.Data.DataColumn("Profile_County", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_County)
            Me.columnProfile_FirstName = New Global.System.Data.DataColumn("Profile_FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_FirstName)
            Me.columnProfile_LastName = New Global.System.Data.DataColumn("Profile_LastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_LastName)
            Me.columnProfile_Title = New Global.System.Data.DataColumn("Profile_Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_Title)
            Me.columnRelation_Title = New Global.System.Data.DataColumn("Relation_Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelation_Title)
            ' Profile_BirthDate is typed Date. The typed row property casts to Date, and
            ' AddProfile_ViewRow takes a Date parameter in the same position.
            Me.columnProfile_BirthDate = New Global.System.Data.DataColumn("Profile_BirthDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_BirthDate)
            Me.columnProfile_Gender = New Global.System.Data.DataColumn("Profile_Gender", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_Gender)
            Me.columnProfile_Email = New Global.System.Data.DataColumn("Profile_Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_Email)
            Me.columnMC_ReportName = New Global.System.Data.DataColumn("MC_ReportName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMC_ReportName)
            Me.columnProfile_Fax = New Global.System.Data.DataColumn("Profile_Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_Fax)
            Me.columnProfile_WorkPhone = New Global.System.Data.DataColumn("Profile_WorkPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_WorkPhone)
            Me.columnProfile_Username = New Global.System.Data.DataColumn("Profile_Username", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_Username)
            Me.columnProfile_Password = New Global.System.Data.DataColumn("Profile_Password", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_Password)
            Me.columnProfile_City = New Global.System.Data.DataColumn("Profile_City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_City)
            Me.columnProfile_CellPhone = New Global.System.Data.DataColumn("Profile_CellPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_CellPhone)
            ' The base class enforces MaxLength when a value is set. Address lines accept up to
            ' 150 characters, and 151 characters throw ArgumentException.
            Me.columnProfile_Address1.MaxLength = 150
            Me.columnProfile_Address2.MaxLength = 150
            Me.columnProfile_State.MaxLength = 50
            Me.columnProfile_Zip.MaxLength = 50
            ' County allows 75 characters. This is the only limit of that size among the columns.
            Me.columnProfile_County.MaxLength = 75
            Me.columnProfile_FirstName.MaxLength = 100
            Me.columnProfile_LastName.MaxLength = 100
            Me.columnProfile_Title.MaxLength = 50
            ' Once a row is part of the table, the base class refuses changes to a ReadOnly
            ' column. The typed setter and SetRelation_TitleNull then throw rather than write.
            Me.columnRelation_Title.ReadOnly = true
            Me.columnRelation_Title.MaxLength = 100
            ' Gender has the smallest limit here, 20 characters.
            Me.columnProfile_Gender.MaxLength = 20
            Me.columnProfile_Email.MaxLength = 150
            ' MC_ReportName is protected the same way as Relation_Title, which also affects its
            ' setter and SetMC_ReportNameNull.
            Me.columnMC_ReportName.ReadOnly = true
            Me.columnMC_ReportName.MaxLength = 150
            Me.columnProfile_Fax.MaxLength = 50
            Me.columnProfile_WorkPhone.MaxLength = 50
            Me.columnProfile_Username.MaxLength = 50
            ' No MaxLength is set for Profile_City or Profile_CellPhone, and MaxLength does not
            ' apply to the Date column.
            Me.columnProfile_Password.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewProfile_ViewRow() As Profile_ViewRow
            ' Returns a detached typed row. Values can be filled in before AddProfile_ViewRow puts
            ' the row into the table.
            Return CType(Me.NewRow,Profile_ViewRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row this table creates goes through here, which is what the casts in Item,
            ' NewProfile_ViewRow and the event overrides rely on.
            Return New Profile_ViewRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Reports the typed row class to the base, so the base's row storage and helpers work
            ' with Profile_ViewRow.
            Return GetType(Profile_ViewRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base is called first, so untyped RowChanged subscribers run before the typed
            ' Profile_ViewRowChanged event is raised.
            MyBase.OnRowChanged(e)
            RaiseEvent Profile_ViewRowChanged(Me, New Profile_ViewRowChangeEvent(CType(e.Row,Profile_ViewRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' Raised after the base handlers, so any exception from an untyped RowChanging
            ' subscriber stops the change before typed subscribers are told.
            RaiseEvent Profile_ViewRowChanging(Me, New Profile_ViewRowChangeEvent(CType(e.Row,Profile_ViewRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' The typed event carries the same row and DataRowAction as the base event, wrapped in
            ' a Profile_ViewRowChangeEvent.
            RaiseEvent Profile_ViewRowDeleted(Me, New Profile_ViewRowChangeEvent(CType(e.Row,Profile_ViewRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' Raised before the deletion is completed, while the row's current values can still be
            ' read through the typed properties.
            RaiseEvent Profile_ViewRowDeleting(Me, New Profile_ViewRowChangeEvent(CType(e.Row,Profile_ViewRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveProfile_ViewRow(ByVal row As Profile_ViewRow)
            ' Rows.Remove takes the row out of the table immediately, instead of marking it
            ' Deleted the way Delete would. No pending deletion remains for an update to apply.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' This is the method named in the table's XmlSchemaProviderAttribute. It describes the
            ' table as an element holding a schema followed by a diffgram.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsProfileNA = New dsProfileNA()
            ' The first wildcard admits any number of elements, zero or more, from the XML Schema
            ' namespace, processed laxly. This is where an inline schema can appear.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how an XmlSchemaAny expresses an unbounded maxOccurs.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The second wildcard admits elements from the diffgram namespace, where the row data
            ' and its change state are written.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 with the default MaxOccurs of 1 requires exactly one diffgram element
            ' after the optional schema.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed namespace attribute ties the element to this DataSet's namespace, read
            ' from the fresh dsProfileNA instance made above.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' The fixed tableTypeName attribute records which typed table class the element
            ' describes.
            attribute2.FixedValue = "Profile_ViewDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The same byte-comparison check as in GetTypedDataSetSchema decides whether the
            ' DataSet schema still has to be added to xs.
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
                        ' Only equal-length serialisations are compared byte by byte; a length
                        ' difference skips the candidate at once.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' When the loop reaches the end of s1, the schema counts as already
                            ' present, and the type is returned without adding it again.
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
            ' The DataSet schema holding this table's definition is added only when no matching
            ' copy was found in xs.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Profile_ViewRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table is cached once at construction. Every property reaches its column
        ''' through this field rather than through the base Table.
        ''' </summary>
        Private tableProfile_View As Profile_ViewDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The base constructor has attached the row to its table through the builder. Because
            ' only Profile_ViewDataTable creates these rows, the cast holds.
            Me.tableProfile_View = CType(Me.Table,Profile_ViewDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_Address1() As String
            Get
                Try 
                    ' A DBNull value fails the cast to String with InvalidCastException, which is
                    ' rethrown as StrongTypingException. Call IsProfile_Address1Null first when
                    ' the value may be missing.
                    Return CType(Me(Me.tableProfile_View.Profile_Address1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_Address1' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning through the indexer applies the column's checks, here the
                ' 150-character MaxLength, and raises the table's change events.
                Me(Me.tableProfile_View.Profile_Address1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_Address2() As String
            Get
                Try 
                    ' Reading a missing second address line throws StrongTypingException, so check
                    ' IsProfile_Address2Null before reading this value.
                    Return CType(Me(Me.tableProfile_View.Profile_Address2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_Address2' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfile_View.Profile_Address2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_State() As String
            Get
                Try 
                    ' The cast fails only on DBNull, because the column holds String values. The
                    ' resulting exception names the column and table in its message.
                    Return CType(Me(Me.tableProfile_View.Profile_StateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_State' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                ' Values longer than 50 characters are rejected by the column's MaxLength before
                ' they are stored.
                Me(Me.tableProfile_View.Profile_StateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_Zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfile_View.Profile_ZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_Zip' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                ' Zip is stored as a String limited to 50 characters, so leading zeros and mixed
                ' formats are kept as given.
                Me(Me.tableProfile_View.Profile_ZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_County() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfile_View.Profile_CountyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_County' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                ' The 75-character County limit applies to this setter.
                Me(Me.tableProfile_View.Profile_CountyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_FirstName() As String
            Get
                Try 
                    ' Like every String getter here, this throws StrongTypingException for DBNull
                    ' instead of returning Nothing or an empty string.
                    Return CType(Me(Me.tableProfile_View.Profile_FirstNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_FirstName' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfile_View.Profile_FirstNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_LastName() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfile_View.Profile_LastNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_LastName' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                ' Last names longer than 100 characters are rejected by the column before they are
                ' stored.
                Me(Me.tableProfile_View.Profile_LastNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_Title() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfile_View.Profile_TitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_Title' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfile_View.Profile_TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Relation_Title() As String
            Get
                Try 
                    ' Reading works on any row, but the column is ReadOnly, so the setter below
                    ' works only while the row is detached.
                    Return CType(Me(Me.tableProfile_View.Relation_TitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Relation_Title' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                ' Once the row is in the table, this assignment is refused because the column is
                ' ReadOnly.
                Me(Me.tableProfile_View.Relation_TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_BirthDate() As Date
            Get
                Try 
                    ' Date is a value type, so DBNull cannot be cast to it. A missing birth date
                    ' throws StrongTypingException; use IsProfile_BirthDateNull to test first.
                    Return CType(Me(Me.tableProfile_View.Profile_BirthDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_BirthDate' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                ' The base converts the assigned Date into the column's Date type. No length limit
                ' applies.
                Me(Me.tableProfile_View.Profile_BirthDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_Gender() As String
            Get
                Try 
                    ' Gender values beyond 20 characters fail on set, but reading is limited only
                    ' by DBNull.
                    Return CType(Me(Me.tableProfile_View.Profile_GenderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_Gender' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfile_View.Profile_GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_Email() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfile_View.Profile_EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_Email' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                ' Email uses the 150-character limit, the same as the address lines and
                ' MC_ReportName.
                Me(Me.tableProfile_View.Profile_EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MC_ReportName() As String
            Get
                Try 
                    ' Reads the ReadOnly report-name column. As elsewhere, DBNull is reported as
                    ' StrongTypingException.
                    Return CType(Me(Me.tableProfile_View.MC_ReportNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MC_ReportName' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                ' Refused for rows already in the table because the column is ReadOnly, the same
                ' as Relation_Title.
                Me(Me.tableProfile_View.MC_ReportNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_Fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfile_View.Profile_FaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_Fax' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfile_View.Profile_FaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_WorkPhone() As String
            Get
                Try 
                    ' The work phone number is kept as text up to 50 characters, so its formatting
                    ' is stored exactly as supplied.
                    Return CType(Me(Me.tableProfile_View.Profile_WorkPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_WorkPhone' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfile_View.Profile_WorkPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_Username() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfile_View.Profile_UsernameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_Username' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                ' Username values are checked against the 50-character limit on assignment.
                Me(Me.tableProfile_View.Profile_UsernameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_Password() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfile_View.Profile_PasswordColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_Password' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                ' The password is stored through the indexer like any other String column, subject
                ' only to its 50-character limit.
                Me(Me.tableProfile_View.Profile_PasswordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_City() As String
            Get
                Try 
                    ' The city column has no MaxLength, so any string length is accepted; DBNull
                    ' still makes this getter throw.
                    Return CType(Me(Me.tableProfile_View.Profile_CityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_City' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfile_View.Profile_CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_CellPhone() As String
            Get
                Try 
                    ' The cell phone column is the last one in InitClass order, so it fills the
                    ' final ItemArray position in AddProfile_ViewRow.
                    Return CType(Me(Me.tableProfile_View.Profile_CellPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_CellPhone' in table 'Profile_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfile_View.Profile_CellPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_Address1Null() As Boolean
            ' IsNull tests the stored value for DBNull. This is the check that lets callers avoid
            ' the StrongTypingException thrown by the getter.
            Return Me.IsNull(Me.tableProfile_View.Profile_Address1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_Address1Null()
            ' Writes Convert.DBNull through the indexer. Afterwards the getter throws and
            ' IsProfile_Address1Null returns True.
            Me(Me.tableProfile_View.Profile_Address1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_Address2Null() As Boolean
            Return Me.IsNull(Me.tableProfile_View.Profile_Address2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_Address2Null()
            Me(Me.tableProfile_View.Profile_Address2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_StateNull() As Boolean
            Return Me.IsNull(Me.tableProfile_View.Profile_StateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_StateNull()
            Me(Me.tableProfile_View.Profile_StateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_ZipNull() As Boolean
            ' Test this before reading Profile_Zip from rows loaded with missing values.
            Return Me.IsNull(Me.tableProfile_View.Profile_ZipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_ZipNull()
            Me(Me.tableProfile_View.Profile_ZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_CountyNull() As Boolean
            Return Me.IsNull(Me.tableProfile_View.Profile_CountyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_CountyNull()
            Me(Me.tableProfile_View.Profile_CountyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_FirstNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile_View.Profile_FirstNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_FirstNameNull()
            Me(Me.tableProfile_View.Profile_FirstNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_LastNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile_View.Profile_LastNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_LastNameNull()
            Me(Me.tableProfile_View.Profile_LastNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_TitleNull() As Boolean
            Return Me.IsNull(Me.tableProfile_View.Profile_TitleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_TitleNull()
            Me(Me.tableProfile_View.Profile_TitleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRelation_TitleNull() As Boolean
            ' Reading the null state works on any row, even though the column itself is ReadOnly.
            Return Me.IsNull(Me.tableProfile_View.Relation_TitleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRelation_TitleNull()
            ' Like the setter, this write is refused once the row is in the table because
            ' Relation_Title is ReadOnly.
            Me(Me.tableProfile_View.Relation_TitleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_BirthDateNull() As Boolean
            ' Test this before reading Profile_BirthDate, because the Date getter cannot represent
            ' a missing value.
            Return Me.IsNull(Me.tableProfile_View.Profile_BirthDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_BirthDateNull()
            ' Storing DBNull is the only way to clear a birth date, since a Date cannot be
            ' assigned Nothing as a missing value.
            Me(Me.tableProfile_View.Profile_BirthDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_GenderNull() As Boolean
            Return Me.IsNull(Me.tableProfile_View.Profile_GenderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_GenderNull()
            Me(Me.tableProfile_View.Profile_GenderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_EmailNull() As Boolean
            Return Me.IsNull(Me.tableProfile_View.Profile_EmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_EmailNull()
            Me(Me.tableProfile_View.Profile_EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMC_ReportNameNull() As Boolean
            Return Me.IsNull(Me.tableProfile_View.MC_ReportNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMC_ReportNameNull()
            ' This write hits the same ReadOnly restriction as the MC_ReportName setter on rows
            ' already in the table.
            Me(Me.tableProfile_View.MC_ReportNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_FaxNull() As Boolean
            Return Me.IsNull(Me.tableProfile_View.Profile_FaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_FaxNull()
            Me(Me.tableProfile_View.Profile_FaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_WorkPhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile_View.Profile_WorkPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_WorkPhoneNull()
            Me(Me.tableProfile_View.Profile_WorkPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_UsernameNull() As Boolean
            Return Me.IsNull(Me.tableProfile_View.Profile_UsernameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_UsernameNull()
            Me(Me.tableProfile_View.Profile_UsernameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_PasswordNull() As Boolean
            ' The check reads only the null state, not the stored string.
            Return Me.IsNull(Me.tableProfile_View.Profile_PasswordColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_PasswordNull()
            Me(Me.tableProfile_View.Profile_PasswordColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_CityNull() As Boolean
            Return Me.IsNull(Me.tableProfile_View.Profile_CityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_CityNull()
            Me(Me.tableProfile_View.Profile_CityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_CellPhoneNull() As Boolean
            Return Me.IsNull(Me.tableProfile_View.Profile_CellPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_CellPhoneNull()
            ' Clears the last column. From then on, the getter throws until a new value is
            ' assigned.
            Me(Me.tableProfile_View.Profile_CellPhoneColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Profile_ViewRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The row the event concerns. It is passed in by the table's event overrides and never
        ''' changed afterwards.
        ''' </summary>
        Private eventRow As Profile_ViewRow
        
        ''' <summary>
        ''' The DataRowAction reported by the base event, such as Add, Change or Delete, copied
        ''' unchanged.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Profile_ViewRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            ' Both values are stored at construction. The read-only properties below are the only
            ' way to get them back.
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Profile_ViewRow
            Get
                ' Returns the typed row cast by the table's event overrides. After a deletion its
                ' current values cannot be read.
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                ' Lets subscribers to the shared handler type tell which kind of change raised the
                ' event.
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace
