Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsWebPreferencesEventListStyle"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsWebPreferencesEventListStyle
    Inherits Global.System.Data.DataSet
    
    Private tableWebPreferences As WebPreferencesDataTable
    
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
            If (Not (ds.Tables("WebPreferences")) Is Nothing) Then
                MyBase.Tables.Add(New WebPreferencesDataTable(ds.Tables("WebPreferences")))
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
    Public ReadOnly Property WebPreferences() As WebPreferencesDataTable
        Get
            Return Me.tableWebPreferences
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
        Dim cln As dsWebPreferencesEventListStyle = CType(MyBase.Clone,dsWebPreferencesEventListStyle)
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
            If (Not (ds.Tables("WebPreferences")) Is Nothing) Then
                MyBase.Tables.Add(New WebPreferencesDataTable(ds.Tables("WebPreferences")))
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
        Me.tableWebPreferences = CType(MyBase.Tables("WebPreferences"),WebPreferencesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableWebPreferences) Is Nothing) Then
                Me.tableWebPreferences.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsWebPreferencesEventListStyle"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsWebPreferencesEventListStyle.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableWebPreferences = New WebPreferencesDataTable()
        MyBase.Tables.Add(Me.tableWebPreferences)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeWebPreferences() As Boolean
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
        Dim ds As dsWebPreferencesEventListStyle = New dsWebPreferencesEventListStyle()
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
    Public Delegate Sub WebPreferencesRowChangeEventHandler(ByVal sender As Object, ByVal e As WebPreferencesRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class WebPreferencesDataTable
        Inherits Global.System.Data.TypedTableBase(Of WebPreferencesRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnEVTLISTHeader_ForeColor As Global.System.Data.DataColumn
        
        Private columnEVTLISTHeader_BackColor As Global.System.Data.DataColumn
        
        Private columnEVTLISTHeader_FontFamily As Global.System.Data.DataColumn
        
        Private columnEVTLISTHeader_FontSize As Global.System.Data.DataColumn
        
        Private columnEVTLISTHeader_FontStyle As Global.System.Data.DataColumn
        
        Private columnEVTLISTHeader_FontWeight As Global.System.Data.DataColumn
        
        Private columnEVTLISTHeader_FontVariant As Global.System.Data.DataColumn
        
        Private columnEVTLISTHeader_TextAlign As Global.System.Data.DataColumn
        
        Private columnEVTLISTHeader_TextTransformation As Global.System.Data.DataColumn
        
        Private columnEVTLISTHeader_TextDecoration As Global.System.Data.DataColumn
        
        Private columnEVTLISTHeader_BorderColor As Global.System.Data.DataColumn
        
        Private columnEVTLISTHeader_BorderWidth As Global.System.Data.DataColumn
        
        Private columnEVTLISTHeader_BorderStyle As Global.System.Data.DataColumn
        
        Private columnEVTLISTBody_ForeColor As Global.System.Data.DataColumn
        
        Private columnEVTLISTBody_BackColor As Global.System.Data.DataColumn
        
        Private columnEVTLISTBody_FontFamily As Global.System.Data.DataColumn
        
        Private columnEVTLISTBody_FontSize As Global.System.Data.DataColumn
        
        Private columnEVTLISTBody_FontStyle As Global.System.Data.DataColumn
        
        Private columnEVTLISTBody_FontWeight As Global.System.Data.DataColumn
        
        Private columnEVTLISTBody_FontVariant As Global.System.Data.DataColumn
        
        Private columnEVTLISTBody_TextAlign As Global.System.Data.DataColumn
        
        Private columnEVTLISTBody_TextTransformation As Global.System.Data.DataColumn
        
        Private columnEVTLISTBody_TextDecoration As Global.System.Data.DataColumn
        
        Private columnEVTLISTBody_BorderColor As Global.System.Data.DataColumn
        
        Private columnEVTLISTBody_BorderWidth As Global.System.Data.DataColumn
        
        Private columnEVTLISTBody_BorderStyle As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "WebPreferences"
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
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTHeader_ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTHeader_ForeColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTHeader_BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTHeader_BackColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTHeader_FontFamilyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTHeader_FontFamily
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTHeader_FontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTHeader_FontSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTHeader_FontStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTHeader_FontStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTHeader_FontWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTHeader_FontWeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTHeader_FontVariantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTHeader_FontVariant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTHeader_TextAlignColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTHeader_TextAlign
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTHeader_TextTransformationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTHeader_TextTransformation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTHeader_TextDecorationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTHeader_TextDecoration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTHeader_BorderColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTHeader_BorderColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTHeader_BorderWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTHeader_BorderWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTHeader_BorderStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTHeader_BorderStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTBody_ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTBody_ForeColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTBody_BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTBody_BackColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTBody_FontFamilyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTBody_FontFamily
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTBody_FontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTBody_FontSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTBody_FontStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTBody_FontStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTBody_FontWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTBody_FontWeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTBody_FontVariantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTBody_FontVariant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTBody_TextAlignColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTBody_TextAlign
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTBody_TextTransformationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTBody_TextTransformation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTBody_TextDecorationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTBody_TextDecoration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTBody_BorderColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTBody_BorderColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTBody_BorderWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTBody_BorderWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EVTLISTBody_BorderStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVTLISTBody_BorderStyle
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As WebPreferencesRow
            Get
                Return CType(Me.Rows(index),WebPreferencesRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebPreferencesRowChanging As WebPreferencesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebPreferencesRowChanged As WebPreferencesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebPreferencesRowDeleting As WebPreferencesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebPreferencesRowDeleted As WebPreferencesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddWebPreferencesRow(ByVal row As WebPreferencesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddWebPreferencesRow( _
                    ByVal EVTLISTHeader_ForeColor As String,  _
                    ByVal EVTLISTHeader_BackColor As String,  _
                    ByVal EVTLISTHeader_FontFamily As String,  _
                    ByVal EVTLISTHeader_FontSize As String,  _
                    ByVal EVTLISTHeader_FontStyle As String,  _
                    ByVal EVTLISTHeader_FontWeight As String,  _
                    ByVal EVTLISTHeader_FontVariant As String,  _
                    ByVal EVTLISTHeader_TextAlign As String,  _
                    ByVal EVTLISTHeader_TextTransformation As String,  _
                    ByVal EVTLISTHeader_TextDecoration As String,  _
                    ByVal EVTLISTHeader_BorderColor As String,  _
                    ByVal EVTLISTHeader_BorderWidth As String,  _
                    ByVal EVTLISTHeader_BorderStyle As String,  _
                    ByVal EVTLISTBody_ForeColor As String,  _
                    ByVal EVTLISTBody_BackColor As String,  _
                    ByVal EVTLISTBody_FontFamily As String,  _
                    ByVal EVTLISTBody_FontSize As String,  _
                    ByVal EVTLISTBody_FontStyle As String,  _
                    ByVal EVTLISTBody_FontWeight As String,  _
                    ByVal EVTLISTBody_FontVariant As String,  _
                    ByVal EVTLISTBody_TextAlign As String,  _
                    ByVal EVTLISTBody_TextTransformation As String,  _
                    ByVal EVTLISTBody_TextDecoration As String,  _
                    ByVal EVTLISTBody_BorderColor As String,  _
                    ByVal EVTLISTBody_BorderWidth As String,  _
                    ByVal EVTLISTBody_BorderStyle As String) As WebPreferencesRow
            Dim rowWebPreferencesRow As WebPreferencesRow = CType(Me.NewRow,WebPreferencesRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, EVTLISTHeader_ForeColor, EVTLISTHeader_BackColor, EVTLISTHeader_FontFamily, EVTLISTHeader_FontSize, EVTLISTHeader_FontStyle, EVTLISTHeader_FontWeight, EVTLISTHeader_FontVariant, EVTLISTHeader_TextAlign, EVTLISTHeader_TextTransformation, EVTLISTHeader_TextDecoration, EVTLISTHeader_BorderColor, EVTLISTHeader_BorderWidth, EVTLISTHeader_BorderStyle, EVTLISTBody_ForeColor, EVTLISTBody_BackColor, EVTLISTBody_FontFamily, EVTLISTBody_FontSize, EVTLISTBody_FontStyle, EVTLISTBody_FontWeight, EVTLISTBody_FontVariant, EVTLISTBody_TextAlign, EVTLISTBody_TextTransformation, EVTLISTBody_TextDecoration, EVTLISTBody_BorderColor, EVTLISTBody_BorderWidth, EVTLISTBody_BorderStyle}
            rowWebPreferencesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowWebPreferencesRow)
            Return rowWebPreferencesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As WebPreferencesRow
            Return CType(Me.Rows.Find(New Object() {ID}),WebPreferencesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As WebPreferencesDataTable = CType(MyBase.Clone,WebPreferencesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WebPreferencesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnEVTLISTHeader_ForeColor = MyBase.Columns("EVTLISTHeader_ForeColor")
            Me.columnEVTLISTHeader_BackColor = MyBase.Columns("EVTLISTHeader_BackColor")
            Me.columnEVTLISTHeader_FontFamily = MyBase.Columns("EVTLISTHeader_FontFamily")
            Me.columnEVTLISTHeader_FontSize = MyBase.Columns("EVTLISTHeader_FontSize")
            Me.columnEVTLISTHeader_FontStyle = MyBase.Columns("EVTLISTHeader_FontStyle")
            Me.columnEVTLISTHeader_FontWeight = MyBase.Columns("EVTLISTHeader_FontWeight")
            Me.columnEVTLISTHeader_FontVariant = MyBase.Columns("EVTLISTHeader_FontVariant")
            Me.columnEVTLISTHeader_TextAlign = MyBase.Columns("EVTLISTHeader_TextAlign")
            Me.columnEVTLISTHeader_TextTransformation = MyBase.Columns("EVTLISTHeader_TextTransformation")
            Me.columnEVTLISTHeader_TextDecoration = MyBase.Columns("EVTLISTHeader_TextDecoration")
            Me.columnEVTLISTHeader_BorderColor = MyBase.Columns("EVTLISTHeader_BorderColor")
            Me.columnEVTLISTHeader_BorderWidth = MyBase.Columns("EVTLISTHeader_BorderWidth")
            Me.columnEVTLISTHeader_BorderStyle = MyBase.Columns("EVTLISTHeader_BorderStyle")
            Me.columnEVTLISTBody_ForeColor = MyBase.Columns("EVTLISTBody_ForeColor")
            Me.columnEVTLISTBody_BackColor = MyBase.Columns("EVTLISTBody_BackColor")
            Me.columnEVTLISTBody_FontFamily = MyBase.Columns("EVTLISTBody_FontFamily")
            Me.columnEVTLISTBody_FontSize = MyBase.Columns("EVTLISTBody_FontSize")
            Me.columnEVTLISTBody_FontStyle = MyBase.Columns("EVTLISTBody_FontStyle")
            Me.columnEVTLISTBody_FontWeight = MyBase.Columns("EVTLISTBody_FontWeight")
            Me.columnEVTLISTBody_FontVariant = MyBase.Columns("EVTLISTBody_FontVariant")
            Me.columnEVTLISTBody_TextAlign = MyBase.Columns("EVTLISTBody_TextAlign")
            Me.columnEVTLISTBody_TextTransformation = MyBase.Columns("EVTLISTBody_TextTransformation")
            Me.columnEVTLISTBody_TextDecoration = MyBase.Columns("EVTLISTBody_TextDecoration")
            Me.columnEVTLISTBody_BorderColor = MyBase.Columns("EVTLISTBody_BorderColor")
            Me.columnEVTLISTBody_BorderWidth = MyBase.Columns("EVTLISTBody_BorderWidth")
            Me.columnEVTLISTBody_BorderStyle = MyBase.Columns("EVTLISTBody_BorderStyle")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnEVTLISTHeader_ForeColor = New Global.System.Data.DataColumn("EVTLISTHeader_ForeColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTHeader_ForeColor)
            Me.columnEVTLISTHeader_BackColor = New Global.System.Data.DataColumn("EVTLISTHeader_BackColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTHeader_BackColor)
            Me.columnEVTLISTHeader_FontFamily = New Global.System.Data.DataColumn("EVTLISTHeader_FontFamily", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTHeader_FontFamily)
            Me.columnEVTLISTHeader_FontSize = New Global.System.Data.DataColumn("EVTLISTHeader_FontSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTHeader_FontSize)
            Me.columnEVTLISTHeader_FontStyle = New Global.System.Data.DataColumn("EVTLISTHeader_FontStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTHeader_FontStyle)
            Me.columnEVTLISTHeader_FontWeight = New Global.System.Data.DataColumn("EVTLISTHeader_FontWeight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTHeader_FontWeight)
            Me.columnEVTLISTHeader_FontVariant = New Global.System.Data.DataColumn("EVTLISTHeader_FontVariant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTHeader_FontVariant)
            Me.columnEVTLISTHeader_TextAlign = New Global.System.Data.DataColumn("EVTLISTHeader_TextAlign", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTHeader_TextAlign)
            Me.columnEVTLISTHeader_TextTransformation = New Global.System.Data.DataColumn("EVTLISTHeader_TextTransformation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTHeader_TextTransformation)
            Me.columnEVTLISTHeader_TextDecoration = New Global.System.Data.DataColumn("EVTLISTHeader_TextDecoration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTHeader_TextDecoration)
            Me.columnEVTLISTHeader_BorderColor = New Global.System.Data.DataColumn("EVTLISTHeader_BorderColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTHeader_BorderColor)
            Me.columnEVTLISTHeader_BorderWidth = New Global.System.Data.DataColumn("EVTLISTHeader_BorderWidth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTHeader_BorderWidth)
            Me.columnEVTLISTHeader_BorderStyle = New Global.System.Data.DataColumn("EVTLISTHeader_BorderStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTHeader_BorderStyle)
            Me.columnEVTLISTBody_ForeColor = New Global.System.Data.DataColumn("EVTLISTBody_ForeColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTBody_ForeColor)
            Me.columnEVTLISTBody_BackColor = New Global.System.Data.DataColumn("EVTLISTBody_BackColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTBody_BackColor)
            Me.columnEVTLISTBody_FontFamily = New Global.System.Data.DataColumn("EVTLISTBody_FontFamily", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTBody_FontFamily)
            Me.columnEVTLISTBody_FontSize = New Global.System.Data.DataColumn("EVTLISTBody_FontSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTBody_FontSize)
            Me.columnEVTLISTBody_FontStyle = New Global.System.Data.DataColumn("EVTLISTBody_FontStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTBody_FontStyle)
            Me.columnEVTLISTBody_FontWeight = New Global.System.Data.DataColumn("EVTLISTBody_FontWeight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTBody_FontWeight)
            Me.columnEVTLISTBody_FontVariant = New Global.System.Data.DataColumn("EVTLISTBody_FontVariant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTBody_FontVariant)
            Me.columnEVTLISTBody_TextAlign = New Global.System.Data.DataColumn("EVTLISTBody_TextAlign", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTBody_TextAlign)
            Me.columnEVTLISTBody_TextTransformation = New Global.System.Data.DataColumn("EVTLISTBody_TextTransformation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTBody_TextTransformation)
            Me.columnEVTLISTBody_TextDecoration = New Global.System.Data.DataColumn("EVTLISTBody_TextDecoration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTBody_TextDecoration)
            Me.columnEVTLISTBody_BorderColor = New Global.System.Data.DataColumn("EVTLISTBody_BorderColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTBody_BorderColor)
            Me.columnEVTLISTBody_BorderWidth = New Global.System.Data.DataColumn("EVTLISTBody_BorderWidth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTBody_BorderWidth)
            Me.columnEVTLISTBody_BorderStyle = New Global.System.Data.DataColumn("EVTLISTBody_BorderStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVTLISTBody_BorderStyle)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewWebPreferencesRow() As WebPreferencesRow
            Return CType(Me.NewRow,WebPreferencesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WebPreferencesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WebPreferencesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent WebPreferencesRowChanged(Me, New WebPreferencesRowChangeEvent(CType(e.Row,WebPreferencesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent WebPreferencesRowChanging(Me, New WebPreferencesRowChangeEvent(CType(e.Row,WebPreferencesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent WebPreferencesRowDeleted(Me, New WebPreferencesRowChangeEvent(CType(e.Row,WebPreferencesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent WebPreferencesRowDeleting(Me, New WebPreferencesRowChangeEvent(CType(e.Row,WebPreferencesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveWebPreferencesRow(ByVal row As WebPreferencesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsWebPreferencesEventListStyle = New dsWebPreferencesEventListStyle()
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
            attribute2.FixedValue = "WebPreferencesDataTable"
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
    Public Class WebPreferencesRow
        Inherits Global.System.Data.DataRow
        
        Private tableWebPreferences As WebPreferencesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWebPreferences = CType(Me.Table,WebPreferencesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableWebPreferences.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableWebPreferences.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTHeader_ForeColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTHeader_ForeColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTHeader_ForeColor' in table 'WebPreferences' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTHeader_ForeColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTHeader_BackColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTHeader_BackColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTHeader_BackColor' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTHeader_BackColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTHeader_FontFamily() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTHeader_FontFamilyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTHeader_FontFamily' in table 'WebPreferences' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTHeader_FontFamilyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTHeader_FontSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTHeader_FontSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTHeader_FontSize' in table 'WebPreferences' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTHeader_FontSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTHeader_FontStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTHeader_FontStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTHeader_FontStyle' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTHeader_FontStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTHeader_FontWeight() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTHeader_FontWeightColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTHeader_FontWeight' in table 'WebPreferences' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTHeader_FontWeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTHeader_FontVariant() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTHeader_FontVariantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTHeader_FontVariant' in table 'WebPreferences' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTHeader_FontVariantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTHeader_TextAlign() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTHeader_TextAlignColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTHeader_TextAlign' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTHeader_TextAlignColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTHeader_TextTransformation() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTHeader_TextTransformationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTHeader_TextTransformation' in table 'WebPreferences"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTHeader_TextTransformationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTHeader_TextDecoration() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTHeader_TextDecorationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTHeader_TextDecoration' in table 'WebPreferences' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTHeader_TextDecorationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTHeader_BorderColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTHeader_BorderColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTHeader_BorderColor' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTHeader_BorderColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTHeader_BorderWidth() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTHeader_BorderWidthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTHeader_BorderWidth' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTHeader_BorderWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTHeader_BorderStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTHeader_BorderStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTHeader_BorderStyle' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTHeader_BorderStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTBody_ForeColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTBody_ForeColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTBody_ForeColor' in table 'WebPreferences' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTBody_ForeColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTBody_BackColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTBody_BackColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTBody_BackColor' in table 'WebPreferences' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTBody_BackColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTBody_FontFamily() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTBody_FontFamilyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTBody_FontFamily' in table 'WebPreferences' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTBody_FontFamilyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTBody_FontSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTBody_FontSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTBody_FontSize' in table 'WebPreferences' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTBody_FontSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTBody_FontStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTBody_FontStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTBody_FontStyle' in table 'WebPreferences' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTBody_FontStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTBody_FontWeight() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTBody_FontWeightColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTBody_FontWeight' in table 'WebPreferences' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTBody_FontWeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTBody_FontVariant() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTBody_FontVariantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTBody_FontVariant' in table 'WebPreferences' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTBody_FontVariantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTBody_TextAlign() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTBody_TextAlignColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTBody_TextAlign' in table 'WebPreferences' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTBody_TextAlignColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTBody_TextTransformation() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTBody_TextTransformationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTBody_TextTransformation' in table 'WebPreferences' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTBody_TextTransformationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTBody_TextDecoration() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTBody_TextDecorationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTBody_TextDecoration' in table 'WebPreferences' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTBody_TextDecorationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTBody_BorderColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTBody_BorderColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTBody_BorderColor' in table 'WebPreferences' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTBody_BorderColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTBody_BorderWidth() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTBody_BorderWidthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTBody_BorderWidth' in table 'WebPreferences' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTBody_BorderWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EVTLISTBody_BorderStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.EVTLISTBody_BorderStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EVTLISTBody_BorderStyle' in table 'WebPreferences' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.EVTLISTBody_BorderStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTHeader_ForeColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTHeader_ForeColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTHeader_ForeColorNull()
            Me(Me.tableWebPreferences.EVTLISTHeader_ForeColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTHeader_BackColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTHeader_BackColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTHeader_BackColorNull()
            Me(Me.tableWebPreferences.EVTLISTHeader_BackColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTHeader_FontFamilyNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTHeader_FontFamilyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTHeader_FontFamilyNull()
            Me(Me.tableWebPreferences.EVTLISTHeader_FontFamilyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTHeader_FontSizeNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTHeader_FontSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTHeader_FontSizeNull()
            Me(Me.tableWebPreferences.EVTLISTHeader_FontSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTHeader_FontStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTHeader_FontStyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTHeader_FontStyleNull()
            Me(Me.tableWebPreferences.EVTLISTHeader_FontStyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTHeader_FontWeightNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTHeader_FontWeightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTHeader_FontWeightNull()
            Me(Me.tableWebPreferences.EVTLISTHeader_FontWeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTHeader_FontVariantNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTHeader_FontVariantColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTHeader_FontVariantNull()
            Me(Me.tableWebPreferences.EVTLISTHeader_FontVariantColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTHeader_TextAlignNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTHeader_TextAlignColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTHeader_TextAlignNull()
            Me(Me.tableWebPreferences.EVTLISTHeader_TextAlignColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTHeader_TextTransformationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTHeader_TextTransformationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTHeader_TextTransformationNull()
            Me(Me.tableWebPreferences.EVTLISTHeader_TextTransformationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTHeader_TextDecorationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTHeader_TextDecorationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTHeader_TextDecorationNull()
            Me(Me.tableWebPreferences.EVTLISTHeader_TextDecorationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTHeader_BorderColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTHeader_BorderColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTHeader_BorderColorNull()
            Me(Me.tableWebPreferences.EVTLISTHeader_BorderColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTHeader_BorderWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTHeader_BorderWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTHeader_BorderWidthNull()
            Me(Me.tableWebPreferences.EVTLISTHeader_BorderWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTHeader_BorderStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTHeader_BorderStyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTHeader_BorderStyleNull()
            Me(Me.tableWebPreferences.EVTLISTHeader_BorderStyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTBody_ForeColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTBody_ForeColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTBody_ForeColorNull()
            Me(Me.tableWebPreferences.EVTLISTBody_ForeColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTBody_BackColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTBody_BackColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTBody_BackColorNull()
            Me(Me.tableWebPreferences.EVTLISTBody_BackColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTBody_FontFamilyNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTBody_FontFamilyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTBody_FontFamilyNull()
            Me(Me.tableWebPreferences.EVTLISTBody_FontFamilyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTBody_FontSizeNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTBody_FontSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTBody_FontSizeNull()
            Me(Me.tableWebPreferences.EVTLISTBody_FontSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTBody_FontStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTBody_FontStyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTBody_FontStyleNull()
            Me(Me.tableWebPreferences.EVTLISTBody_FontStyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTBody_FontWeightNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTBody_FontWeightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTBody_FontWeightNull()
            Me(Me.tableWebPreferences.EVTLISTBody_FontWeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTBody_FontVariantNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTBody_FontVariantColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTBody_FontVariantNull()
            Me(Me.tableWebPreferences.EVTLISTBody_FontVariantColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTBody_TextAlignNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTBody_TextAlignColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTBody_TextAlignNull()
            Me(Me.tableWebPreferences.EVTLISTBody_TextAlignColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTBody_TextTransformationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTBody_TextTransformationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTBody_TextTransformationNull()
            Me(Me.tableWebPreferences.EVTLISTBody_TextTransformationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTBody_TextDecorationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTBody_TextDecorationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTBody_TextDecorationNull()
            Me(Me.tableWebPreferences.EVTLISTBody_TextDecorationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTBody_BorderColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTBody_BorderColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTBody_BorderColorNull()
            Me(Me.tableWebPreferences.EVTLISTBody_BorderColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTBody_BorderWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTBody_BorderWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTBody_BorderWidthNull()
            Me(Me.tableWebPreferences.EVTLISTBody_BorderWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEVTLISTBody_BorderStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.EVTLISTBody_BorderStyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEVTLISTBody_BorderStyleNull()
            Me(Me.tableWebPreferences.EVTLISTBody_BorderStyleColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class WebPreferencesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As WebPreferencesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As WebPreferencesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As WebPreferencesRow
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
