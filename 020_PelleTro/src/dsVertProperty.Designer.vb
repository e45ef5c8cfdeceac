Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsVertProperty"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsVertProperty
    Inherits Global.System.Data.DataSet
    
    Private tableVertAptAssoc_ProfileType_Property As VertAptAssoc_ProfileType_PropertyDataTable
    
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
            If (Not (ds.Tables("VertAptAssoc_ProfileType_Property")) Is Nothing) Then
                MyBase.Tables.Add(New VertAptAssoc_ProfileType_PropertyDataTable(ds.Tables("VertAptAssoc_ProfileType_Property")))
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
    Public ReadOnly Property VertAptAssoc_ProfileType_Property() As VertAptAssoc_ProfileType_PropertyDataTable
        Get
            Return Me.tableVertAptAssoc_ProfileType_Property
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
        Dim cln As dsVertProperty = CType(MyBase.Clone,dsVertProperty)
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
            If (Not (ds.Tables("VertAptAssoc_ProfileType_Property")) Is Nothing) Then
                MyBase.Tables.Add(New VertAptAssoc_ProfileType_PropertyDataTable(ds.Tables("VertAptAssoc_ProfileType_Property")))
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
        Me.tableVertAptAssoc_ProfileType_Property = CType(MyBase.Tables("VertAptAssoc_ProfileType_Property"),VertAptAssoc_ProfileType_PropertyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVertAptAssoc_ProfileType_Property) Is Nothing) Then
                Me.tableVertAptAssoc_ProfileType_Property.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsVertProperty"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsVertProperty.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableVertAptAssoc_ProfileType_Property = New VertAptAssoc_ProfileType_PropertyDataTable()
        MyBase.Tables.Add(Me.tableVertAptAssoc_ProfileType_Property)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeVertAptAssoc_ProfileType_Property() As Boolean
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
        Dim ds As dsVertProperty = New dsVertProperty()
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
    Public Delegate Sub VertAptAssoc_ProfileType_PropertyRowChangeEventHandler(ByVal sender As Object, ByVal e As VertAptAssoc_ProfileType_PropertyRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class VertAptAssoc_ProfileType_PropertyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnId As Global.System.Data.DataColumn
        
        Private columnProfileId As Global.System.Data.DataColumn
        
        Private columnPropertyTypeId As Global.System.Data.DataColumn
        
        Private columnPropertyClassTypeId As Global.System.Data.DataColumn
        
        Private columnHousingTypeId As Global.System.Data.DataColumn
        
        Private columnHousingCategoryTypeId As Global.System.Data.DataColumn
        
        Private columnLocationClassTypeId As Global.System.Data.DataColumn
        
        Private columnYearBuilt As Global.System.Data.DataColumn
        
        Private columnSize As Global.System.Data.DataColumn
        
        Private columnNumberOfUnits As Global.System.Data.DataColumn
        
        Private columnNumberOfBuildings As Global.System.Data.DataColumn
        
        Private columnDistrictNationalCongressional As Global.System.Data.DataColumn
        
        Private columnDistrictStateHouse As Global.System.Data.DataColumn
        
        Private columnDistrictStateSenate As Global.System.Data.DataColumn
        
        Private columnLease As Global.System.Data.DataColumn
        
        Private columnLeaseStartDate As Global.System.Data.DataColumn
        
        Private columnLeaseEndDate As Global.System.Data.DataColumn
        
        Private columnLeaseContact As Global.System.Data.DataColumn
        
        Private columnLeaseContactName As Global.System.Data.DataColumn
        
        Private columnLeaseContactPhone As Global.System.Data.DataColumn
        
        Private columnHousingCategoryAffordable As Global.System.Data.DataColumn
        
        Private columnHousingCategoryCorporate As Global.System.Data.DataColumn
        
        Private columnHousingCategoryStudent As Global.System.Data.DataColumn
        
        Private columnHousingCategoryConventional As Global.System.Data.DataColumn
        
        Private columnHousingCategoryMixedUse As Global.System.Data.DataColumn
        
        Private columnHousingCategoryMilitary As Global.System.Data.DataColumn
        
        Private columnHousingCategoryTaxCredit As Global.System.Data.DataColumn
        
        Private columnHousingCategorySenior As Global.System.Data.DataColumn
        
        Private columnHousingCategoryOther As Global.System.Data.DataColumn
        
        Private columnHousingCategoryOtherValue As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "VertAptAssoc_ProfileType_Property"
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
        Public ReadOnly Property IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProfileIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PropertyTypeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPropertyTypeId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PropertyClassTypeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPropertyClassTypeId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HousingTypeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHousingTypeId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HousingCategoryTypeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHousingCategoryTypeId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LocationClassTypeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocationClassTypeId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property YearBuiltColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYearBuilt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NumberOfUnitsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumberOfUnits
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NumberOfBuildingsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumberOfBuildings
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DistrictNationalCongressionalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistrictNationalCongressional
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DistrictStateHouseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistrictStateHouse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DistrictStateSenateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistrictStateSenate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LeaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLease
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LeaseStartDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeaseStartDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LeaseEndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeaseEndDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LeaseContactColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeaseContact
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LeaseContactNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeaseContactName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LeaseContactPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeaseContactPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HousingCategoryAffordableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHousingCategoryAffordable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HousingCategoryCorporateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHousingCategoryCorporate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HousingCategoryStudentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHousingCategoryStudent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HousingCategoryConventionalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHousingCategoryConventional
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HousingCategoryMixedUseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHousingCategoryMixedUse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HousingCategoryMilitaryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHousingCategoryMilitary
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HousingCategoryTaxCreditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHousingCategoryTaxCredit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HousingCategorySeniorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHousingCategorySenior
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HousingCategoryOtherColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHousingCategoryOther
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HousingCategoryOtherValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHousingCategoryOtherValue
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As VertAptAssoc_ProfileType_PropertyRow
            Get
                Return CType(Me.Rows(index),VertAptAssoc_ProfileType_PropertyRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event VertAptAssoc_ProfileType_PropertyRowChanging As VertAptAssoc_ProfileType_PropertyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event VertAptAssoc_ProfileType_PropertyRowChanged As VertAptAssoc_ProfileType_PropertyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event VertAptAssoc_ProfileType_PropertyRowDeleting As VertAptAssoc_ProfileType_PropertyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event VertAptAssoc_ProfileType_PropertyRowDeleted As VertAptAssoc_ProfileType_PropertyRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddVertAptAssoc_ProfileType_PropertyRow(ByVal row As VertAptAssoc_ProfileType_PropertyRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddVertAptAssoc_ProfileType_PropertyRow( _
                    ByVal ProfileId As Integer,  _
                    ByVal PropertyTypeId As Integer,  _
                    ByVal PropertyClassTypeId As Integer,  _
                    ByVal HousingTypeId As Integer,  _
                    ByVal HousingCategoryTypeId As Integer,  _
                    ByVal LocationClassTypeId As Integer,  _
                    ByVal YearBuilt As Integer,  _
                    ByVal Size As Integer,  _
                    ByVal NumberOfUnits As Integer,  _
                    ByVal NumberOfBuildings As Integer,  _
                    ByVal DistrictNationalCongressional As String,  _
                    ByVal DistrictStateHouse As String,  _
                    ByVal DistrictStateSenate As String,  _
                    ByVal Lease As String,  _
                    ByVal LeaseStartDate As Date,  _
                    ByVal LeaseEndDate As Date,  _
                    ByVal LeaseContact As Integer,  _
                    ByVal LeaseContactName As String,  _
                    ByVal LeaseContactPhone As String,  _
                    ByVal HousingCategoryAffordable As Boolean,  _
                    ByVal HousingCategoryCorporate As Boolean,  _
                    ByVal HousingCategoryStudent As Boolean,  _
                    ByVal HousingCategoryConventional As Boolean,  _
                    ByVal HousingCategoryMixedUse As Boolean,  _
                    ByVal HousingCategoryMilitary As Boolean,  _
                    ByVal HousingCategoryTaxCredit As Boolean,  _
                    ByVal HousingCategorySenior As Boolean,  _
                    ByVal HousingCategoryOther As Boolean,  _
                    ByVal HousingCategoryOtherValue As String) As VertAptAssoc_ProfileType_PropertyRow
            Dim rowVertAptAssoc_ProfileType_PropertyRow As VertAptAssoc_ProfileType_PropertyRow = CType(Me.NewRow,VertAptAssoc_ProfileType_PropertyRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, ProfileId, PropertyTypeId, PropertyClassTypeId, HousingTypeId, HousingCategoryTypeId, LocationClassTypeId, YearBuilt, Size, NumberOfUnits, NumberOfBuildings, DistrictNationalCongressional, DistrictStateHouse, DistrictStateSenate, Lease, LeaseStartDate, LeaseEndDate, LeaseContact, LeaseContactName, LeaseContactPhone, HousingCategoryAffordable, HousingCategoryCorporate, HousingCategoryStudent, HousingCategoryConventional, HousingCategoryMixedUse, HousingCategoryMilitary, HousingCategoryTaxCredit, HousingCategorySenior, HousingCategoryOther, HousingCategoryOtherValue}
            rowVertAptAssoc_ProfileType_PropertyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowVertAptAssoc_ProfileType_PropertyRow)
            Return rowVertAptAssoc_ProfileType_PropertyRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindById(ByVal Id As Integer) As VertAptAssoc_ProfileType_PropertyRow
            Return CType(Me.Rows.Find(New Object() {Id}),VertAptAssoc_ProfileType_PropertyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VertAptAssoc_ProfileType_PropertyDataTable = CType(MyBase.Clone,VertAptAssoc_ProfileType_PropertyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VertAptAssoc_ProfileType_PropertyDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnId = MyBase.Columns("Id")
            Me.columnProfileId = MyBase.Columns("ProfileId")
            Me.columnPropertyTypeId = MyBase.Columns("PropertyTypeId")
            Me.columnPropertyClassTypeId = MyBase.Columns("PropertyClassTypeId")
            Me.columnHousingTypeId = MyBase.Columns("HousingTypeId")
            Me.columnHousingCategoryTypeId = MyBase.Columns("HousingCategoryTypeId")
            Me.columnLocationClassTypeId = MyBase.Columns("LocationClassTypeId")
            Me.columnYearBuilt = MyBase.Columns("YearBuilt")
            Me.columnSize = MyBase.Columns("Size")
            Me.columnNumberOfUnits = MyBase.Columns("NumberOfUnits")
            Me.columnNumberOfBuildings = MyBase.Columns("NumberOfBuildings")
            Me.columnDistrictNationalCongressional = MyBase.Columns("DistrictNationalCongressional")
            Me.columnDistrictStateHouse = MyBase.Columns("DistrictStateHouse")
            Me.columnDistrictStateSenate = MyBase.Columns("DistrictStateSenate")
            Me.columnLease = MyBase.Columns("Lease")
            Me.columnLeaseStartDate = MyBase.Columns("LeaseStartDate")
            Me.columnLeaseEndDate = MyBase.Columns("LeaseEndDate")
            Me.columnLeaseContact = MyBase.Columns("LeaseContact")
            Me.columnLeaseContactName = MyBase.Columns("LeaseContactName")
            Me.columnLeaseContactPhone = MyBase.Columns("LeaseContactPhone")
            Me.columnHousingCategoryAffordable = MyBase.Columns("HousingCategoryAffordable")
            Me.columnHousingCategoryCorporate = MyBase.Columns("HousingCategoryCorporate")
            Me.columnHousingCategoryStudent = MyBase.Columns("HousingCategoryStudent")
            Me.columnHousingCategoryConventional = MyBase.Columns("HousingCategoryConventional")
            Me.columnHousingCategoryMixedUse = MyBase.Columns("HousingCategoryMixedUse")
            Me.columnHousingCategoryMilitary = MyBase.Columns("HousingCategoryMilitary")
            Me.columnHousingCategoryTaxCredit = MyBase.Columns("HousingCategoryTaxCredit")
            Me.columnHousingCategorySenior = MyBase.Columns("HousingCategorySenior")
            Me.columnHousingCategoryOther = MyBase.Columns("HousingCategoryOther")
            Me.columnHousingCategoryOtherValue = MyBase.Columns("HousingCategoryOtherValue")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnId = New Global.System.Data.DataColumn("Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnId)
            Me.columnProfileId = New Global.System.Data.DataColumn("ProfileId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileId)
            Me.columnPropertyTypeId = New Global.System.Data.DataColumn("PropertyTypeId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPropertyTypeId)
            Me.columnPropertyClassTypeId = New Global.System.Data.DataColumn("PropertyClassTypeId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPropertyClassTypeId)
            Me.columnHousingTypeId = New Global.System.Data.DataColumn("HousingTypeId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHousingTypeId)
            Me.columnHousingCategoryTypeId = New Global.System.Data.DataColumn("HousingCategoryTypeId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHousingCategoryTypeId)
            Me.columnLocationClassTypeId = New Global.System.Data.DataColumn("LocationClassTypeId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocationClassTypeId)
            Me.columnYearBuilt = New Global.System.Data.DataColumn("YearBuilt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYearBuilt)
            Me.columnSize = New Global.System.Data.DataColumn("Size", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSize)
            Me.columnNumberOfUnits = New Global.System.Data.DataColumn("NumberOfUnits", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumberOfUnits)
            Me.columnNumberOfBuildings = New Global.System.Data.DataColumn("NumberOfBuildings", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumberOfBuildings)
            Me.columnDistrictNationalCongressional = New Global.System.Data.DataColumn("DistrictNationalCongressional", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistrictNationalCongressional)
            Me.columnDistrictStateHouse = New Global.System.Data.DataColumn("DistrictStateHouse", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistrictStateHouse)
            Me.columnDistrictStateSenate = New Global.System.Data.DataColumn("DistrictStateSenate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistrictStateSenate)
            Me.columnLease = New Global.System.Data.DataColumn("Lease", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLease)
            Me.columnLeaseStartDate = New Global.System.Data.DataColumn("LeaseStartDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeaseStartDate)
            Me.columnLeaseEndDate = New Global.System.Data.DataColumn("LeaseEndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeaseEndDate)
            Me.columnLeaseContact = New Global.System.Data.DataColumn("LeaseContact", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeaseContact)
            Me.columnLeaseContactName = New Global.System.Data.DataColumn("LeaseContactName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeaseContactName)
            Me.columnLeaseContactPhone = New Global.System.Data.DataColumn("LeaseContactPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeaseContactPhone)
            Me.columnHousingCategoryAffordable = New Global.System.Data.DataColumn("HousingCategoryAffordable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHousingCategoryAffordable)
            Me.columnHousingCategoryCorporate = New Global.System.Data.DataColumn("HousingCategoryCorporate", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHousingCategoryCorporate)
            Me.columnHousingCategoryStudent = New Global.System.Data.DataColumn("HousingCategoryStudent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHousingCategoryStudent)
            Me.columnHousingCategoryConventional = New Global.System.Data.DataColumn("HousingCategoryConventional", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHousingCategoryConventional)
            Me.columnHousingCategoryMixedUse = New Global.System.Data.DataColumn("HousingCategoryMixedUse", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHousingCategoryMixedUse)
            Me.columnHousingCategoryMilitary = New Global.System.Data.DataColumn("HousingCategoryMilitary", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHousingCategoryMilitary)
            Me.columnHousingCategoryTaxCredit = New Global.System.Data.DataColumn("HousingCategoryTaxCredit", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHousingCategoryTaxCredit)
            Me.columnHousingCategorySenior = New Global.System.Data.DataColumn("HousingCategorySenior", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHousingCategorySenior)
            Me.columnHousingCategoryOther = New Global.System.Data.DataColumn("HousingCategoryOther", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHousingCategoryOther)
            Me.columnHousingCategoryOtherValue = New Global.System.Data.DataColumn("HousingCategoryOtherValue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHousingCategoryOtherValue)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnId}, true))
            Me.columnId.AutoIncrement = true
            Me.columnId.AllowDBNull = false
            Me.columnId.ReadOnly = true
            Me.columnId.Unique = true
            Me.columnProfileId.AllowDBNull = false
            Me.columnPropertyTypeId.AllowDBNull = false
            Me.columnPropertyTypeId.DefaultValue = CType(1,Integer)
            Me.columnDistrictNationalCongressional.MaxLength = 150
            Me.columnDistrictStateHouse.MaxLength = 150
            Me.columnDistrictStateSenate.MaxLength = 150
            Me.columnLease.MaxLength = 150
            Me.columnLeaseContactName.MaxLength = 150
            Me.columnLeaseContactPhone.MaxLength = 20
            Me.columnHousingCategoryAffordable.AllowDBNull = false
            Me.columnHousingCategoryAffordable.DefaultValue = CType(false,Boolean)
            Me.columnHousingCategoryCorporate.AllowDBNull = false
            Me.columnHousingCategoryCorporate.DefaultValue = CType(false,Boolean)
            Me.columnHousingCategoryStudent.AllowDBNull = false
            Me.columnHousingCategoryStudent.DefaultValue = CType(false,Boolean)
            Me.columnHousingCategoryConventional.AllowDBNull = false
            Me.columnHousingCategoryConventional.DefaultValue = CType(false,Boolean)
            Me.columnHousingCategoryMixedUse.AllowDBNull = false
            Me.columnHousingCategoryMixedUse.DefaultValue = CType(false,Boolean)
            Me.columnHousingCategoryMilitary.AllowDBNull = false
            Me.columnHousingCategoryMilitary.DefaultValue = CType(false,Boolean)
            Me.columnHousingCategoryTaxCredit.AllowDBNull = false
            Me.columnHousingCategoryTaxCredit.DefaultValue = CType(false,Boolean)
            Me.columnHousingCategorySenior.AllowDBNull = false
            Me.columnHousingCategorySenior.DefaultValue = CType(false,Boolean)
            Me.columnHousingCategoryOther.AllowDBNull = false
            Me.columnHousingCategoryOther.DefaultValue = CType(false,Boolean)
            Me.columnHousingCategoryOtherValue.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewVertAptAssoc_ProfileType_PropertyRow() As VertAptAssoc_ProfileType_PropertyRow
            Return CType(Me.NewRow,VertAptAssoc_ProfileType_PropertyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VertAptAssoc_ProfileType_PropertyRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VertAptAssoc_ProfileType_PropertyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.VertAptAssoc_ProfileType_PropertyRowChangedEvent) Is Nothing) Then
                RaiseEvent VertAptAssoc_ProfileType_PropertyRowChanged(Me, New VertAptAssoc_ProfileType_PropertyRowChangeEvent(CType(e.Row,VertAptAssoc_ProfileType_PropertyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.VertAptAssoc_ProfileType_PropertyRowChangingEvent) Is Nothing) Then
                RaiseEvent VertAptAssoc_ProfileType_PropertyRowChanging(Me, New VertAptAssoc_ProfileType_PropertyRowChangeEvent(CType(e.Row,VertAptAssoc_ProfileType_PropertyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.VertAptAssoc_ProfileType_PropertyRowDeletedEvent) Is Nothing) Then
                RaiseEvent VertAptAssoc_ProfileType_PropertyRowDeleted(Me, New VertAptAssoc_ProfileType_PropertyRowChangeEvent(CType(e.Row,VertAptAssoc_ProfileType_PropertyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.VertAptAssoc_ProfileType_PropertyRowDeletingEvent) Is Nothing) Then
                RaiseEvent VertAptAssoc_ProfileType_PropertyRowDeleting(Me, New VertAptAssoc_ProfileType_PropertyRowChangeEvent(CType(e.Row,VertAptAssoc_ProfileType_PropertyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveVertAptAssoc_ProfileType_PropertyRow(ByVal row As VertAptAssoc_ProfileType_PropertyRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsVertProperty = New dsVertProperty()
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
            attribute2.FixedValue = "VertAptAssoc_ProfileType_PropertyDataTable"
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
    Partial Public Class VertAptAssoc_ProfileType_PropertyRow
        Inherits Global.System.Data.DataRow
        
        Private tableVertAptAssoc_ProfileType_Property As VertAptAssoc_ProfileType_PropertyDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVertAptAssoc_ProfileType_Property = CType(Me.Table,VertAptAssoc_ProfileType_PropertyDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Id() As Integer
            Get
                Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.IdColumn),Integer)
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ProfileId() As Integer
            Get
                Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.ProfileIdColumn),Integer)
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.ProfileIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PropertyTypeId() As Integer
            Get
                Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.PropertyTypeIdColumn),Integer)
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.PropertyTypeIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PropertyClassTypeId() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.PropertyClassTypeIdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PropertyClassTypeId' in table 'VertAptAssoc_ProfileType_P"& _ 
                            "roperty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.PropertyClassTypeIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HousingTypeId() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.HousingTypeIdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HousingTypeId' in table 'VertAptAssoc_ProfileType_Propert"& _ 
                            "y' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.HousingTypeIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HousingCategoryTypeId() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryTypeIdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HousingCategoryTypeId' in table 'VertAptAssoc_ProfileType_P"& _ 
                            "roperty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryTypeIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LocationClassTypeId() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.LocationClassTypeIdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LocationClassTypeId' in table 'VertAptAssoc_ProfileType_Pr"& _ 
                            "operty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.LocationClassTypeIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property YearBuilt() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.YearBuiltColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'YearBuilt' in table 'VertAptAssoc_ProfileType_Property' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.YearBuiltColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Size() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.SizeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Size' in table 'VertAptAssoc_ProfileType_Property' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.SizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumberOfUnits() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.NumberOfUnitsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfUnits' in table 'VertAptAssoc_ProfileType_Propert"& _ 
                            "y' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.NumberOfUnitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumberOfBuildings() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.NumberOfBuildingsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfBuildings' in table 'VertAptAssoc_ProfileType_Propert"& _ 
                            "y' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.NumberOfBuildingsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DistrictNationalCongressional() As String
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.DistrictNationalCongressionalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistrictNationalCongressional' in table 'VertAptAssoc_Prof"& _ 
                            "ileType_Property' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.DistrictNationalCongressionalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DistrictStateHouse() As String
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.DistrictStateHouseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistrictStateHouse' in table 'VertAptAssoc_ProfileType_Pro"& _ 
                            "perty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.DistrictStateHouseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DistrictStateSenate() As String
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.DistrictStateSenateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistrictStateSenate' in table 'VertAptAssoc_ProfileType_Pro"& _ 
                            "perty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.DistrictStateSenateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lease() As String
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lease' in table 'VertAptAssoc_ProfileType_Property' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LeaseStartDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseStartDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeaseStartDate' in table 'VertAptAssoc_ProfileType_Propert"& _ 
                            "y' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseStartDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LeaseEndDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseEndDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeaseEndDate' in table 'VertAptAssoc_ProfileType_Property'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseEndDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LeaseContact() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseContactColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeaseContact' in table 'VertAptAssoc_ProfileType_Property'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseContactColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LeaseContactName() As String
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseContactNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeaseContactName' in table 'VertAptAssoc_ProfileType_Propert"& _ 
                            "y' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseContactNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LeaseContactPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseContactPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeaseContactPhone' in table 'VertAptAssoc_ProfileType_Prope"& _ 
                            "rty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseContactPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HousingCategoryAffordable() As Boolean
            Get
                Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryAffordableColumn),Boolean)
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryAffordableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HousingCategoryCorporate() As Boolean
            Get
                Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryCorporateColumn),Boolean)
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryCorporateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HousingCategoryStudent() As Boolean
            Get
                Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryStudentColumn),Boolean)
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryStudentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HousingCategoryConventional() As Boolean
            Get
                Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryConventionalColumn),Boolean)
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryConventionalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HousingCategoryMixedUse() As Boolean
            Get
                Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryMixedUseColumn),Boolean)
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryMixedUseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HousingCategoryMilitary() As Boolean
            Get
                Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryMilitaryColumn),Boolean)
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryMilitaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HousingCategoryTaxCredit() As Boolean
            Get
                Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryTaxCreditColumn),Boolean)
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryTaxCreditColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HousingCategorySenior() As Boolean
            Get
                Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategorySeniorColumn),Boolean)
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategorySeniorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HousingCategoryOther() As Boolean
            Get
                Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryOtherColumn),Boolean)
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryOtherColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HousingCategoryOtherValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryOtherValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HousingCategoryOtherValue' in table 'VertAptAssoc_ProfileTy"& _ 
                            "pe_Property' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryOtherValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPropertyClassTypeIdNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.PropertyClassTypeIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPropertyClassTypeIdNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.PropertyClassTypeIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHousingTypeIdNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.HousingTypeIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHousingTypeIdNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.HousingTypeIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHousingCategoryTypeIdNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryTypeIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHousingCategoryTypeIdNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryTypeIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLocationClassTypeIdNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.LocationClassTypeIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLocationClassTypeIdNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.LocationClassTypeIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsYearBuiltNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.YearBuiltColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetYearBuiltNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.YearBuiltColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSizeNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.SizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSizeNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.SizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNumberOfUnitsNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.NumberOfUnitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNumberOfUnitsNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.NumberOfUnitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNumberOfBuildingsNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.NumberOfBuildingsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNumberOfBuildingsNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.NumberOfBuildingsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDistrictNationalCongressionalNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.DistrictNationalCongressionalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDistrictNationalCongressionalNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.DistrictNationalCongressionalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDistrictStateHouseNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.DistrictStateHouseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDistrictStateHouseNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.DistrictStateHouseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDistrictStateSenateNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.DistrictStateSenateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDistrictStateSenateNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.DistrictStateSenateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLeaseNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.LeaseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLeaseNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLeaseStartDateNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.LeaseStartDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLeaseStartDateNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseStartDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLeaseEndDateNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.LeaseEndDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLeaseEndDateNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseEndDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLeaseContactNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.LeaseContactColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLeaseContactNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseContactColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLeaseContactNameNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.LeaseContactNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLeaseContactNameNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseContactNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLeaseContactPhoneNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.LeaseContactPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLeaseContactPhoneNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.LeaseContactPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHousingCategoryOtherValueNull() As Boolean
            Return Me.IsNull(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryOtherValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHousingCategoryOtherValueNull()
            Me(Me.tableVertAptAssoc_ProfileType_Property.HousingCategoryOtherValueColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class VertAptAssoc_ProfileType_PropertyRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As VertAptAssoc_ProfileType_PropertyRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As VertAptAssoc_ProfileType_PropertyRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As VertAptAssoc_ProfileType_PropertyRow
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
