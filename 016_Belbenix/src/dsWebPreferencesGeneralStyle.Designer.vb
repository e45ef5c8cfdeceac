'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsWebPreferencesGeneralStyle"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsWebPreferencesGeneralStyle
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
        Dim cln As dsWebPreferencesGeneralStyle = CType(MyBase.Clone,dsWebPreferencesGeneralStyle)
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
        Me.DataSetName = "dsWebPreferencesGeneralStyle"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsWebPreferencesGeneralStyle.xsd"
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
        Dim ds As dsWebPreferencesGeneralStyle = New dsWebPreferencesGeneralStyle()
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
        
        Private columnGENHeader_ForeColor As Global.System.Data.DataColumn
        
        Private columnGENHeader_BackColor As Global.System.Data.DataColumn
        
        Private columnGENHeader_FontFamily As Global.System.Data.DataColumn
        
        Private columnGENHeader_FontSize As Global.System.Data.DataColumn
        
        Private columnGENHeader_FontStyle As Global.System.Data.DataColumn
        
        Private columnGENHeader_FontWeight As Global.System.Data.DataColumn
        
        Private columnGENHeader_FontVariant As Global.System.Data.DataColumn
        
        Private columnGENHeader_TextAlign As Global.System.Data.DataColumn
        
        Private columnGENHeader_TextTransformation As Global.System.Data.DataColumn
        
        Private columnGENHeader_TextDecoration As Global.System.Data.DataColumn
        
        Private columnGENHeader_BorderColor As Global.System.Data.DataColumn
        
        Private columnGENHeader_BorderWidth As Global.System.Data.DataColumn
        
        Private columnGENHeader_BorderStyle As Global.System.Data.DataColumn
        
        Private columnGENBody_ForeColor As Global.System.Data.DataColumn
        
        Private columnGENBody_BackColor As Global.System.Data.DataColumn
        
        Private columnGENBody_FontFamily As Global.System.Data.DataColumn
        
        Private columnGENBody_FontSize As Global.System.Data.DataColumn
        
        Private columnGENBody_FontStyle As Global.System.Data.DataColumn
        
        Private columnGENBody_FontWeight As Global.System.Data.DataColumn
        
        Private columnGENBody_FontVariant As Global.System.Data.DataColumn
        
        Private columnGENBody_TextAlign As Global.System.Data.DataColumn
        
        Private columnGENBody_TextTransformation As Global.System.Data.DataColumn
        
        Private columnGENBody_TextDecoration As Global.System.Data.DataColumn
        
        Private columnGENBody_BorderColor As Global.System.Data.DataColumn
        
        Private columnGENBody_BorderWidth As Global.System.Data.DataColumn
        
        Private columnGENBody_BorderStyle As Global.System.Data.DataColumn
        
        Private columnGENHyperlink_ForeColor As Global.System.Data.DataColumn
        
        Private columnGENHyperlink_BackColor As Global.System.Data.DataColumn
        
        Private columnGENHyperlink_FontFamily As Global.System.Data.DataColumn
        
        Private columnGENHyperlink_FontSize As Global.System.Data.DataColumn
        
        Private columnGENHyperlink_FontStyle As Global.System.Data.DataColumn
        
        Private columnGENHyperlink_FontWeight As Global.System.Data.DataColumn
        
        Private columnGENHyperlink_FontVariant As Global.System.Data.DataColumn
        
        Private columnGENHyperlink_TextAlign As Global.System.Data.DataColumn
        
        Private columnGENHyperlink_TextTransformation As Global.System.Data.DataColumn
        
        Private columnGENHyperlink_TextDecoration As Global.System.Data.DataColumn
        
        Private columnGENHyperlink_BorderColor As Global.System.Data.DataColumn
        
        Private columnGENHyperlink_BorderWidth As Global.System.Data.DataColumn
        
        Private columnGENHyperlink_BorderStyle As Global.System.Data.DataColumn
        
        Private columnOverrideCSS As Global.System.Data.DataColumn
        
        Private columnCSS As Global.System.Data.DataColumn
        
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
        Public ReadOnly Property GENHeader_ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHeader_ForeColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHeader_BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHeader_BackColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHeader_FontFamilyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHeader_FontFamily
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHeader_FontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHeader_FontSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHeader_FontStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHeader_FontStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHeader_FontWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHeader_FontWeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHeader_FontVariantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHeader_FontVariant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHeader_TextAlignColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHeader_TextAlign
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHeader_TextTransformationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHeader_TextTransformation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHeader_TextDecorationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHeader_TextDecoration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHeader_BorderColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHeader_BorderColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHeader_BorderWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHeader_BorderWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHeader_BorderStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHeader_BorderStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENBody_ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENBody_ForeColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENBody_BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENBody_BackColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENBody_FontFamilyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENBody_FontFamily
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENBody_FontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENBody_FontSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENBody_FontStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENBody_FontStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENBody_FontWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENBody_FontWeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENBody_FontVariantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENBody_FontVariant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENBody_TextAlignColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENBody_TextAlign
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENBody_TextTransformationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENBody_TextTransformation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENBody_TextDecorationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENBody_TextDecoration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENBody_BorderColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENBody_BorderColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENBody_BorderWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENBody_BorderWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENBody_BorderStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENBody_BorderStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHyperlink_ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHyperlink_ForeColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHyperlink_BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHyperlink_BackColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHyperlink_FontFamilyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHyperlink_FontFamily
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHyperlink_FontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHyperlink_FontSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHyperlink_FontStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHyperlink_FontStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHyperlink_FontWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHyperlink_FontWeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHyperlink_FontVariantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHyperlink_FontVariant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHyperlink_TextAlignColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHyperlink_TextAlign
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHyperlink_TextTransformationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHyperlink_TextTransformation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHyperlink_TextDecorationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHyperlink_TextDecoration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHyperlink_BorderColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHyperlink_BorderColor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHyperlink_BorderWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHyperlink_BorderWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GENHyperlink_BorderStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENHyperlink_BorderStyle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OverrideCSSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOverrideCSS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CSSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSS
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
        Public Overloads Function AddWebPreferencesRow(ByVal GENHeader_ForeColor As String, ByVal GENHeader_BackColor As String, ByVal GENHeader_FontFamily As String, ByVal GENHeader_FontSize As String, ByVal GENHeader_FontStyle As String, ByVal GENHeader_FontWeight As String, ByVal GENHeader_FontVariant As String, ByVal GENHeader_TextAlign As String, ByVal GENHeader_TextTransformation As String, ByVal GENHeader_TextDecoration As String, ByVal GENHeader_BorderColor As String, ByVal GENHeader_BorderWidth As String, ByVal GENHeader_BorderStyle As String, ByVal GENBody_ForeColor As String, ByVal GENBody_BackColor As String, ByVal GENBody_FontFamily As String, ByVal GENBody_FontSize As String, ByVal GENBody_FontStyle As String, ByVal GENBody_FontWeight As String, ByVal GENBody_FontVariant As String, ByVal GENBody_TextAlign As String, ByVal GENBody_TextTransformation As String, ByVal GENBody_TextDecoration As String, ByVal GENBody_BorderColor As String, ByVal GENBody_BorderWidth As String, ByVal GENBody_BorderStyle As String, ByVal GENHyperlink_ForeColor As String, ByVal GENHyperlink_BackColor As String, ByVal GENHyperlink_FontFamily As String, ByVal GENHyperlink_FontSize As String, ByVal GENHyperlink_FontStyle As String, ByVal GENHyperlink_FontWeight As String, ByVal GENHyperlink_FontVariant As String, ByVal GENHyperlink_TextAlign As String, ByVal GENHyperlink_TextTransformation As String, ByVal GENHyperlink_TextDecoration As String, ByVal GENHyperlink_BorderColor As String, ByVal GENHyperlink_BorderWidth As String, ByVal GENHyperlink_BorderStyle As String, ByVal OverrideCSS As Boolean, ByVal CSS As String) As WebPreferencesRow
            Dim rowWebPreferencesRow As WebPreferencesRow = CType(Me.NewRow,WebPreferencesRow)
            Dim columnValuesArray As Object() = New Object() {Nothing, GENHeader_ForeColor, GENHeader_BackColor, GENHeader_FontFamily, GENHeader_FontSize, GENHeader_FontStyle, GENHeader_FontWeight, GENHeader_FontVariant, GENHeader_TextAlign, GENHeader_TextTransformation, GENHeader_TextDecoration, GENHeader_BorderColor, GENHeader_BorderWidth, GENHeader_BorderStyle, GENBody_ForeColor, GENBody_BackColor, GENBody_FontFamily, GENBody_FontSize, GENBody_FontStyle, GENBody_FontWeight, GENBody_FontVariant, GENBody_TextAlign, GENBody_TextTransformation, GENBody_TextDecoration, GENBody_BorderColor, GENBody_BorderWidth, GENBody_BorderStyle, GENHyperlink_ForeColor, GENHyperlink_BackColor, GENHyperlink_FontFamily, GENHyperlink_FontSize, GENHyperlink_FontStyle, GENHyperlink_FontWeight, GENHyperlink_FontVariant, GENHyperlink_TextAlign, GENHyperlink_TextTransformation, GENHyperlink_TextDecoration, GENHyperlink_BorderColor, GENHyperlink_BorderWidth, GENHyperlink_BorderStyle, OverrideCSS, CSS}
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
            Me.columnGENHeader_ForeColor = MyBase.Columns("GENHeader_ForeColor")
            Me.columnGENHeader_BackColor = MyBase.Columns("GENHeader_BackColor")
            Me.columnGENHeader_FontFamily = MyBase.Columns("GENHeader_FontFamily")
            Me.columnGENHeader_FontSize = MyBase.Columns("GENHeader_FontSize")
            Me.columnGENHeader_FontStyle = MyBase.Columns("GENHeader_FontStyle")
            Me.columnGENHeader_FontWeight = MyBase.Columns("GENHeader_FontWeight")
            Me.columnGENHeader_FontVariant = MyBase.Columns("GENHeader_FontVariant")
            Me.columnGENHeader_TextAlign = MyBase.Columns("GENHeader_TextAlign")
            Me.columnGENHeader_TextTransformation = MyBase.Columns("GENHeader_TextTransformation")
            Me.columnGENHeader_TextDecoration = MyBase.Columns("GENHeader_TextDecoration")
            Me.columnGENHeader_BorderColor = MyBase.Columns("GENHeader_BorderColor")
            Me.columnGENHeader_BorderWidth = MyBase.Columns("GENHeader_BorderWidth")
            Me.columnGENHeader_BorderStyle = MyBase.Columns("GENHeader_BorderStyle")
            Me.columnGENBody_ForeColor = MyBase.Columns("GENBody_ForeColor")
            Me.columnGENBody_BackColor = MyBase.Columns("GENBody_BackColor")
            Me.columnGENBody_FontFamily = MyBase.Columns("GENBody_FontFamily")
            Me.columnGENBody_FontSize = MyBase.Columns("GENBody_FontSize")
            Me.columnGENBody_FontStyle = MyBase.Columns("GENBody_FontStyle")
            Me.columnGENBody_FontWeight = MyBase.Columns("GENBody_FontWeight")
            Me.columnGENBody_FontVariant = MyBase.Columns("GENBody_FontVariant")
            Me.columnGENBody_TextAlign = MyBase.Columns("GENBody_TextAlign")
            Me.columnGENBody_TextTransformation = MyBase.Columns("GENBody_TextTransformation")
            Me.columnGENBody_TextDecoration = MyBase.Columns("GENBody_TextDecoration")
            Me.columnGENBody_BorderColor = MyBase.Columns("GENBody_BorderColor")
            Me.columnGENBody_BorderWidth = MyBase.Columns("GENBody_BorderWidth")
            Me.columnGENBody_BorderStyle = MyBase.Columns("GENBody_BorderStyle")
            Me.columnGENHyperlink_ForeColor = MyBase.Columns("GENHyperlink_ForeColor")
            Me.columnGENHyperlink_BackColor = MyBase.Columns("GENHyperlink_BackColor")
            Me.columnGENHyperlink_FontFamily = MyBase.Columns("GENHyperlink_FontFamily")
            Me.columnGENHyperlink_FontSize = MyBase.Columns("GENHyperlink_FontSize")
            Me.columnGENHyperlink_FontStyle = MyBase.Columns("GENHyperlink_FontStyle")
            Me.columnGENHyperlink_FontWeight = MyBase.Columns("GENHyperlink_FontWeight")
            Me.columnGENHyperlink_FontVariant = MyBase.Columns("GENHyperlink_FontVariant")
            Me.columnGENHyperlink_TextAlign = MyBase.Columns("GENHyperlink_TextAlign")
            Me.columnGENHyperlink_TextTransformation = MyBase.Columns("GENHyperlink_TextTransformation")
            Me.columnGENHyperlink_TextDecoration = MyBase.Columns("GENHyperlink_TextDecoration")
            Me.columnGENHyperlink_BorderColor = MyBase.Columns("GENHyperlink_BorderColor")
            Me.columnGENHyperlink_BorderWidth = MyBase.Columns("GENHyperlink_BorderWidth")
            Me.columnGENHyperlink_BorderStyle = MyBase.Columns("GENHyperlink_BorderStyle")
            Me.columnOverrideCSS = MyBase.Columns("OverrideCSS")
            Me.columnCSS = MyBase.Columns("CSS")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnGENHeader_ForeColor = New Global.System.Data.DataColumn("GENHeader_ForeColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHeader_ForeColor)
            Me.columnGENHeader_BackColor = New Global.System.Data.DataColumn("GENHeader_BackColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHeader_BackColor)
            Me.columnGENHeader_FontFamily = New Global.System.Data.DataColumn("GENHeader_FontFamily", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHeader_FontFamily)
            Me.columnGENHeader_FontSize = New Global.System.Data.DataColumn("GENHeader_FontSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHeader_FontSize)
            Me.columnGENHeader_FontStyle = New Global.System.Data.DataColumn("GENHeader_FontStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHeader_FontStyle)
            Me.columnGENHeader_FontWeight = New Global.System.Data.DataColumn("GENHeader_FontWeight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHeader_FontWeight)
            Me.columnGENHeader_FontVariant = New Global.System.Data.DataColumn("GENHeader_FontVariant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHeader_FontVariant)
            Me.columnGENHeader_TextAlign = New Global.System.Data.DataColumn("GENHeader_TextAlign", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHeader_TextAlign)
            Me.columnGENHeader_TextTransformation = New Global.System.Data.DataColumn("GENHeader_TextTransformation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHeader_TextTransformation)
            Me.columnGENHeader_TextDecoration = New Global.System.Data.DataColumn("GENHeader_TextDecoration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHeader_TextDecoration)
            Me.columnGENHeader_BorderColor = New Global.System.Data.DataColumn("GENHeader_BorderColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHeader_BorderColor)
            Me.columnGENHeader_BorderWidth = New Global.System.Data.DataColumn("GENHeader_BorderWidth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHeader_BorderWidth)
            Me.columnGENHeader_BorderStyle = New Global.System.Data.DataColumn("GENHeader_BorderStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHeader_BorderStyle)
            Me.columnGENBody_ForeColor = New Global.System.Data.DataColumn("GENBody_ForeColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENBody_ForeColor)
            Me.columnGENBody_BackColor = New Global.System.Data.DataColumn("GENBody_BackColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENBody_BackColor)
            Me.columnGENBody_FontFamily = New Global.System.Data.DataColumn("GENBody_FontFamily", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENBody_FontFamily)
            Me.columnGENBody_FontSize = New Global.System.Data.DataColumn("GENBody_FontSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENBody_FontSize)
            Me.columnGENBody_FontStyle = New Global.System.Data.DataColumn("GENBody_FontStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENBody_FontStyle)
            Me.columnGENBody_FontWeight = New Global.System.Data.DataColumn("GENBody_FontWeight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENBody_FontWeight)
            Me.columnGENBody_FontVariant = New Global.System.Data.DataColumn("GENBody_FontVariant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENBody_FontVariant)
            Me.columnGENBody_TextAlign = New Global.System.Data.DataColumn("GENBody_TextAlign", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENBody_TextAlign)
            Me.columnGENBody_TextTransformation = New Global.System.Data.DataColumn("GENBody_TextTransformation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENBody_TextTransformation)
            Me.columnGENBody_TextDecoration = New Global.System.Data.DataColumn("GENBody_TextDecoration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENBody_TextDecoration)
            Me.columnGENBody_BorderColor = New Global.System.Data.DataColumn("GENBody_BorderColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENBody_BorderColor)
            Me.columnGENBody_BorderWidth = New Global.System.Data.DataColumn("GENBody_BorderWidth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENBody_BorderWidth)
            Me.columnGENBody_BorderStyle = New Global.System.Data.DataColumn("GENBody_BorderStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENBody_BorderStyle)
            Me.columnGENHyperlink_ForeColor = New Global.System.Data.DataColumn("GENHyperlink_ForeColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHyperlink_ForeColor)
            Me.columnGENHyperlink_BackColor = New Global.System.Data.DataColumn("GENHyperlink_BackColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHyperlink_BackColor)
            Me.columnGENHyperlink_FontFamily = New Global.System.Data.DataColumn("GENHyperlink_FontFamily", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHyperlink_FontFamily)
            Me.columnGENHyperlink_FontSize = New Global.System.Data.DataColumn("GENHyperlink_FontSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHyperlink_FontSize)
            Me.columnGENHyperlink_FontStyle = New Global.System.Data.DataColumn("GENHyperlink_FontStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHyperlink_FontStyle)
            Me.columnGENHyperlink_FontWeight = New Global.System.Data.DataColumn("GENHyperlink_FontWeight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHyperlink_FontWeight)
            Me.columnGENHyperlink_FontVariant = New Global.System.Data.DataColumn("GENHyperlink_FontVariant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHyperlink_FontVariant)
            Me.columnGENHyperlink_TextAlign = New Global.System.Data.DataColumn("GENHyperlink_TextAlign", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHyperlink_TextAlign)
            Me.columnGENHyperlink_TextTransformation = New Global.System.Data.DataColumn("GENHyperlink_TextTransformation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHyperlink_TextTransformation)
            Me.columnGENHyperlink_TextDecoration = New Global.System.Data.DataColumn("GENHyperlink_TextDecoration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHyperlink_TextDecoration)
            Me.columnGENHyperlink_BorderColor = New Global.System.Data.DataColumn("GENHyperlink_BorderColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHyperlink_BorderColor)
            Me.columnGENHyperlink_BorderWidth = New Global.System.Data.DataColumn("GENHyperlink_BorderWidth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHyperlink_BorderWidth)
            Me.columnGENHyperlink_BorderStyle = New Global.System.Data.DataColumn("GENHyperlink_BorderStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENHyperlink_BorderStyle)
            Me.columnOverrideCSS = New Global.System.Data.DataColumn("OverrideCSS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOverrideCSS)
            Me.columnCSS = New Global.System.Data.DataColumn("CSS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCSS)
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
            Dim ds As dsWebPreferencesGeneralStyle = New dsWebPreferencesGeneralStyle()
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
        Public Property GENHeader_ForeColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHeader_ForeColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHeader_ForeColor' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHeader_ForeColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHeader_BackColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHeader_BackColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHeader_BackColor' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHeader_BackColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHeader_FontFamily() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHeader_FontFamilyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHeader_FontFamily' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHeader_FontFamilyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHeader_FontSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHeader_FontSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHeader_FontSize' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHeader_FontSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHeader_FontStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHeader_FontStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHeader_FontStyle' in table 'WebPreferences' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHeader_FontStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHeader_FontWeight() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHeader_FontWeightColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHeader_FontWeight' in table 'WebPreferences' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHeader_FontWeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHeader_FontVariant() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHeader_FontVariantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHeader_FontVariant' in table 'WebPreferences' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHeader_FontVariantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHeader_TextAlign() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHeader_TextAlignColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHeader_TextAlign' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHeader_TextAlignColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHeader_TextTransformation() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHeader_TextTransformationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHeader_TextTransformation' in table 'WebPreferences' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHeader_TextTransformationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHeader_TextDecoration() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHeader_TextDecorationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHeader_TextDecoration' in table 'WebPreferences' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHeader_TextDecorationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHeader_BorderColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHeader_BorderColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHeader_BorderColor' in table 'WebPreferences' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHeader_BorderColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHeader_BorderWidth() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHeader_BorderWidthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHeader_BorderWidth' in table 'WebPreferences' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHeader_BorderWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHeader_BorderStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHeader_BorderStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHeader_BorderStyle' in table 'WebPreferences' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHeader_BorderStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENBody_ForeColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENBody_ForeColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENBody_ForeColor' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENBody_ForeColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENBody_BackColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENBody_BackColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENBody_BackColor' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENBody_BackColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENBody_FontFamily() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENBody_FontFamilyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENBody_FontFamily' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENBody_FontFamilyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENBody_FontSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENBody_FontSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENBody_FontSize' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENBody_FontSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENBody_FontStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENBody_FontStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENBody_FontStyle' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENBody_FontStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENBody_FontWeight() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENBody_FontWeightColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENBody_FontWeight' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENBody_FontWeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENBody_FontVariant() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENBody_FontVariantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENBody_FontVariant' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENBody_FontVariantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENBody_TextAlign() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENBody_TextAlignColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENBody_TextAlign' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENBody_TextAlignColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENBody_TextTransformation() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENBody_TextTransformationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENBody_TextTransformation' in table 'WebPreferences' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENBody_TextTransformationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENBody_TextDecoration() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENBody_TextDecorationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENBody_TextDecoration' in table 'WebPreferences' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENBody_TextDecorationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENBody_BorderColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENBody_BorderColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENBody_BorderColor' in table 'WebPreferences' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENBody_BorderColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENBody_BorderWidth() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENBody_BorderWidthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENBody_BorderWidth' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENBody_BorderWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENBody_BorderStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENBody_BorderStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENBody_BorderStyle' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENBody_BorderStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHyperlink_ForeColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHyperlink_ForeColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHyperlink_ForeColor' in table 'WebPreferences' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHyperlink_ForeColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHyperlink_BackColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHyperlink_BackColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHyperlink_BackColor' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHyperlink_BackColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHyperlink_FontFamily() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHyperlink_FontFamilyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHyperlink_FontFamily' in table 'WebPreferences' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHyperlink_FontFamilyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHyperlink_FontSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHyperlink_FontSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHyperlink_FontSize' in table 'WebPreferences' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHyperlink_FontSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHyperlink_FontStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHyperlink_FontStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHyperlink_FontStyle' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHyperlink_FontStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHyperlink_FontWeight() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHyperlink_FontWeightColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHyperlink_FontWeight' in table 'WebPreferences' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHyperlink_FontWeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHyperlink_FontVariant() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHyperlink_FontVariantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHyperlink_FontVariant' in table 'WebPreferences' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHyperlink_FontVariantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHyperlink_TextAlign() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHyperlink_TextAlignColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHyperlink_TextAlign' in table 'WebPreferences' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHyperlink_TextAlignColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHyperlink_TextTransformation() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHyperlink_TextTransformationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHyperlink_TextTransformation' in table 'WebPreferences'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHyperlink_TextTransformationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHyperlink_TextDecoration() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHyperlink_TextDecorationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHyperlink_TextDecoration' in table 'WebPreferences' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHyperlink_TextDecorationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHyperlink_BorderColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHyperlink_BorderColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHyperlink_BorderColor' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHyperlink_BorderColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHyperlink_BorderWidth() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHyperlink_BorderWidthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHyperlink_BorderWidth' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHyperlink_BorderWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GENHyperlink_BorderStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.GENHyperlink_BorderStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENHyperlink_BorderStyle' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.GENHyperlink_BorderStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OverrideCSS() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.OverrideCSSColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverrideCSS' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.OverrideCSSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CSS() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CSSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CSS' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CSSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHeader_ForeColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHeader_ForeColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHeader_ForeColorNull()
            Me(Me.tableWebPreferences.GENHeader_ForeColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHeader_BackColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHeader_BackColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHeader_BackColorNull()
            Me(Me.tableWebPreferences.GENHeader_BackColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHeader_FontFamilyNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHeader_FontFamilyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHeader_FontFamilyNull()
            Me(Me.tableWebPreferences.GENHeader_FontFamilyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHeader_FontSizeNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHeader_FontSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHeader_FontSizeNull()
            Me(Me.tableWebPreferences.GENHeader_FontSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHeader_FontStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHeader_FontStyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHeader_FontStyleNull()
            Me(Me.tableWebPreferences.GENHeader_FontStyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHeader_FontWeightNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHeader_FontWeightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHeader_FontWeightNull()
            Me(Me.tableWebPreferences.GENHeader_FontWeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHeader_FontVariantNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHeader_FontVariantColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHeader_FontVariantNull()
            Me(Me.tableWebPreferences.GENHeader_FontVariantColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHeader_TextAlignNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHeader_TextAlignColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHeader_TextAlignNull()
            Me(Me.tableWebPreferences.GENHeader_TextAlignColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHeader_TextTransformationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHeader_TextTransformationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHeader_TextTransformationNull()
            Me(Me.tableWebPreferences.GENHeader_TextTransformationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHeader_TextDecorationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHeader_TextDecorationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHeader_TextDecorationNull()
            Me(Me.tableWebPreferences.GENHeader_TextDecorationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHeader_BorderColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHeader_BorderColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHeader_BorderColorNull()
            Me(Me.tableWebPreferences.GENHeader_BorderColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHeader_BorderWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHeader_BorderWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHeader_BorderWidthNull()
            Me(Me.tableWebPreferences.GENHeader_BorderWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHeader_BorderStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHeader_BorderStyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHeader_BorderStyleNull()
            Me(Me.tableWebPreferences.GENHeader_BorderStyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENBody_ForeColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENBody_ForeColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENBody_ForeColorNull()
            Me(Me.tableWebPreferences.GENBody_ForeColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENBody_BackColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENBody_BackColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENBody_BackColorNull()
            Me(Me.tableWebPreferences.GENBody_BackColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENBody_FontFamilyNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENBody_FontFamilyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENBody_FontFamilyNull()
            Me(Me.tableWebPreferences.GENBody_FontFamilyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENBody_FontSizeNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENBody_FontSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENBody_FontSizeNull()
            Me(Me.tableWebPreferences.GENBody_FontSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENBody_FontStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENBody_FontStyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENBody_FontStyleNull()
            Me(Me.tableWebPreferences.GENBody_FontStyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENBody_FontWeightNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENBody_FontWeightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENBody_FontWeightNull()
            Me(Me.tableWebPreferences.GENBody_FontWeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENBody_FontVariantNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENBody_FontVariantColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENBody_FontVariantNull()
            Me(Me.tableWebPreferences.GENBody_FontVariantColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENBody_TextAlignNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENBody_TextAlignColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENBody_TextAlignNull()
            Me(Me.tableWebPreferences.GENBody_TextAlignColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENBody_TextTransformationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENBody_TextTransformationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENBody_TextTransformationNull()
            Me(Me.tableWebPreferences.GENBody_TextTransformationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENBody_TextDecorationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENBody_TextDecorationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENBody_TextDecorationNull()
            Me(Me.tableWebPreferences.GENBody_TextDecorationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENBody_BorderColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENBody_BorderColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENBody_BorderColorNull()
            Me(Me.tableWebPreferences.GENBody_BorderColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENBody_BorderWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENBody_BorderWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENBody_BorderWidthNull()
            Me(Me.tableWebPreferences.GENBody_BorderWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENBody_BorderStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENBody_BorderStyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENBody_BorderStyleNull()
            Me(Me.tableWebPreferences.GENBody_BorderStyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHyperlink_ForeColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHyperlink_ForeColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHyperlink_ForeColorNull()
            Me(Me.tableWebPreferences.GENHyperlink_ForeColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHyperlink_BackColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHyperlink_BackColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHyperlink_BackColorNull()
            Me(Me.tableWebPreferences.GENHyperlink_BackColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHyperlink_FontFamilyNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHyperlink_FontFamilyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHyperlink_FontFamilyNull()
            Me(Me.tableWebPreferences.GENHyperlink_FontFamilyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHyperlink_FontSizeNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHyperlink_FontSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHyperlink_FontSizeNull()
            Me(Me.tableWebPreferences.GENHyperlink_FontSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHyperlink_FontStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHyperlink_FontStyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHyperlink_FontStyleNull()
            Me(Me.tableWebPreferences.GENHyperlink_FontStyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHyperlink_FontWeightNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHyperlink_FontWeightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHyperlink_FontWeightNull()
            Me(Me.tableWebPreferences.GENHyperlink_FontWeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHyperlink_FontVariantNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHyperlink_FontVariantColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHyperlink_FontVariantNull()
            Me(Me.tableWebPreferences.GENHyperlink_FontVariantColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHyperlink_TextAlignNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHyperlink_TextAlignColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHyperlink_TextAlignNull()
            Me(Me.tableWebPreferences.GENHyperlink_TextAlignColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHyperlink_TextTransformationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHyperlink_TextTransformationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHyperlink_TextTransformationNull()
            Me(Me.tableWebPreferences.GENHyperlink_TextTransformationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHyperlink_TextDecorationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHyperlink_TextDecorationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHyperlink_TextDecorationNull()
            Me(Me.tableWebPreferences.GENHyperlink_TextDecorationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHyperlink_BorderColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHyperlink_BorderColorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHyperlink_BorderColorNull()
            Me(Me.tableWebPreferences.GENHyperlink_BorderColorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHyperlink_BorderWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHyperlink_BorderWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHyperlink_BorderWidthNull()
            Me(Me.tableWebPreferences.GENHyperlink_BorderWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGENHyperlink_BorderStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.GENHyperlink_BorderStyleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGENHyperlink_BorderStyleNull()
            Me(Me.tableWebPreferences.GENHyperlink_BorderStyleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOverrideCSSNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.OverrideCSSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOverrideCSSNull()
            Me(Me.tableWebPreferences.OverrideCSSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCSSNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CSSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCSSNull()
            Me(Me.tableWebPreferences.CSSColumn) = Global.System.Convert.DBNull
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
