Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsPaymentSelector"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsPaymentSelector
    Inherits Global.System.Data.DataSet
    
    Private tablePayment_View As Payment_ViewDataTable
    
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
            If (Not (ds.Tables("Payment_View")) Is Nothing) Then
                MyBase.Tables.Add(New Payment_ViewDataTable(ds.Tables("Payment_View")))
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
    Public ReadOnly Property Payment_View() As Payment_ViewDataTable
        Get
            Return Me.tablePayment_View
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
        Dim cln As dsPaymentSelector = CType(MyBase.Clone,dsPaymentSelector)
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
            If (Not (ds.Tables("Payment_View")) Is Nothing) Then
                MyBase.Tables.Add(New Payment_ViewDataTable(ds.Tables("Payment_View")))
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
        Me.tablePayment_View = CType(MyBase.Tables("Payment_View"),Payment_ViewDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePayment_View) Is Nothing) Then
                Me.tablePayment_View.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsPaymentSelector"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsPaymentSelector.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablePayment_View = New Payment_ViewDataTable()
        MyBase.Tables.Add(Me.tablePayment_View)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializePayment_View() As Boolean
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
        Dim ds As dsPaymentSelector = New dsPaymentSelector()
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
    Public Delegate Sub Payment_ViewRowChangeEventHandler(ByVal sender As Object, ByVal e As Payment_ViewRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Payment_ViewDataTable
        Inherits Global.System.Data.TypedTableBase(Of Payment_ViewRow)
        
        Private columnProfile_View_Profile_ReportName As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_PaymentDate As Global.System.Data.DataColumn
        
        Private columnPaymentTypes_PaymentType As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_Amount As Global.System.Data.DataColumn
        
        Private columnRevenueItems_ItemName As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_PaymentSource As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_CheckNum As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_ProfileID As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_Refno As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_Posted As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_DatePosted As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_Batch_Creation As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_Batch_Posting As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_PaymentID As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_PaymentHeaderID As Global.System.Data.DataColumn
        
        Private columnInvoice_InvoiceNum As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_InvoiceLineItemID As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_AppliedFromUnappliedPaymentID As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_ApplyDate As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_PaymentTypeID As Global.System.Data.DataColumn
        
        Private columnPaymentTypes_CreditCardType As Global.System.Data.DataColumn
        
        Private columnInvoice_InvoiceDate As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_ApplyDate As Global.System.Data.DataColumn
        
        Private columnInvoicePayments_ChangedBy As Global.System.Data.DataColumn
        
        Private columnPaymentHeader_CC_TypeOfCard As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Payment_View"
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
        Public ReadOnly Property Profile_View_Profile_ReportNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfile_View_Profile_ReportName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_PaymentDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_PaymentDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PaymentTypes_PaymentTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentTypes_PaymentType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_Amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RevenueItems_ItemNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevenueItems_ItemName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_PaymentSourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_PaymentSource
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_CheckNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_CheckNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_ProfileID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_RefnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_Refno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_PostedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_Posted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_DatePostedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_DatePosted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_Batch_CreationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_Batch_Creation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_Batch_PostingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_Batch_Posting
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_PaymentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_PaymentID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_PaymentHeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_PaymentHeaderID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Invoice_InvoiceNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_InvoiceNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_InvoiceLineItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_InvoiceLineItemID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_AppliedFromUnappliedPaymentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_AppliedFromUnappliedPaymentID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_ApplyDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_ApplyDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_PaymentTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_PaymentTypeID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PaymentTypes_CreditCardTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentTypes_CreditCardType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Invoice_InvoiceDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_InvoiceDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_ApplyDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_ApplyDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvoicePayments_ChangedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePayments_ChangedBy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PaymentHeader_CC_TypeOfCardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentHeader_CC_TypeOfCard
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Payment_ViewRow
            Get
                Return CType(Me.Rows(index),Payment_ViewRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Payment_ViewRowChanging As Payment_ViewRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Payment_ViewRowChanged As Payment_ViewRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Payment_ViewRowDeleting As Payment_ViewRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Payment_ViewRowDeleted As Payment_ViewRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddPayment_ViewRow(ByVal row As Payment_ViewRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddPayment_ViewRow(ByVal Profile_View_Profile_ReportName As String, ByVal InvoicePayments_PaymentDate As Date, ByVal PaymentTypes_PaymentType As String, ByVal InvoicePayments_Amount As Double, ByVal RevenueItems_ItemName As String, ByVal InvoicePayments_PaymentSource As String, ByVal InvoicePayments_CheckNum As String, ByVal InvoicePayments_ProfileID As Integer, ByVal InvoicePayments_Refno As String, ByVal InvoicePayments_Posted As Boolean, ByVal InvoicePayments_DatePosted As Date, ByVal InvoicePayments_Batch_Creation As String, ByVal InvoicePayments_Batch_Posting As String, ByVal InvoicePayments_PaymentID As Integer, ByVal InvoicePayments_PaymentHeaderID As Integer, ByVal Invoice_InvoiceNum As Integer, ByVal InvoicePayments_InvoiceLineItemID As Integer, ByVal InvoicePayments_AppliedFromUnappliedPaymentID As Integer, ByVal InvoicePayments_ApplyDate As Date, ByVal InvoicePayments_PaymentTypeID As Integer, ByVal PaymentTypes_CreditCardType As Boolean, ByVal Invoice_InvoiceDate As Date, ByVal InvoiceLineItem_ApplyDate As Date, ByVal InvoicePayments_ChangedBy As String, ByVal PaymentHeader_CC_TypeOfCard As String) As Payment_ViewRow
            Dim rowPayment_ViewRow As Payment_ViewRow = CType(Me.NewRow,Payment_ViewRow)
            Dim columnValuesArray() As Object = New Object() {Profile_View_Profile_ReportName, InvoicePayments_PaymentDate, PaymentTypes_PaymentType, InvoicePayments_Amount, RevenueItems_ItemName, InvoicePayments_PaymentSource, InvoicePayments_CheckNum, InvoicePayments_ProfileID, InvoicePayments_Refno, InvoicePayments_Posted, InvoicePayments_DatePosted, InvoicePayments_Batch_Creation, InvoicePayments_Batch_Posting, InvoicePayments_PaymentID, InvoicePayments_PaymentHeaderID, Invoice_InvoiceNum, InvoicePayments_InvoiceLineItemID, InvoicePayments_AppliedFromUnappliedPaymentID, InvoicePayments_ApplyDate, InvoicePayments_PaymentTypeID, PaymentTypes_CreditCardType, Invoice_InvoiceDate, InvoiceLineItem_ApplyDate, InvoicePayments_ChangedBy, PaymentHeader_CC_TypeOfCard}
            rowPayment_ViewRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPayment_ViewRow)
            Return rowPayment_ViewRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByInvoicePayments_PaymentID(ByVal InvoicePayments_PaymentID As Integer) As Payment_ViewRow
            Return CType(Me.Rows.Find(New Object() {InvoicePayments_PaymentID}),Payment_ViewRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Payment_ViewDataTable = CType(MyBase.Clone,Payment_ViewDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Payment_ViewDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnProfile_View_Profile_ReportName = MyBase.Columns("Profile_View_Profile_ReportName")
            Me.columnInvoicePayments_PaymentDate = MyBase.Columns("InvoicePayments_PaymentDate")
            Me.columnPaymentTypes_PaymentType = MyBase.Columns("PaymentTypes_PaymentType")
            Me.columnInvoicePayments_Amount = MyBase.Columns("InvoicePayments_Amount")
            Me.columnRevenueItems_ItemName = MyBase.Columns("RevenueItems_ItemName")
            Me.columnInvoicePayments_PaymentSource = MyBase.Columns("InvoicePayments_PaymentSource")
            Me.columnInvoicePayments_CheckNum = MyBase.Columns("InvoicePayments_CheckNum")
            Me.columnInvoicePayments_ProfileID = MyBase.Columns("InvoicePayments_ProfileID")
            Me.columnInvoicePayments_Refno = MyBase.Columns("InvoicePayments_Refno")
            Me.columnInvoicePayments_Posted = MyBase.Columns("InvoicePayments_Posted")
            Me.columnInvoicePayments_DatePosted = MyBase.Columns("InvoicePayments_DatePosted")
            Me.columnInvoicePayments_Batch_Creation = MyBase.Columns("InvoicePayments_Batch_Creation")
            Me.columnInvoicePayments_Batch_Posting = MyBase.Columns("InvoicePayments_Batch_Posting")
            Me.columnInvoicePayments_PaymentID = MyBase.Columns("InvoicePayments_PaymentID")
            Me.columnInvoicePayments_PaymentHeaderID = MyBase.Columns("InvoicePayments_PaymentHeaderID")
            Me.columnInvoice_InvoiceNum = MyBase.Columns("Invoice_InvoiceNum")
            Me.columnInvoicePayments_InvoiceLineItemID = MyBase.Columns("InvoicePayments_InvoiceLineItemID")
            Me.columnInvoicePayments_AppliedFromUnappliedPaymentID = MyBase.Columns("InvoicePayments_AppliedFromUnappliedPaymentID")
            Me.columnInvoicePayments_ApplyDate = MyBase.Columns("InvoicePayments_ApplyDate")
            Me.columnInvoicePayments_PaymentTypeID = MyBase.Columns("InvoicePayments_PaymentTypeID")
            Me.columnPaymentTypes_CreditCardType = MyBase.Columns("PaymentTypes_CreditCardType")
            Me.columnInvoice_InvoiceDate = MyBase.Columns("Invoice_InvoiceDate")
            Me.columnInvoiceLineItem_ApplyDate = MyBase.Columns("InvoiceLineItem_ApplyDate")
            Me.columnInvoicePayments_ChangedBy = MyBase.Columns("InvoicePayments_ChangedBy")
            Me.columnPaymentHeader_CC_TypeOfCard = MyBase.Columns("PaymentHeader_CC_TypeOfCard")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnProfile_View_Profile_ReportName = New Global.System.Data.DataColumn("Profile_View_Profile_ReportName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_View_Profile_ReportName)
            Me.columnInvoicePayments_PaymentDate = New Global.System.Data.DataColumn("InvoicePayments_PaymentDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_PaymentDate)
            Me.columnPaymentTypes_PaymentType = New Global.System.Data.DataColumn("PaymentTypes_PaymentType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentTypes_PaymentType)
            Me.columnInvoicePayments_Amount = New Global.System.Data.DataColumn("InvoicePayments_Amount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_Amount)
            Me.columnRevenueItems_ItemName = New Global.System.Data.DataColumn("RevenueItems_ItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRevenueItems_ItemName)
            Me.columnInvoicePayments_PaymentSource = New Global.System.Data.DataColumn("InvoicePayments_PaymentSource", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_PaymentSource)
            Me.columnInvoicePayments_CheckNum = New Global.System.Data.DataColumn("InvoicePayments_CheckNum", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_CheckNum)
            Me.columnInvoicePayments_ProfileID = New Global.System.Data.DataColumn("InvoicePayments_ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_ProfileID)
            Me.columnInvoicePayments_Refno = New Global.System.Data.DataColumn("InvoicePayments_Refno", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_Refno)
            Me.columnInvoicePayments_Posted = New Global.System.Data.DataColumn("InvoicePayments_Posted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_Posted)
            Me.columnInvoicePayments_DatePosted = New Global.System.Data.DataColumn("InvoicePayments_DatePosted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_DatePosted)
            Me.columnInvoicePayments_Batch_Creation = New Global.System.Data.DataColumn("InvoicePayments_Batch_Creation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_Batch_Creation)
            Me.columnInvoicePayments_Batch_Posting = New Global.System.Data.DataColumn("InvoicePayments_Batch_Posting", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_Batch_Posting)
            Me.columnInvoicePayments_PaymentID = New Global.System.Data.DataColumn("InvoicePayments_PaymentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_PaymentID)
            Me.columnInvoicePayments_PaymentHeaderID = New Global.System.Data.DataColumn("InvoicePayments_PaymentHeaderID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_PaymentHeaderID)
            Me.columnInvoice_InvoiceNum = New Global.System.Data.DataColumn("Invoice_InvoiceNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_InvoiceNum)
            Me.columnInvoicePayments_InvoiceLineItemID = New Global.System.Data.DataColumn("InvoicePayments_InvoiceLineItemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_InvoiceLineItemID)
            Me.columnInvoicePayments_AppliedFromUnappliedPaymentID = New Global.System.Data.DataColumn("InvoicePayments_AppliedFromUnappliedPaymentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_AppliedFromUnappliedPaymentID)
            Me.columnInvoicePayments_ApplyDate = New Global.System.Data.DataColumn("InvoicePayments_ApplyDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_ApplyDate)
            Me.columnInvoicePayments_PaymentTypeID = New Global.System.Data.DataColumn("InvoicePayments_PaymentTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_PaymentTypeID)
            Me.columnPaymentTypes_CreditCardType = New Global.System.Data.DataColumn("PaymentTypes_CreditCardType", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentTypes_CreditCardType)
            Me.columnInvoice_InvoiceDate = New Global.System.Data.DataColumn("Invoice_InvoiceDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_InvoiceDate)
            Me.columnInvoiceLineItem_ApplyDate = New Global.System.Data.DataColumn("InvoiceLineItem_ApplyDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_ApplyDate)
            Me.columnInvoicePayments_ChangedBy = New Global.System.Data.DataColumn("InvoicePayments_ChangedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePayments_ChangedBy)
            Me.columnPaymentHeader_CC_TypeOfCard = New Global.System.Data.DataColumn("PaymentHeader_CC_TypeOfCard", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentHeader_CC_TypeOfCard)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnInvoicePayments_PaymentID}, true))
            Me.columnProfile_View_Profile_ReportName.ReadOnly = true
            Me.columnProfile_View_Profile_ReportName.MaxLength = 150
            Me.columnPaymentTypes_PaymentType.ReadOnly = true
            Me.columnPaymentTypes_PaymentType.MaxLength = 100
            Me.columnRevenueItems_ItemName.ReadOnly = true
            Me.columnRevenueItems_ItemName.MaxLength = 100
            Me.columnInvoicePayments_PaymentSource.MaxLength = 50
            Me.columnInvoicePayments_CheckNum.MaxLength = 100
            Me.columnInvoicePayments_Refno.MaxLength = 100
            Me.columnInvoicePayments_Batch_Creation.MaxLength = 50
            Me.columnInvoicePayments_Batch_Posting.MaxLength = 50
            Me.columnInvoicePayments_PaymentID.AllowDBNull = false
            Me.columnInvoicePayments_PaymentID.Unique = true
            Me.columnPaymentTypes_CreditCardType.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewPayment_ViewRow() As Payment_ViewRow
            Return CType(Me.NewRow,Payment_ViewRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Payment_ViewRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Payment_ViewRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Payment_ViewRowChanged(Me, New Payment_ViewRowChangeEvent(CType(e.Row,Payment_ViewRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Payment_ViewRowChanging(Me, New Payment_ViewRowChangeEvent(CType(e.Row,Payment_ViewRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Payment_ViewRowDeleted(Me, New Payment_ViewRowChangeEvent(CType(e.Row,Payment_ViewRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Payment_ViewRowDeleting(Me, New Payment_ViewRowChangeEvent(CType(e.Row,Payment_ViewRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovePayment_ViewRow(ByVal row As Payment_ViewRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsPaymentSelector = New dsPaymentSelector()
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
            attribute2.FixedValue = "Payment_ViewDataTable"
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
    Public Class Payment_ViewRow
        Inherits Global.System.Data.DataRow
        
        Private tablePayment_View As Payment_ViewDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePayment_View = CType(Me.Table,Payment_ViewDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Profile_View_Profile_ReportName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.Profile_View_Profile_ReportNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_View_Profile_ReportName' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.Profile_View_Profile_ReportNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_PaymentDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoicePayments_PaymentDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePayments_PaymentDate' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_PaymentDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaymentTypes_PaymentType() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.PaymentTypes_PaymentTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentTypes_PaymentType' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.PaymentTypes_PaymentTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_Amount() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoicePayments_AmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePayments_Amount' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RevenueItems_ItemName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.RevenueItems_ItemNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RevenueItems_ItemName' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.RevenueItems_ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_PaymentSource() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoicePayments_PaymentSourceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePayments_PaymentSource' in table 'Payment_View' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_PaymentSourceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_CheckNum() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoicePayments_CheckNumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePayments_CheckNum' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_CheckNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_ProfileID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoicePayments_ProfileIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePayments_ProfileID' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_ProfileIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_Refno() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoicePayments_RefnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePayments_Refno' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_RefnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_Posted() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoicePayments_PostedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePayments_Posted' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_PostedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_DatePosted() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoicePayments_DatePostedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePayments_DatePosted' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_DatePostedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_Batch_Creation() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoicePayments_Batch_CreationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePayments_Batch_Creation' in table 'Payment_View' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_Batch_CreationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_Batch_Posting() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoicePayments_Batch_PostingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePayments_Batch_Posting' in table 'Payment_View' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_Batch_PostingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_PaymentID() As Integer
            Get
                Return CType(Me(Me.tablePayment_View.InvoicePayments_PaymentIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_PaymentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_PaymentHeaderID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoicePayments_PaymentHeaderIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePayments_PaymentHeaderID' in table 'Payment_View' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_PaymentHeaderIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Invoice_InvoiceNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.Invoice_InvoiceNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_InvoiceNum' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.Invoice_InvoiceNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_InvoiceLineItemID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoicePayments_InvoiceLineItemIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePayments_InvoiceLineItemID' in table 'Payment_View' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_InvoiceLineItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_AppliedFromUnappliedPaymentID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoicePayments_AppliedFromUnappliedPaymentIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePayments_AppliedFromUnappliedPaymentID' in table 'Paymen"& _ 
                            "t_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_AppliedFromUnappliedPaymentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_ApplyDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoicePayments_ApplyDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePayments_ApplyDate' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_ApplyDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_PaymentTypeID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoicePayments_PaymentTypeIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePayments_PaymentTypeID' in table 'Payment_View' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_PaymentTypeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaymentTypes_CreditCardType() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.PaymentTypes_CreditCardTypeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentTypes_CreditCardType' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.PaymentTypes_CreditCardTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Invoice_InvoiceDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.Invoice_InvoiceDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_InvoiceDate' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.Invoice_InvoiceDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_ApplyDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoiceLineItem_ApplyDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_ApplyDate' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoiceLineItem_ApplyDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoicePayments_ChangedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.InvoicePayments_ChangedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePayments_ChangedBy' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.InvoicePayments_ChangedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaymentHeader_CC_TypeOfCard() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayment_View.PaymentHeader_CC_TypeOfCardColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentHeader_CC_TypeOfCard' in table 'Payment_View' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayment_View.PaymentHeader_CC_TypeOfCardColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfile_View_Profile_ReportNameNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.Profile_View_Profile_ReportNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfile_View_Profile_ReportNameNull()
            Me(Me.tablePayment_View.Profile_View_Profile_ReportNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoicePayments_PaymentDateNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoicePayments_PaymentDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoicePayments_PaymentDateNull()
            Me(Me.tablePayment_View.InvoicePayments_PaymentDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPaymentTypes_PaymentTypeNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.PaymentTypes_PaymentTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPaymentTypes_PaymentTypeNull()
            Me(Me.tablePayment_View.PaymentTypes_PaymentTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoicePayments_AmountNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoicePayments_AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoicePayments_AmountNull()
            Me(Me.tablePayment_View.InvoicePayments_AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRevenueItems_ItemNameNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.RevenueItems_ItemNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRevenueItems_ItemNameNull()
            Me(Me.tablePayment_View.RevenueItems_ItemNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoicePayments_PaymentSourceNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoicePayments_PaymentSourceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoicePayments_PaymentSourceNull()
            Me(Me.tablePayment_View.InvoicePayments_PaymentSourceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoicePayments_CheckNumNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoicePayments_CheckNumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoicePayments_CheckNumNull()
            Me(Me.tablePayment_View.InvoicePayments_CheckNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoicePayments_ProfileIDNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoicePayments_ProfileIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoicePayments_ProfileIDNull()
            Me(Me.tablePayment_View.InvoicePayments_ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoicePayments_RefnoNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoicePayments_RefnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoicePayments_RefnoNull()
            Me(Me.tablePayment_View.InvoicePayments_RefnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoicePayments_PostedNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoicePayments_PostedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoicePayments_PostedNull()
            Me(Me.tablePayment_View.InvoicePayments_PostedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoicePayments_DatePostedNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoicePayments_DatePostedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoicePayments_DatePostedNull()
            Me(Me.tablePayment_View.InvoicePayments_DatePostedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoicePayments_Batch_CreationNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoicePayments_Batch_CreationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoicePayments_Batch_CreationNull()
            Me(Me.tablePayment_View.InvoicePayments_Batch_CreationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoicePayments_Batch_PostingNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoicePayments_Batch_PostingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoicePayments_Batch_PostingNull()
            Me(Me.tablePayment_View.InvoicePayments_Batch_PostingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoicePayments_PaymentHeaderIDNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoicePayments_PaymentHeaderIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoicePayments_PaymentHeaderIDNull()
            Me(Me.tablePayment_View.InvoicePayments_PaymentHeaderIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoice_InvoiceNumNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.Invoice_InvoiceNumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoice_InvoiceNumNull()
            Me(Me.tablePayment_View.Invoice_InvoiceNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoicePayments_InvoiceLineItemIDNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoicePayments_InvoiceLineItemIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoicePayments_InvoiceLineItemIDNull()
            Me(Me.tablePayment_View.InvoicePayments_InvoiceLineItemIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoicePayments_AppliedFromUnappliedPaymentIDNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoicePayments_AppliedFromUnappliedPaymentIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoicePayments_AppliedFromUnappliedPaymentIDNull()
            Me(Me.tablePayment_View.InvoicePayments_AppliedFromUnappliedPaymentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoicePayments_ApplyDateNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoicePayments_ApplyDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoicePayments_ApplyDateNull()
            Me(Me.tablePayment_View.InvoicePayments_ApplyDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoicePayments_PaymentTypeIDNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoicePayments_PaymentTypeIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoicePayments_PaymentTypeIDNull()
            Me(Me.tablePayment_View.InvoicePayments_PaymentTypeIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPaymentTypes_CreditCardTypeNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.PaymentTypes_CreditCardTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPaymentTypes_CreditCardTypeNull()
            Me(Me.tablePayment_View.PaymentTypes_CreditCardTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoice_InvoiceDateNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.Invoice_InvoiceDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoice_InvoiceDateNull()
            Me(Me.tablePayment_View.Invoice_InvoiceDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoiceLineItem_ApplyDateNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoiceLineItem_ApplyDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoiceLineItem_ApplyDateNull()
            Me(Me.tablePayment_View.InvoiceLineItem_ApplyDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoicePayments_ChangedByNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.InvoicePayments_ChangedByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoicePayments_ChangedByNull()
            Me(Me.tablePayment_View.InvoicePayments_ChangedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPaymentHeader_CC_TypeOfCardNull() As Boolean
            Return Me.IsNull(Me.tablePayment_View.PaymentHeader_CC_TypeOfCardColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPaymentHeader_CC_TypeOfCardNull()
            Me(Me.tablePayment_View.PaymentHeader_CC_TypeOfCardColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Payment_ViewRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Payment_ViewRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Payment_ViewRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Payment_ViewRow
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
