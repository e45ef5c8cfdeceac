' Holds one set of web menu style settings in memory as a typed ADO.NET DataSet with a single
' table, WebMenuStyle. Its 44 columns are an auto-numbered ID, general font, colour, border, size,
' image and offset settings, and two parallel groups prefixed HoverStyle and MenuStyle.
' dsWebMenuStyle owns the table and keeps its tableWebMenuStyle field pointed at whatever table
' named WebMenuStyle is in Tables. It rebinds that field through InitVars after construction,
' cloning, deserialization, XML reads and table removal. WebMenuStyleDataTable defines the
' columns, keys and typed events, and WebMenuStyleRow exposes each column as a typed property.
' Callers should test the IsXxxNull functions before reading a nullable column, because those
' getters throw StrongTypingException on DBNull.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsWebMenuStyle"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsWebMenuStyle
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Typed handle to the table named WebMenuStyle in Tables, returned by the WebMenuStyle
    ''' property. InitClass sets it and InitVars refreshes it by name. It becomes Nothing when no
    ''' table of that name exists, for example after Reset or a removal handled by SchemaChanged.
    ''' </summary>
    Private tableWebMenuStyle As WebMenuStyleDataTable
    
    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode property; it starts at
    ''' IncludeSchema and InitClass sets the same value again. Serialization reads it through the
    ''' property to decide whether schema text travels with the data, and Clone copies it to the new
    ''' instance.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds an empty set whose schema comes from InitClass, then starts watching the Tables and
    ''' Relations collections. This lets the typed table field follow later removals.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        ' BeginInit and EndInit bracket InitClass so the names, namespace and table are set up as
        ' one initialization phase rather than as separate live changes.
        Me.BeginInit
        Me.InitClass
        ' One handler serves both collections. It is attached only after InitClass, so the initial
        ' Add of the table is never seen, and SchemaChanged reacts only to Remove actions anyway.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Rebuilds the set during deserialization. It takes one of two paths: binary payloads, where
    ''' the base has already restored the tables, and XML payloads, where the schema and data are
    ''' read from named entries in info. Both paths end with the SchemaChanged handler attached to
    ''' Tables and Relations.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' Passing False tells the base not to build the schema from info itself, so the code below
        ' decides how the schema is restored.
        MyBase.New(info, context, false)
        ' In binary form the base has already recreated the tables, including this typed table
        ' through its own serialization constructor. That constructor rebinds its column fields,
        ' so only the table field is refreshed here, using InitVars(False).
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            ' The early return skips the XML schema handling below, which would otherwise try to
            ' add a second WebMenuStyle table.
            Return
        End If
        ' The XML path stores the schema as text under the entry name XmlSchema; it is parsed here
        ' in both branches below.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema the schema is first loaded into a scratch plain DataSet, so this
        ' instance can keep its own typed table class instead of receiving a plain DataTable.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
			Dim t As Global.System.Data.DataTable
			' If the parsed schema contains WebMenuStyle, a typed shell table copying its name and
			' settings is added first. The later Merge then finds an existing
			' WebMenuStyleDataTable and adds the columns to it. If the schema lacks the table,
			' none is added and tableWebMenuStyle stays Nothing.
			t = ds.Tables("WebMenuStyle")
			if Not t Is Nothing Then
				MyBase.Tables.Add(New WebMenuStyleDataTable(t))
			End If
			' Copies the set-level settings from the parsed schema, so a round trip keeps the
			' sender's name, prefix, namespace, locale, case sensitivity and constraint
			' enforcement.
			Me.DataSetName = ds.DataSetName
			Me.Prefix = ds.Prefix
			Me.Namespace = ds.Namespace
			Me.Locale = ds.Locale
			Me.CaseSensitive = ds.CaseSensitive
			Me.EnforceConstraints = ds.EnforceConstraints
			' MissingSchemaAction.Add brings the columns into the typed shell and adds any other
			' tables from the scratch set. PreserveChanges False lets incoming values win.
			Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
			' Must run after Merge, because only then do the columns named ID, FontName and so on
			' exist for InitVars to look up.
			Me.InitVars
        Else
            ' With ExcludeSchema the schema text is read straight into this instance.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only now, because it needs the columns created by the schema steps
        ' above.
        Me.GetSerializationData(info, context)
        ' Reattaches the SchemaChanged handler that the public constructor attaches, so a
        ' deserialized set also rebinds its table field when a table is removed.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Typed access to the single table. It returns the cached field rather than looking the table
    ''' up, so it is only as current as the last InitVars call and is Nothing when the table is
    ''' absent.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WebMenuStyle() As WebMenuStyleDataTable
        Get
            Return Me.tableWebMenuStyle
        End Get
    End Property
    
    ''' <summary>
    ''' Overrides the base property so that the mode lives in _schemaSerializationMode. The base
    ''' serialization code and Clone read the mode through this property.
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
    ''' Returns the same collection as the base, but is hidden from designer serialization so the
    ''' designer writes no code for the table list; the typed property exposes the table instead.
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
    ''' Same collection as the base, hidden from designer serialization. InitClass defines no
    ''' relations, so this is empty unless a loaded schema or a caller adds some.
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
    ''' Rebuilds the schema exactly as the public constructor does, through InitClass between
    ''' BeginInit and EndInit. Unlike that constructor, it does not attach the SchemaChanged
    ''' handler.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Copies the schema but not the rows. The base Clone creates the new instance and copies its
    ''' tables, and InitVars then points the copy's fields at its own table instead of leaving them
    ''' as InitClass set them.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsWebMenuStyle = CType(MyBase.Clone,dsWebMenuStyle)
        cln.InitVars
        ' The mode lives in a field of this class, so it is copied explicitly. Without this line,
        ' a clone of a set switched to ExcludeSchema would keep the IncludeSchema value that
        ' InitClass gives every new instance.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False keeps designer serialization from writing the Tables collection, matching
    ''' the Hidden attribute on the shadowed Tables property.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Returning False keeps designer serialization from writing the Relations collection, just as
    ''' the Tables override does for tables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reads the set from XML through the IXmlSerializable path, with the same typed-table handling
    ''' as the deserialization constructor. With IncludeSchema the whole document, schema and data,
    ''' is parsed into a scratch set and merged in; otherwise ReadXml loads it directly.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset removes the current tables; each removal triggers SchemaChanged, which nulls
            ' tableWebMenuStyle until InitVars runs again below.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' The scratch set reads both the inline schema and the rows, so the Merge below brings
            ' the data across as well as the columns.
            ds.ReadXml(reader)
			Dim t As Global.System.Data.DataTable
			t = ds.Tables("WebMenuStyle")
			if Not t Is Nothing Then
				' Adds a typed shell before merging, as in the deserialization constructor, so the
				' merged columns and rows land in a WebMenuStyleDataTable.
				MyBase.Tables.Add(New WebMenuStyleDataTable(t))
			End If
			Me.DataSetName = ds.DataSetName
			Me.Prefix = ds.Prefix
			Me.Namespace = ds.Namespace
			Me.Locale = ds.Locale
			Me.CaseSensitive = ds.CaseSensitive
			Me.EnforceConstraints = ds.EnforceConstraints
			' PreserveChanges False and MissingSchemaAction.Add: the scratch set's columns are
			' added to the typed shell and its rows are copied in.
			Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
			Me.InitVars
        Else
            ' Without inline schema the reader's data goes into the existing schema; InitVars then
            ' rebinds the fields in case the read changed the tables.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces the set's schema as an XmlSchema object by writing it to memory and reading it
    ''' back. GetTypedDataSetSchema and GetTypedTableSchema call this to register the schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds the stream after writing; without this the reader would start at the end and
        ' parse nothing.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Shorthand that refreshes both the table field and the table's column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Re-reads the table field by name. When initTable is True, it also has the table rebind its
    ''' column fields. Passing False is for callers whose table has already done that.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' The lookup returns Nothing when no table has this name. If one exists but is a plain
        ' DataTable, the cast throws InvalidCastException, which is why every load path adds a
        ' typed shell first.
        Me.tableWebMenuStyle = CType(MyBase.Tables("WebMenuStyle"),WebMenuStyleDataTable)
        If (initTable = true) Then
            ' Guards the Nothing case, so InitVars can run safely after the table has been
            ' removed.
            If (Not (Me.tableWebMenuStyle) Is Nothing) Then
                Me.tableWebMenuStyle.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Gives a new instance its fixed identity and one typed table. EnforceConstraints True makes
    ''' the unique ID constraint defined in the table's InitClass apply when rows are added.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsWebMenuStyle"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsWebMenuStyle.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Creates the typed table, whose own constructor builds all 44 columns, then stores it and
        ' adds it to Tables.
        Me.tableWebMenuStyle = New WebMenuStyleDataTable()
        MyBase.Tables.Add(Me.tableWebMenuStyle)
    End Sub
    
    ''' <summary>
    ''' ShouldSerialize pattern for the WebMenuStyle property; returning False keeps designer
    ''' serialization from writing the table as a property value.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeWebMenuStyle() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Called when a table or relation is added, removed or refreshed. Only Remove matters:
    ''' InitVars re-reads the table by name, so a removed WebMenuStyle table leaves the field
    ''' Nothing instead of pointing at a detached table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider named in the class's XmlSchemaProvider attribute. It returns a complex type
    ''' that accepts any element in the set's namespace, and it registers the full set schema in xs
    ''' unless a byte-identical schema is already there for that namespace.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A throwaway instance supplies the namespace and the schema exactly as a freshly
        ' constructed set would produce them.
        Dim ds As dsWebMenuStyle = New dsWebMenuStyle()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Only schemas already registered under the same target namespace are compared; otherwise
        ' the set's schema is simply added below.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' The set's schema is written once into s1 and reused against every candidate.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' s2 is truncated before each candidate is written, so leftover bytes from a
                    ' longer earlier schema cannot affect the comparison.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Schemas of different byte lengths cannot match, so only equal-length
                    ' candidates are compared byte by byte.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Walks both streams one byte at a time; AndAlso stops before reading past
                        ' s1's end. For two 10-byte schemas that first differ at index 4, the loop
                        ' stops with s1.Position at 5, the check below fails, and the next
                        ' candidate is tried.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))

                        Loop
                        ' Reaching the end of s1 means every compared byte matched, so the
                        ' existing schema is reused and nothing is added to xs.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' The Finally block closes both memory streams whether the search returns early,
                ' ends normally or throws.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' No identical schema was found, so the set's schema is added to the caller's schema set
        ' before the type is returned.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Handler signature for the four typed row events on WebMenuStyleDataTable; the argument
    ''' carries the typed row and the DataRowAction.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub WebMenuStyleRowChangeEventHandler(ByVal sender As Object, ByVal e As WebMenuStyleRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class WebMenuStyleDataTable
        Inherits Global.System.Data.TypedTableBase(Of WebMenuStyleRow)
        
        ''' <summary>
        ''' Typed table of menu style rows; TypedTableBase makes it enumerable as WebMenuStyleRow.
        ''' Each column field below caches a DataColumn so that row properties can index by column
        ''' object. InitClass creates the columns and InitVars re-reads them by name after cloning
        ''' or deserialization. This one holds the auto-incrementing primary key.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The FontName, ForeColor, BackColor, BorderColor and BorderStyle columns declared from
        ''' here on are strings limited to 25 characters by InitClass.
        ''' </summary>
        Private columnFontName As Global.System.Data.DataColumn
        
        Private columnFontBold As Global.System.Data.DataColumn
        
        Private columnFontItalic As Global.System.Data.DataColumn
        
        Private columnFontUnderline As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Integer column for the general font size; like the other Integer columns it has no
        ''' MaxLength and accepts DBNull.
        ''' </summary>
        Private columnFontSize As Global.System.Data.DataColumn
        
        Private columnForeColor As Global.System.Data.DataColumn
        
        Private columnBackColor As Global.System.Data.DataColumn
        
        Private columnBorderColor As Global.System.Data.DataColumn
        
        Private columnBorderStyle As Global.System.Data.DataColumn
        
        Private columnBorderWidth As Global.System.Data.DataColumn
        
        Private columnHeight As Global.System.Data.DataColumn
        
        Private columnWidth As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Integer column; its name is used as it stands by every accessor and by InitVars, so any
        ''' rename must change all of them together.
        ''' </summary>
        Private columnDissapearAfter As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' This and the next two URL columns are strings given a far larger MaxLength than the
        ''' 25-character style strings.
        ''' </summary>
        Private columnBottomSeperatorImageURL As Global.System.Data.DataColumn
        
        Private columnTopSeperatorImageURL As Global.System.Data.DataColumn
        
        Private columnPopOutImageURL As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Boolean flag column that sits between the URL columns and the offsets, at array index 17
        ''' in AddWebMenuStyleRow.
        ''' </summary>
        Private columnEnableDefaultPopOutImage As Global.System.Data.DataColumn

        ''' <summary>
        ''' The two offset columns are Integers, stored at array indexes 18 and 19 in
        ''' AddWebMenuStyleRow.
        ''' </summary>
        Private columnHorizontalOffSet As Global.System.Data.DataColumn

        Private columnVerticalOffSet As Global.System.Data.DataColumn

        ''' <summary>
        ''' Start of the twelve HoverStyle columns, which repeat the general back colour, border,
        ''' font, fore colour and size settings under a HoverStyle prefix, in the order used by
        ''' AddWebMenuStyleRow (indexes 20 to 31).
        ''' </summary>
        Private columnHoverStyleBackColor As Global.System.Data.DataColumn
        
        Private columnHoverStyleBorderColor As Global.System.Data.DataColumn
        
        Private columnHoverStyleBorderStyle As Global.System.Data.DataColumn
        
        Private columnHoverStyleBorderWidth As Global.System.Data.DataColumn
        
        Private columnHoverStyleFontName As Global.System.Data.DataColumn
        
        Private columnHoverStyleFontBold As Global.System.Data.DataColumn
        
        Private columnHoverStyleFontItalic As Global.System.Data.DataColumn
        
        Private columnHoverStyleFontUnderline As Global.System.Data.DataColumn
        
        Private columnHoverStyleFontSize As Global.System.Data.DataColumn
        
        Private columnHoverStyleForeColor As Global.System.Data.DataColumn
        
        Private columnHoverStyleHeight As Global.System.Data.DataColumn
        
        Private columnHoverStyleWidth As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Start of the twelve MenuStyle columns, the same set of settings as the HoverStyle group
        ''' under a MenuStyle prefix, at array indexes 32 to 43.
        ''' </summary>
        Private columnMenuStyleBackColor As Global.System.Data.DataColumn
        
        Private columnMenuStyleBorderColor As Global.System.Data.DataColumn
        
        Private columnMenuStyleBorderStyle As Global.System.Data.DataColumn
        
        Private columnMenuStyleBorderWidth As Global.System.Data.DataColumn
        
        Private columnMenuStyleFontName As Global.System.Data.DataColumn
        
        Private columnMenuStyleFontBold As Global.System.Data.DataColumn
        
        Private columnMenuStyleFontItalic As Global.System.Data.DataColumn
        
        Private columnMenuStyleFontUnderline As Global.System.Data.DataColumn
        
        Private columnMenuStyleFontSize As Global.System.Data.DataColumn
        
        Private columnMenuStyleForeColor As Global.System.Data.DataColumn
        
        Private columnMenuStyleHeight As Global.System.Data.DataColumn
        
        Private columnMenuStyleWidth As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates a standalone typed table. TableName is set before InitClass so that the table
        ''' already carries its schema name while its columns and constraint are added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "WebMenuStyle"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Builds an empty typed shell from a parsed template table, with no columns yet; the
        ''' owning set's Merge supplies those. Settings are copied only where the template differs
        ''' from its own DataSet, so values the template inherits stay inherited here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Reads table.DataSet, so the template must belong to a set; the load paths in
            ' dsWebMenuStyle always pass a table taken from a scratch DataSet.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture names through ToString rather than by
            ' reference.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' The base restores columns and rows from the serialized payload, and InitVars then binds
        ''' the column fields to them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column property returns the field cached by InitClass or InitVars. It is Nothing if
        ''' the schema in use lacks that column name, and row accessors use it to index values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FontNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFontName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FontBoldColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFontBold
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FontItalicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFontItalic
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FontUnderlineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFontUnderline
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFontSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnForeColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBackColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BorderColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBorderColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BorderStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBorderStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BorderWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBorderWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DissapearAfterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDissapearAfter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BottomSeperatorImageURLColumn() As Global.System.Data.DataColumn
            Get
                ' The image URL column properties expose the three long-text columns; their
                ' MaxLength is set in InitClass.
                Return Me.columnBottomSeperatorImageURL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TopSeperatorImageURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTopSeperatorImageURL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PopOutImageURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPopOutImageURL
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the Boolean flag column; rows read it through EnableDefaultPopOutImage after
        ''' checking IsEnableDefaultPopOutImageNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EnableDefaultPopOutImageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnableDefaultPopOutImage
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HorizontalOffSetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHorizontalOffSet
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VerticalOffSetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVerticalOffSet
            End Get
        End Property

        ''' <summary>
        ''' First of the HoverStyle column properties; each mirrors a general style column and
        ''' returns the field bound by InitVars.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HoverStyleBackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoverStyleBackColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HoverStyleBorderColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoverStyleBorderColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HoverStyleBorderStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoverStyleBorderStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HoverStyleBorderWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoverStyleBorderWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HoverStyleFontNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoverStyleFontName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HoverStyleFontBoldColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoverStyleFontBold
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HoverStyleFontItalicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoverStyleFontItalic
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HoverStyleFontUnderlineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoverStyleFontUnderline
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HoverStyleFontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoverStyleFontSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HoverStyleForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoverStyleForeColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HoverStyleHeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoverStyleHeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HoverStyleWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoverStyleWidth
            End Get
        End Property
        
        ''' <summary>
        ''' First of the MenuStyle column properties, parallel to the HoverStyle group above.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MenuStyleBackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenuStyleBackColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MenuStyleBorderColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenuStyleBorderColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MenuStyleBorderStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenuStyleBorderStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MenuStyleBorderWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenuStyleBorderWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MenuStyleFontNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenuStyleFontName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MenuStyleFontBoldColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenuStyleFontBold
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MenuStyleFontItalicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenuStyleFontItalic
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MenuStyleFontUnderlineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenuStyleFontUnderline
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MenuStyleFontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenuStyleFontSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MenuStyleForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenuStyleForeColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MenuStyleHeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenuStyleHeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MenuStyleWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenuStyleWidth
            End Get
        End Property
        
        ''' <summary>
        ''' Number of rows in the collection, including rows marked Deleted that have not yet been
        ''' accepted, since it reads Rows.Count directly.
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
        ''' Typed indexer by position. The cast succeeds because NewRowFromBuilder makes every row a
        ''' WebMenuStyleRow, and an index outside 0 to Count-1 throws from the row collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As WebMenuStyleRow
            Get
                Return CType(Me.Rows(index),WebMenuStyleRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterpart of RowChanging, raised by OnRowChanging after the base event with the
        ''' row already cast to WebMenuStyleRow.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebMenuStyleRowChanging As WebMenuStyleRowChangeEventHandler
        
        ''' <summary>
        ''' Typed counterpart of RowChanged, raised from OnRowChanged after the base event.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebMenuStyleRowChanged As WebMenuStyleRowChangeEventHandler
        
        ''' <summary>
        ''' Typed counterpart of RowDeleting, raised from OnRowDeleting.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebMenuStyleRowDeleting As WebMenuStyleRowChangeEventHandler
        
        ''' <summary>
        ''' Typed counterpart of RowDeleted, raised from OnRowDeleted.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebMenuStyleRowDeleted As WebMenuStyleRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row created by NewWebMenuStyleRow. A row from another table, or one already
        ''' added, is rejected by the row collection with an exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddWebMenuStyleRow(ByVal row As WebMenuStyleRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and adds a row in one call. The arguments map one-to-one onto columns 1
        ''' to 43 in the order InitClass adds them, and ID is left for the auto-increment.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddWebMenuStyleRow(  _
                    ByVal FontName As String,  _
                    ByVal FontBold As Boolean,  _
                    ByVal FontItalic As Boolean,  _
                    ByVal FontUnderline As Boolean,  _
                    ByVal FontSize As Integer,  _
                    ByVal ForeColor As String,  _
                    ByVal BackColor As String,  _
                    ByVal BorderColor As String,  _
                    ByVal BorderStyle As String,  _
                    ByVal BorderWidth As Integer,  _
                    ByVal Height As Integer,  _
                    ByVal Width As Integer,  _
                    ByVal DissapearAfter As Integer,  _
                    ByVal BottomSeperatorImageURL As String,  _
                    ByVal TopSeperatorImageURL As String,  _
                    ByVal PopOutImageURL As String,  _
                    ByVal EnableDefaultPopOutImage As Boolean,  _
                    ByVal HorizontalOffSet As Integer,  _
                    ByVal VerticalOffSet As Integer, _
                    ByVal HoverStyleBackColor As String,  _
                    ByVal HoverStyleBorderColor As String,  _
                    ByVal HoverStyleBorderStyle As String,  _
                    ByVal HoverStyleBorderWidth As Integer,  _
                    ByVal HoverStyleFontName As String,  _
                    ByVal HoverStyleFontBold As Boolean,  _
                    ByVal HoverStyleFontItalic As Boolean,  _
                    ByVal HoverStyleFontUnderline As Boolean,  _
                    ByVal HoverStyleFontSize As Integer,  _
                    ByVal HoverStyleForeColor As String,  _
                    ByVal HoverStyleHeight As Integer,  _
                    ByVal HoverStyleWidth As Integer,  _
                    ByVal MenuStyleBackColor As String,  _
                    ByVal MenuStyleBorderColor As String,  _
                    ByVal MenuStyleBorderStyle As String,  _
                    ByVal MenuStyleBorderWidth As Integer,  _
                    ByVal MenuStyleFontName As String,  _
                    ByVal MenuStyleFontBold As Boolean,  _
                    ByVal MenuStyleFontItalic As Boolean,  _
                    ByVal MenuStyleFontUnderline As Boolean,  _
                    ByVal MenuStyleFontSize As Integer,  _
                    ByVal MenuStyleForeColor As String,  _
                    ByVal MenuStyleHeight As Integer,  _
                    ByVal MenuStyleWidth As Integer) As WebMenuStyleRow
            ' NewRow runs through NewRowFromBuilder, so the cast to WebMenuStyleRow always holds,
            ' and the auto-increment assigns the next ID to the detached row.
            Dim rowWebMenuStyleRow As WebMenuStyleRow = CType(Me.NewRow,WebMenuStyleRow)
            ' Index 0 is Nothing so that ItemArray leaves the generated ID in place. The other 43
            ' positions must follow column order exactly; for example, Height goes in index 11 and
            ' MenuStyleWidth in index 43, so inserting a column in InitClass means inserting its
            ' value here at the same index.
            Dim columnValuesArray() As Object = New Object() {Nothing, FontName, FontBold, FontItalic, FontUnderline, FontSize, ForeColor, BackColor, BorderColor, BorderStyle, BorderWidth, Height, Width, DissapearAfter, BottomSeperatorImageURL, TopSeperatorImageURL, PopOutImageURL, EnableDefaultPopOutImage, HorizontalOffSet, VerticalOffSet, HoverStyleBackColor, HoverStyleBorderColor, HoverStyleBorderStyle, HoverStyleBorderWidth, HoverStyleFontName, HoverStyleFontBold, HoverStyleFontItalic, HoverStyleFontUnderline, HoverStyleFontSize, HoverStyleForeColor, HoverStyleHeight, HoverStyleWidth, MenuStyleBackColor, MenuStyleBorderColor, MenuStyleBorderStyle, MenuStyleBorderWidth, MenuStyleFontName, MenuStyleFontBold, MenuStyleFontItalic, MenuStyleFontUnderline, MenuStyleFontSize, MenuStyleForeColor, MenuStyleHeight, MenuStyleWidth}
            ' Setting ItemArray checks each value against its column, so an over-long 25-character
            ' string raises an exception before the row is added.
            rowWebMenuStyleRow.ItemArray = columnValuesArray
            ' Adding the row enforces the unique ID constraint and raises the RowChanging and
            ' RowChanged events with their typed counterparts.
            Me.Rows.Add(rowWebMenuStyleRow)
            Return rowWebMenuStyleRow
        End Function
        
        ''' <summary>
        ''' Looks a row up by primary key, which works because the constraint in InitClass marks ID
        ''' as the key. It returns Nothing when no row has that ID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As WebMenuStyleRow
            Return CType(Me.Rows.Find(New Object() {ID}),WebMenuStyleRow)
        End Function
        
        ''' <summary>
        ''' Copies the schema only. InitVars rebinds the copy's column fields, since they would
        ''' otherwise stay as the copy's own construction left them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As WebMenuStyleDataTable = CType(MyBase.Clone,WebMenuStyleDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Called by the base when it needs a fresh table of the same kind, as in Clone, so copies
        ''' stay typed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WebMenuStyleDataTable()
        End Function
        
        ''' <summary>
        ''' Re-reads every column field by name from the current column collection. It must run
        ''' after any schema change made outside InitClass, and each name must match the one used in
        ''' InitClass exactly, or the field becomes Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnFontName = MyBase.Columns("FontName")
            Me.columnFontBold = MyBase.Columns("FontBold")
            Me.columnFontItalic = MyBase.Columns("FontItalic")
            Me.columnFontUnderline = MyBase.Columns("FontUnderline")
            Me.columnFontSize = MyBase.Columns("FontSize")
            Me.columnForeColor = MyBase.Columns("ForeColor")
            Me.columnBackColor = MyBase.Columns("BackColor")
            Me.columnBorderColor = MyBase.Columns("BorderColor")
            Me.columnBorderStyle = MyBase.Columns("BorderStyle")
            Me.columnBorderWidth = MyBase.Columns("BorderWidth")
            Me.columnHeight = MyBase.Columns("Height")
            Me.columnWidth = MyBase.Columns("Width")
            Me.columnDissapearAfter = MyBase.Columns("DissapearAfter")
            Me.columnBottomSeperatorImageURL = MyBase.Columns("BottomSeperatorImageURL")
            Me.columnTopSeperatorImageURL = MyBase.Columns("TopSeperatorImageURL")
            Me.columnPopOutImageURL = MyBase.Columns("PopOutImageURL")
            Me.columnEnableDefaultPopOutImage = MyBase.Columns("EnableDefaultPopOutImage")
            Me.columnHorizontalOffSet = MyBase.Columns("HorizontalOffSet")
            Me.columnVerticalOffSet = MyBase.Columns("VerticalOffSet")
            Me.columnHoverStyleBackColor = MyBase.Columns("HoverStyleBackColor")
            Me.columnHoverStyleBorderColor = MyBase.Columns("HoverStyleBorderColor")
            Me.columnHoverStyleBorderStyle = MyBase.Columns("HoverStyleBorderStyle")
            Me.columnHoverStyleBorderWidth = MyBase.Columns("HoverStyleBorderWidth")
            Me.columnHoverStyleFontName = MyBase.Columns("HoverStyleFontName")
            Me.columnHoverStyleFontBold = MyBase.Columns("HoverStyleFontBold")
            Me.columnHoverStyleFontItalic = MyBase.Columns("HoverStyleFontItalic")
            Me.columnHoverStyleFontUnderline = MyBase.Columns("HoverStyleFontUnderline")
            Me.columnHoverStyleFontSize = MyBase.Columns("HoverStyleFontSize")
            Me.columnHoverStyleForeColor = MyBase.Columns("HoverStyleForeColor")
            Me.columnHoverStyleHeight = MyBase.Columns("HoverStyleHeight")
            Me.columnHoverStyleWidth = MyBase.Columns("HoverStyleWidth")
            Me.columnMenuStyleBackColor = MyBase.Columns("MenuStyleBackColor")
            Me.columnMenuStyleBorderColor = MyBase.Columns("MenuStyleBorderColor")
            Me.columnMenuStyleBorderStyle = MyBase.Columns("MenuStyleBorderStyle")
            Me.columnMenuStyleBorderWidth = MyBase.Columns("MenuStyleBorderWidth")
            Me.columnMenuStyleFontName = MyBase.Columns("MenuStyleFontName")
            Me.columnMenuStyleFontBold = MyBase.Columns("MenuStyleFontBold")
            Me.columnMenuStyleFontItalic = MyBase.Columns("MenuStyleFontItalic")
            Me.columnMenuStyleFontUnderline = MyBase.Columns("MenuStyleFontUnderline")
            Me.columnMenuStyleFontSize = MyBase.Columns("MenuStyleFontSize")
            Me.columnMenuStyleForeColor = MyBase.Columns("MenuStyleForeColor")
            Me.columnMenuStyleHeight = MyBase.Columns("MenuStyleHeight")
            Me.columnMenuStyleWidth = MyBase.Columns("MenuStyleWidth")
        End Sub
        
        ''' <summary>
        ''' Creates the 44 columns in the fixed order that AddWebMenuStyleRow relies on, then adds
        ''' the ID key constraint and the length limits. All columns map as XML elements.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' ID is an Integer column; its key, auto-increment and read-only settings are applied
            ' after all columns exist.
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            ' String columns such as FontName get a MaxLength of 25 further down.
            Me.columnFontName = New Global.System.Data.DataColumn("FontName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFontName)
            ' Boolean columns accept True, False or DBNull; the row getter for each throws if the
            ' value is DBNull.
            Me.columnFontBold = New Global.System.Data.DataColumn("FontBold", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFontBold)
            Me.columnFontItalic = New Global.System.Data.DataColumn("FontItalic", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFontItalic)
            Me.columnFontUnderline = New Global.System.Data.DataColumn("FontUnderline", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFontUnderline)
            ' Integer size columns have no range check here, so negative or zero sizes are stored
            ' as given.
            Me.columnFontSize = New Global.System.Data.DataColumn("FontSize", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFontSize)
            Me.columnForeColor = New Global.System.Data.DataColumn("ForeColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnForeColor)
            Me.columnBackColor = New Global.System.Data.DataColumn("BackColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBackColor)
            Me.columnBorderColor = New Global.System.Data.DataColumn("BorderColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBorderColor)
            Me.columnBorderStyle = New Global.System.Data.DataColumn("BorderStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBorderStyle)
            Me.columnBorderWidth = New Global.System.Data.DataColumn("BorderWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBorderWidth)
            Me.columnHeight = New Global.System.Data.DataColumn("Height", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeight)
            Me.columnWidth = New Global.System.Data.DataColumn("Width", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWidth)
            Me.columnDissapearAfter = New Global.System.Data.DataColumn("DissapearAfter", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDissapearAfter)
            ' URL columns are strings whose MaxLength is raised far above 25 at the end of this
            ' method.
            Me.columnBottomSeperatorImageURL = New Global.System.Data.DataColumn("BottomSeperatorImageURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBottomSeperatorImageURL)
            Me.columnTopSeperatorImageURL = New Global.System.Data.DataColumn("TopSeperatorImageURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTopSeperatorImageURL)
            Me.columnPopOutImageURL = New Global.System.Data.DataColumn("PopOutImageURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPopOutImageURL)
            Me.columnEnableDefaultPopOutImage = New Global.System.Data.DataColumn("EnableDefaultPopOutImage", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnableDefaultPopOutImage)
            Me.columnHorizontalOffSet = New Global.System.Data.DataColumn("HorizontalOffSet", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHorizontalOffSet)
            Me.columnVerticalOffSet = New Global.System.Data.DataColumn("VerticalOffSet", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVerticalOffSet)
            ' The HoverStyle group starts here and repeats the general style columns in the same
            ' order.
            Me.columnHoverStyleBackColor = New Global.System.Data.DataColumn("HoverStyleBackColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoverStyleBackColor)
            Me.columnHoverStyleBorderColor = New Global.System.Data.DataColumn("HoverStyleBorderColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoverStyleBorderColor)
            Me.columnHoverStyleBorderStyle = New Global.System.Data.DataColumn("HoverStyleBorderStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoverStyleBorderStyle)
            Me.columnHoverStyleBorderWidth = New Global.System.Data.DataColumn("HoverStyleBorderWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoverStyleBorderWidth)
            Me.columnHoverStyleFontName = New Global.System.Data.DataColumn("HoverStyleFontName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoverStyleFontName)
            Me.columnHoverStyleFontBold = New Global.System.Data.DataColumn("HoverStyleFontBold", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoverStyleFontBold)
            Me.columnHoverStyleFontItalic = New Global.System.Data.DataColumn("HoverStyleFontItalic", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoverStyleFontItalic)
            Me.columnHoverStyleFontUnderline = New Global.System.Data.DataColumn("HoverStyleFontUnderline", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoverStyleFontUnderline)
            Me.columnHoverStyleFontSize = New Global.System.Data.DataColumn("HoverStyleFontSize", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoverStyleFontSize)
            Me.columnHoverStyleForeColor = New Global.System.Data.DataColumn("HoverStyleForeColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoverStyleForeColor)
            Me.columnHoverStyleHeight = New Global.System.Data.DataColumn("HoverStyleHeight", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoverStyleHeight)
            Me.columnHoverStyleWidth = New Global.System.Data.DataColumn("HoverStyleWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoverStyleWidth)
            ' The MenuStyle group starts here with the same column order as the HoverStyle group.
            Me.columnMenuStyleBackColor = New Global.System.Data.DataColumn("MenuStyleBackColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenuStyleBackColor)
            Me.columnMenuStyleBorderColor = New Global.System.Data.DataColumn("MenuStyleBorderColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenuStyleBorderColor)
            Me.columnMenuStyleBorderStyle = New Global.System.Data.DataColumn("MenuStyleBorderStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenuStyleBorderStyle)
            Me.columnMenuStyleBorderWidth = New Global.System.Data.DataColumn("MenuStyleBorderWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenuStyleBorderWidth)
            Me.columnMenuStyleFontName = New Global.System.Data.DataColumn("MenuStyleFontName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenuStyleFontName)
            Me.columnMenuStyleFontBold = New Global.System.Data.DataColumn("MenuStyleFontBold", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenuStyleFontBold)
            Me.columnMenuStyleFontItalic = New Global.System.Data.DataColumn("MenuStyleFontItalic", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenuStyleFontItalic)
            Me.columnMenuStyleFontUnderline = New Global.System.Data.DataColumn("MenuStyleFontUnderline", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenuStyleFontUnderline)
            Me.columnMenuStyleFontSize = New Global.System.Data.DataColumn("MenuStyleFontSize", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenuStyleFontSize)
            Me.columnMenuStyleForeColor = New Global.System.Data.DataColumn("MenuStyleForeColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenuStyleForeColor)
            Me.columnMenuStyleHeight = New Global.System.Data.DataColumn("MenuStyleHeight", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenuStyleHeight)
            Me.columnMenuStyleWidth = New Global.System.Data.DataColumn("MenuStyleWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenuStyleWidth)
            ' A unique constraint with isPrimaryKey True makes ID the table's primary key, which
            ' Rows.Find in FindByID requires.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            ' With the default seed of 0 and step of 1, three rows added to a new table receive
            ' IDs 0, 1 and 2.
            Me.columnID.AutoIncrement = true
            ' ID can never be DBNull, which is why the row's ID getter has no null check.
            Me.columnID.AllowDBNull = false
            ' Marks ID as read-only so that its values come from the auto-increment rather than
            ' from callers.
            Me.columnID.ReadOnly = true
            ' Restates on the column itself the uniqueness already imposed by the constraint
            ' above.
            Me.columnID.Unique = true
            ' With a limit of 25, a 26-character font name is rejected with an exception when it
            ' is assigned to a row.
            Me.columnFontName.MaxLength = 25
            Me.columnForeColor.MaxLength = 25
            Me.columnBackColor.MaxLength = 25
            Me.columnBorderColor.MaxLength = 25
            Me.columnBorderStyle.MaxLength = 25
            ' The three image URL columns get a limit of 1073741823 characters instead of 25, so
            ' long paths fit.
            Me.columnBottomSeperatorImageURL.MaxLength = 1073741823
            Me.columnTopSeperatorImageURL.MaxLength = 1073741823
            Me.columnPopOutImageURL.MaxLength = 1073741823
            ' The HoverStyle string columns share the same 25-character limit as the general ones.
            Me.columnHoverStyleBackColor.MaxLength = 25
            Me.columnHoverStyleBorderColor.MaxLength = 25
            Me.columnHoverStyleBorderStyle.MaxLength = 25
            Me.columnHoverStyleFontName.MaxLength = 25
            Me.columnHoverStyleForeColor.MaxLength = 25
            ' The MenuStyle string columns also share the 25-character limit.
            Me.columnMenuStyleBackColor.MaxLength = 25
            Me.columnMenuStyleBorderColor.MaxLength = 25
            Me.columnMenuStyleBorderStyle.MaxLength = 25
            Me.columnMenuStyleFontName.MaxLength = 25
            Me.columnMenuStyleForeColor.MaxLength = 25
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with its ID already assigned by the auto-increment. It must be
        ''' passed to AddWebMenuStyleRow before it becomes part of the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewWebMenuStyleRow() As WebMenuStyleRow
            Return CType(Me.NewRow,WebMenuStyleRow)
        End Function
        
        ''' <summary>
        ''' Called by the base for every new row, including rows created while loading, which is
        ''' what makes every row a WebMenuStyleRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WebMenuStyleRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base the row class, which it uses when building typed row arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WebMenuStyleRow)
        End Function
        
        ''' <summary>
        ''' The base RowChanged event fires first, then the typed event with the same action, after
        ''' the change is committed to the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent WebMenuStyleRowChanged(Me, New WebMenuStyleRowChangeEvent(CType(e.Row,WebMenuStyleRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' The base RowChanging event fires first, then the typed event; handlers see the row
        ''' before the change completes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent WebMenuStyleRowChanging(Me, New WebMenuStyleRowChangeEvent(CType(e.Row,WebMenuStyleRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' The base RowDeleted event fires first, then the typed event; at this point the row's
        ''' state is Deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent WebMenuStyleRowDeleted(Me, New WebMenuStyleRowChangeEvent(CType(e.Row,WebMenuStyleRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' The base RowDeleting event fires first, then the typed event, before the row is marked
        ''' deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent WebMenuStyleRowDeleting(Me, New WebMenuStyleRowChangeEvent(CType(e.Row,WebMenuStyleRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Removes the row outright rather than marking it Deleted, so no deleted row remains in
        ''' the table to be reported as a change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveWebMenuStyleRow(ByVal row As WebMenuStyleRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for the table when it is serialized on its own. The returned type
        ''' expects optional schema elements followed by a diffgram element, and fixed attributes
        ''' name the set's namespace and the table class. The set schema is registered as in
        ''' GetTypedDataSetSchema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway set supplies the namespace for the fixed namespace attribute and the
            ' schema to register.
            Dim ds As dsWebMenuStyle = New dsWebMenuStyle()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Allows zero or more elements from the XML Schema namespace, processed laxly, for an
            ' inline schema.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue as MaxOccurs means the count of schema elements is unbounded.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Requires exactly one element from the diffgram namespace, which carries the row
            ' data.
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
            ' The fixed tableTypeName value identifies this class as the table type when the
            ' schema is read back.
            attribute2.FixedValue = "WebMenuStyleDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The same duplicate check as in GetTypedDataSetSchema: the set schema is added only
            ' if no byte-identical schema already exists under its namespace.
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
                        ' Equal lengths are required before the byte-by-byte comparison below is
                        ' attempted.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Stops at the first differing byte; reaching the end of s1 means the
                            ' whole schema matched.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))

                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both buffers on every exit path, including the
                    ' early Return.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' No identical schema was registered, so this one is added before the table type is
            ' returned.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class WebMenuStyleRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed row for the WebMenuStyle table, with one property per column plus IsXxxNull and
        ''' SetXxxNull pairs for the nullable columns. The field caches the owning typed table so
        ''' that each accessor can index by that table's column objects.
        ''' </summary>
        Private tableWebMenuStyle As WebMenuStyleDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The table is known when the row is built, so the cast holds for every row made
            ' through NewRowFromBuilder.
            Me.tableWebMenuStyle = CType(Me.Table,WebMenuStyleDataTable)
        End Sub
        
        ''' <summary>
        ''' Reads the auto-assigned key. No DBNull guard is needed because the column disallows
        ''' nulls, and the setter writes to a column marked ReadOnly.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableWebMenuStyle.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableWebMenuStyle.IDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' FontName is array index 1 in AddWebMenuStyleRow. The getter turns the
        ''' InvalidCastException from casting DBNull into a StrongTypingException, so call
        ''' IsFontNameNull first; the setter is subject to the 25-character limit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FontName() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.FontNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Keeps the original InvalidCastException as the inner exception, so the
                    ' underlying cast failure stays visible.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FontName' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.FontNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 2 in the row array. A DBNull value cannot become a Boolean, so the getter throws
        ''' unless IsFontBoldNull returns False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FontBold() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.FontBoldColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FontBold' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.FontBoldColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 3. Reading throws StrongTypingException when the column holds DBNull;
        ''' SetFontItalicNull is the way to clear it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FontItalic() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.FontItalicColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FontItalic' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.FontItalicColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 4. Same guard as the other Boolean getters: check IsFontUnderlineNull before
        ''' reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FontUnderline() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.FontUnderlineColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FontUnderline' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.FontUnderlineColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 5, an Integer column with no range limit. A DBNull value makes the getter throw
        ''' rather than return 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FontSize() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.FontSizeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FontSize' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.FontSizeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 6, a string of at most 25 characters; reading DBNull throws StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ForeColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.ForeColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ForeColor' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.ForeColorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 7, limited to 25 characters like the other colour strings.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BackColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.BackColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BackColor' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.BackColorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 8, a 25-character string; the setter fails on longer values because of the
        ''' column's MaxLength.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BorderColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.BorderColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BorderColor' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.BorderColorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 9, a 25-character string; the stored text is whatever the caller assigns, with no
        ''' check against a fixed list.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BorderStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.BorderStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BorderStyle' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.BorderStyleColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 10, an Integer; a DBNull value throws on read, so use IsBorderWidthNull to tell an
        ''' unset width from a value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BorderWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.BorderWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BorderWidth' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.BorderWidthColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 11, an Integer; no range check, so zero or negative heights are stored as given.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Height() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.HeightColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Height' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.HeightColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 12, an Integer; reading an unset value throws instead of defaulting.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Width() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.WidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Width' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.WidthColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 13, an Integer column named as it stands; reading DBNull throws
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DissapearAfter() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.DissapearAfterColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DissapearAfter' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.DissapearAfterColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 14, one of the three long URL strings; it has the same DBNull guard as the short
        ''' strings.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BottomSeperatorImageURL() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.BottomSeperatorImageURLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BottomSeperatorImageURL' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.BottomSeperatorImageURLColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 15, a long URL string; test IsTopSeperatorImageURLNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TopSeperatorImageURL() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.TopSeperatorImageURLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TopSeperatorImageURL' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.TopSeperatorImageURLColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 16, a long URL string; the getter throws on DBNull rather than returning Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PopOutImageURL() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.PopOutImageURLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PopOutImageURL' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.PopOutImageURLColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 17, a Boolean flag; an unset flag throws on read instead of being treated as
        ''' False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EnableDefaultPopOutImage() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.EnableDefaultPopOutImageColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnableDefaultPopOutImage' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.EnableDefaultPopOutImageColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 18, an Integer that may be negative; DBNull throws on read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HorizontalOffSet() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.HorizontalOffSetColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HorizontalOffSet' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.HorizontalOffSetColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 19, an Integer paired with HorizontalOffSet; DBNull throws on read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VerticalOffSet() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.VerticalOffSetColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VerticalOffSet' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.VerticalOffSetColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 20, the first HoverStyle value, a 25-character string with the usual DBNull guard.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HoverStyleBackColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.HoverStyleBackColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HoverStyleBackColor' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.HoverStyleBackColorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 21, a 25-character HoverStyle string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HoverStyleBorderColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.HoverStyleBorderColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HoverStyleBorderColor' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.HoverStyleBorderColorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 22, a 25-character HoverStyle string, stored unchecked like BorderStyle.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HoverStyleBorderStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.HoverStyleBorderStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HoverStyleBorderStyle' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.HoverStyleBorderStyleColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 23, a HoverStyle Integer; DBNull throws on read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HoverStyleBorderWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.HoverStyleBorderWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HoverStyleBorderWidth' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.HoverStyleBorderWidthColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 24, a 25-character HoverStyle font name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HoverStyleFontName() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.HoverStyleFontNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HoverStyleFontName' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.HoverStyleFontNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 25, a HoverStyle Boolean; test IsHoverStyleFontBoldNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HoverStyleFontBold() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.HoverStyleFontBoldColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HoverStyleFontBold' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.HoverStyleFontBoldColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 26, a HoverStyle Boolean with the same DBNull guard.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HoverStyleFontItalic() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.HoverStyleFontItalicColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HoverStyleFontItalic' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.HoverStyleFontItalicColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 27, a HoverStyle Boolean; an unset value throws rather than reading as False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HoverStyleFontUnderline() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.HoverStyleFontUnderlineColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HoverStyleFontUnderline' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.HoverStyleFontUnderlineColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 28, a HoverStyle Integer size with no range check.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HoverStyleFontSize() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.HoverStyleFontSizeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HoverStyleFontSize' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.HoverStyleFontSizeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 29, a 25-character HoverStyle colour string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HoverStyleForeColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.HoverStyleForeColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HoverStyleForeColor' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.HoverStyleForeColorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 30, a HoverStyle Integer; reading DBNull throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HoverStyleHeight() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.HoverStyleHeightColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HoverStyleHeight' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.HoverStyleHeightColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 31, the last HoverStyle column, an Integer with the usual DBNull guard.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HoverStyleWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.HoverStyleWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HoverStyleWidth' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.HoverStyleWidthColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 32, the first MenuStyle value, a 25-character string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MenuStyleBackColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.MenuStyleBackColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MenuStyleBackColor' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.MenuStyleBackColorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 33, a 25-character MenuStyle string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MenuStyleBorderColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.MenuStyleBorderColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MenuStyleBorderColor' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.MenuStyleBorderColorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 34, a 25-character MenuStyle string stored without validation.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MenuStyleBorderStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.MenuStyleBorderStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MenuStyleBorderStyle' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.MenuStyleBorderStyleColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 35, a MenuStyle Integer; DBNull throws on read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MenuStyleBorderWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.MenuStyleBorderWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MenuStyleBorderWidth' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.MenuStyleBorderWidthColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 36, a 25-character MenuStyle font name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MenuStyleFontName() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.MenuStyleFontNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MenuStyleFontName' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.MenuStyleFontNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 37, a MenuStyle Boolean; check IsMenuStyleFontBoldNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MenuStyleFontBold() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.MenuStyleFontBoldColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MenuStyleFontBold' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.MenuStyleFontBoldColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 38, a MenuStyle Boolean with the same guard.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MenuStyleFontItalic() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.MenuStyleFontItalicColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MenuStyleFontItalic' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.MenuStyleFontItalicColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 39, a MenuStyle Boolean; an unset value throws on read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MenuStyleFontUnderline() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.MenuStyleFontUnderlineColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MenuStyleFontUnderline' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.MenuStyleFontUnderlineColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 40, a MenuStyle Integer size with no range check.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MenuStyleFontSize() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.MenuStyleFontSizeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MenuStyleFontSize' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.MenuStyleFontSizeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 41, a 25-character MenuStyle colour string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MenuStyleForeColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.MenuStyleForeColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MenuStyleForeColor' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.MenuStyleForeColorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 42, a MenuStyle Integer; reading DBNull throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MenuStyleHeight() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.MenuStyleHeightColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MenuStyleHeight' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.MenuStyleHeightColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index 43, the last column in the row array, a MenuStyle Integer with the usual DBNull
        ''' guard.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MenuStyleWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWebMenuStyle.MenuStyleWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MenuStyleWidth' in table 'WebMenuStyle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenuStyle.MenuStyleWidthColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when FontName holds DBNull. This is the check that keeps the FontName getter from
        ''' throwing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFontNameNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.FontNameColumn)
        End Function
        
        ''' <summary>
        ''' Clears FontName by storing DBNull. After this, IsFontNameNull returns True and the
        ''' getter throws until a value is set again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFontNameNull()
            Me(Me.tableWebMenuStyle.FontNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the FontBold getter; True means no Boolean is stored.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFontBoldNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.FontBoldColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull so that FontBold reads as unset rather than False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFontBoldNull()
            Me(Me.tableWebMenuStyle.FontBoldColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when FontItalic is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFontItalicNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.FontItalicColumn)
        End Function
        
        ''' <summary>
        ''' Resets FontItalic to DBNull; the change raises the row-changed events like any other
        ''' assignment.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFontItalicNull()
            Me(Me.tableWebMenuStyle.FontItalicColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when FontUnderline is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFontUnderlineNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.FontUnderlineColumn)
        End Function
        
        ''' <summary>
        ''' Clears FontUnderline to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFontUnderlineNull()
            Me(Me.tableWebMenuStyle.FontUnderlineColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when FontSize is unset, which lets callers tell it apart from a stored 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFontSizeNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.FontSizeColumn)
        End Function
        
        ''' <summary>
        ''' Clears FontSize to DBNull rather than 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFontSizeNull()
            Me(Me.tableWebMenuStyle.FontSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when ForeColor is DBNull; an empty string counts as a value, not as null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsForeColorNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.ForeColorColumn)
        End Function
        
        ''' <summary>
        ''' Clears ForeColor to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetForeColorNull()
            Me(Me.tableWebMenuStyle.ForeColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when BackColor is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBackColorNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.BackColorColumn)
        End Function
        
        ''' <summary>
        ''' Clears BackColor to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBackColorNull()
            Me(Me.tableWebMenuStyle.BackColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when BorderColor is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBorderColorNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.BorderColorColumn)
        End Function
        
        ''' <summary>
        ''' Clears BorderColor to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBorderColorNull()
            Me(Me.tableWebMenuStyle.BorderColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when BorderStyle is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBorderStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.BorderStyleColumn)
        End Function
        
        ''' <summary>
        ''' Clears BorderStyle to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBorderStyleNull()
            Me(Me.tableWebMenuStyle.BorderStyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when BorderWidth is unset, as opposed to holding 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBorderWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.BorderWidthColumn)
        End Function
        
        ''' <summary>
        ''' Clears BorderWidth to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBorderWidthNull()
            Me(Me.tableWebMenuStyle.BorderWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Height is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHeightNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.HeightColumn)
        End Function
        
        ''' <summary>
        ''' Clears Height to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHeightNull()
            Me(Me.tableWebMenuStyle.HeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Width is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.WidthColumn)
        End Function
        
        ''' <summary>
        ''' Clears Width to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetWidthNull()
            Me(Me.tableWebMenuStyle.WidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when DissapearAfter is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDissapearAfterNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.DissapearAfterColumn)
        End Function
        
        ''' <summary>
        ''' Clears DissapearAfter to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDissapearAfterNull()
            Me(Me.tableWebMenuStyle.DissapearAfterColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when the bottom separator URL is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBottomSeperatorImageURLNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.BottomSeperatorImageURLColumn)
        End Function
        
        ''' <summary>
        ''' Clears the bottom separator URL to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBottomSeperatorImageURLNull()
            Me(Me.tableWebMenuStyle.BottomSeperatorImageURLColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when the top separator URL is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTopSeperatorImageURLNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.TopSeperatorImageURLColumn)
        End Function
        
        ''' <summary>
        ''' Clears the top separator URL to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTopSeperatorImageURLNull()
            Me(Me.tableWebMenuStyle.TopSeperatorImageURLColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when PopOutImageURL is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPopOutImageURLNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.PopOutImageURLColumn)
        End Function
        
        ''' <summary>
        ''' Clears PopOutImageURL to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPopOutImageURLNull()
            Me(Me.tableWebMenuStyle.PopOutImageURLColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when the EnableDefaultPopOutImage flag is unset, a third state next to True and
        ''' False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEnableDefaultPopOutImageNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.EnableDefaultPopOutImageColumn)
        End Function
        
        ''' <summary>
        ''' Returns the flag to that unset third state.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEnableDefaultPopOutImageNull()
            Me(Me.tableWebMenuStyle.EnableDefaultPopOutImageColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when HorizontalOffSet is DBNull, as distinct from an offset of 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHorizontalOffSetNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.HorizontalOffSetColumn)
        End Function
        
        ''' <summary>
        ''' Clears HorizontalOffSet to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHorizontalOffSetNull()
            Me(Me.tableWebMenuStyle.HorizontalOffSetColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' True when VerticalOffSet is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVerticalOffSetNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.VerticalOffSetColumn)
        End Function

        ''' <summary>
        ''' Clears VerticalOffSet to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVerticalOffSetNull()
            Me(Me.tableWebMenuStyle.VerticalOffSetColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' True when HoverStyleBackColor is DBNull; the HoverStyle null checks follow the same
        ''' pattern as the general ones.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHoverStyleBackColorNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.HoverStyleBackColorColumn)
        End Function
        
        ''' <summary>
        ''' Clears HoverStyleBackColor to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHoverStyleBackColorNull()
            Me(Me.tableWebMenuStyle.HoverStyleBackColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when HoverStyleBorderColor is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHoverStyleBorderColorNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.HoverStyleBorderColorColumn)
        End Function
        
        ''' <summary>
        ''' Clears HoverStyleBorderColor to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHoverStyleBorderColorNull()
            Me(Me.tableWebMenuStyle.HoverStyleBorderColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when HoverStyleBorderStyle is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHoverStyleBorderStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.HoverStyleBorderStyleColumn)
        End Function
        
        ''' <summary>
        ''' Clears HoverStyleBorderStyle to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHoverStyleBorderStyleNull()
            Me(Me.tableWebMenuStyle.HoverStyleBorderStyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when HoverStyleBorderWidth is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHoverStyleBorderWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.HoverStyleBorderWidthColumn)
        End Function
        
        ''' <summary>
        ''' Clears HoverStyleBorderWidth to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHoverStyleBorderWidthNull()
            Me(Me.tableWebMenuStyle.HoverStyleBorderWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when HoverStyleFontName is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHoverStyleFontNameNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.HoverStyleFontNameColumn)
        End Function
        
        ''' <summary>
        ''' Clears HoverStyleFontName to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHoverStyleFontNameNull()
            Me(Me.tableWebMenuStyle.HoverStyleFontNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when HoverStyleFontBold is unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHoverStyleFontBoldNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.HoverStyleFontBoldColumn)
        End Function
        
        ''' <summary>
        ''' Clears HoverStyleFontBold to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHoverStyleFontBoldNull()
            Me(Me.tableWebMenuStyle.HoverStyleFontBoldColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when HoverStyleFontItalic is unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHoverStyleFontItalicNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.HoverStyleFontItalicColumn)
        End Function
        
        ''' <summary>
        ''' Clears HoverStyleFontItalic to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHoverStyleFontItalicNull()
            Me(Me.tableWebMenuStyle.HoverStyleFontItalicColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when HoverStyleFontUnderline is unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHoverStyleFontUnderlineNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.HoverStyleFontUnderlineColumn)
        End Function
        
        ''' <summary>
        ''' Clears HoverStyleFontUnderline to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHoverStyleFontUnderlineNull()
            Me(Me.tableWebMenuStyle.HoverStyleFontUnderlineColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when HoverStyleFontSize is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHoverStyleFontSizeNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.HoverStyleFontSizeColumn)
        End Function
        
        ''' <summary>
        ''' Clears HoverStyleFontSize to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHoverStyleFontSizeNull()
            Me(Me.tableWebMenuStyle.HoverStyleFontSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when HoverStyleForeColor is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHoverStyleForeColorNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.HoverStyleForeColorColumn)
        End Function
        
        ''' <summary>
        ''' Clears HoverStyleForeColor to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHoverStyleForeColorNull()
            Me(Me.tableWebMenuStyle.HoverStyleForeColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when HoverStyleHeight is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHoverStyleHeightNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.HoverStyleHeightColumn)
        End Function
        
        ''' <summary>
        ''' Clears HoverStyleHeight to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHoverStyleHeightNull()
            Me(Me.tableWebMenuStyle.HoverStyleHeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when HoverStyleWidth is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHoverStyleWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.HoverStyleWidthColumn)
        End Function
        
        ''' <summary>
        ''' Clears HoverStyleWidth to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHoverStyleWidthNull()
            Me(Me.tableWebMenuStyle.HoverStyleWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when MenuStyleBackColor is DBNull; the MenuStyle null checks mirror the HoverStyle
        ''' ones.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMenuStyleBackColorNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.MenuStyleBackColorColumn)
        End Function
        
        ''' <summary>
        ''' Clears MenuStyleBackColor to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMenuStyleBackColorNull()
            Me(Me.tableWebMenuStyle.MenuStyleBackColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when MenuStyleBorderColor is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMenuStyleBorderColorNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.MenuStyleBorderColorColumn)
        End Function
        
        ''' <summary>
        ''' Clears MenuStyleBorderColor to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMenuStyleBorderColorNull()
            Me(Me.tableWebMenuStyle.MenuStyleBorderColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when MenuStyleBorderStyle is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMenuStyleBorderStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.MenuStyleBorderStyleColumn)
        End Function
        
        ''' <summary>
        ''' Clears MenuStyleBorderStyle to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMenuStyleBorderStyleNull()
            Me(Me.tableWebMenuStyle.MenuStyleBorderStyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when MenuStyleBorderWidth is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMenuStyleBorderWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.MenuStyleBorderWidthColumn)
        End Function
        
        ''' <summary>
        ''' Clears MenuStyleBorderWidth to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMenuStyleBorderWidthNull()
            Me(Me.tableWebMenuStyle.MenuStyleBorderWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when MenuStyleFontName is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMenuStyleFontNameNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.MenuStyleFontNameColumn)
        End Function
        
        ''' <summary>
        ''' Clears MenuStyleFontName to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMenuStyleFontNameNull()
            Me(Me.tableWebMenuStyle.MenuStyleFontNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when MenuStyleFontBold is unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMenuStyleFontBoldNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.MenuStyleFontBoldColumn)
        End Function
        
        ''' <summary>
        ''' Clears MenuStyleFontBold to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMenuStyleFontBoldNull()
            Me(Me.tableWebMenuStyle.MenuStyleFontBoldColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when MenuStyleFontItalic is unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMenuStyleFontItalicNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.MenuStyleFontItalicColumn)
        End Function
        
        ''' <summary>
        ''' Clears MenuStyleFontItalic to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMenuStyleFontItalicNull()
            Me(Me.tableWebMenuStyle.MenuStyleFontItalicColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when MenuStyleFontUnderline is unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMenuStyleFontUnderlineNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.MenuStyleFontUnderlineColumn)
        End Function
        
        ''' <summary>
        ''' Clears MenuStyleFontUnderline to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMenuStyleFontUnderlineNull()
            Me(Me.tableWebMenuStyle.MenuStyleFontUnderlineColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when MenuStyleFontSize is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMenuStyleFontSizeNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.MenuStyleFontSizeColumn)
        End Function
        
        ''' <summary>
        ''' Clears MenuStyleFontSize to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMenuStyleFontSizeNull()
            Me(Me.tableWebMenuStyle.MenuStyleFontSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when MenuStyleForeColor is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMenuStyleForeColorNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.MenuStyleForeColorColumn)
        End Function
        
        ''' <summary>
        ''' Clears MenuStyleForeColor to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMenuStyleForeColorNull()
            Me(Me.tableWebMenuStyle.MenuStyleForeColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when MenuStyleHeight is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMenuStyleHeightNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.MenuStyleHeightColumn)
        End Function
        
        ''' <summary>
        ''' Clears MenuStyleHeight to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMenuStyleHeightNull()
            Me(Me.tableWebMenuStyle.MenuStyleHeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when MenuStyleWidth, the last column, is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMenuStyleWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebMenuStyle.MenuStyleWidthColumn)
        End Function
        
        ''' <summary>
        ''' Clears MenuStyleWidth to DBNull; like every SetXxxNull it goes through the row indexer,
        ''' so the change events fire.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMenuStyleWidthNull()
            Me(Me.tableWebMenuStyle.MenuStyleWidthColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class WebMenuStyleRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Event arguments for the four typed row events; the row and action are fixed at
        ''' construction and exposed read-only. This field holds the row already cast to
        ''' WebMenuStyleRow by the table's On* overrides.
        ''' </summary>
        Private eventRow As WebMenuStyleRow
        
        ''' <summary>
        ''' The action copied from the base event arguments, such as Add, Change or Delete.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores both values unchanged; the table passes the row cast from the base event's row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As WebMenuStyleRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' The affected typed row, the same object the base event reported.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As WebMenuStyleRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' What happened to the row, taken unchanged from the base event.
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
