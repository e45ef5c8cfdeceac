Option Strict Off
Option Explicit On

''' <summary>
''' The generated members of the typed DataSet dsEventSignUps that its other pieces lack: the column accessors,
''' the table's row plumbing and events, and the row-change event class. Written in the DataSet generator's form
''' from the columns that InitClass creates.
''' </summary>
Namespace ws_WCExternalService

Partial Public Class dsEventSignUps
    Inherits Global.System.Data.DataSet

    Private tableEventSignUps As EventSignUpsDataTable

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub

    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        Dim ds As New Global.System.Data.DataSet()
        ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        If (Not (ds.Tables("EventSignUps")) Is Nothing) Then
            MyBase.Tables.Add(New EventSignUpsDataTable(ds.Tables("EventSignUps")))
        End If
        Me.DataSetName = ds.DataSetName
        Me.Prefix = ds.Prefix
        Me.Namespace = ds.Namespace
        Me.Locale = ds.Locale
        Me.CaseSensitive = ds.CaseSensitive
        Me.EnforceConstraints = ds.EnforceConstraints
        Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
        Me.InitVars()
    End Sub

    Public ReadOnly Property EventSignUps() As EventSignUpsDataTable
        Get
            Return Me.tableEventSignUps
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsEventSignUps = CType(MyBase.Clone, dsEventSignUps)
        cln.InitVars()
        Return cln
    End Function

    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableEventSignUps = CType(MyBase.Tables("EventSignUps"), EventSignUpsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableEventSignUps) Is Nothing) Then
                Me.tableEventSignUps.InitVars()
            End If
        End If
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "dsEventSignUps"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsEventSignUps.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableEventSignUps = New EventSignUpsDataTable()
        MyBase.Tables.Add(Me.tableEventSignUps)
    End Sub

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    Public Delegate Sub EventSignUpsRowChangeEventHandler(ByVal sender As Object, ByVal e As EventSignUpsRowChangeEvent)

    Partial Public Class EventSignUpsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_PhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Phone
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_ExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Ext
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Email
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Address1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Address2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_City
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_State
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_ZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Zip
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_ZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_ZipExt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_CommentsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Comments
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_DateCreated
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_DateChanged
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_ReminderTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_ReminderType
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_PrefixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Prefix
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_SuffixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Suffix
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_AttendeesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Attendees
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_OrgProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_OrgProfileID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_PaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Paid
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_AttendedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Attended
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Comp
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_DoNotInvoiceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_DoNotInvoice
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_EventPriceIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_EventPriceID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Amount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Quantity
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_OrgIndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_OrgInd
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_OrgNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_OrgName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Title
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_CC_NameOnCardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_CC_NameOnCard
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_CC_BillingAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_CC_BillingAddress
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_CC_CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_CC_City
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_CC_StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_CC_State
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_CC_ZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_CC_Zip
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_CC_CardNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_CC_CardNumber
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_CC_SecurityCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_CC_SecurityCode
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_CC_MonthExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_CC_MonthExpire
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_CC_YearExpireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_CC_YearExpire
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_CC_TypeOfCardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_CC_TypeOfCard
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_PaymentOptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_PaymentOption
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_PaymentTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_PaymentTypeID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_CheckNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_CheckNum
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_RefNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_RefNo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_SignUpDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_SignUpDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_ProfileIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_ProfileId
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_OrgIndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_OrgInd
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_OrgNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_OrgName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_FirstName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_LastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_LastName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_MiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Mi
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_PrefixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Prefix
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_SuffixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Suffix
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Title
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Address1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Address2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_City
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_State
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_ZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Zip
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_ZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_ZipExt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_CountyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_County
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_CountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Country
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_WorkPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_WorkPhone
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_PhoneDefaultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_PhoneDefault
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_HomePhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_HomePhone
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_CellPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_CellPhone
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_ExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Ext
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Fax
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Email
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_WebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Website
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_MemberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Member
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_ProspectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Prospect
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_EmployeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Employee
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_VendorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Vendor
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_ReportNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_ReportName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_ASFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_ASF
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_EmployeesFTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_EmployeesFT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_EmployeesPTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_EmployeesPT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_NAICSCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_NAICSCode
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_SicCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_SicCode
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_ReferredbyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Referredby
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_SalFormalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_SalFormal
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_SalInformalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_SalInformal
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_SalMailLabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_SalMailLabel
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_Sal4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Sal4
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_Sal5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Sal5
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_Sal6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Sal6
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_GenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Gender
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_SSNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_SSN
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_TaxIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_TaxID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_BirthDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_BirthDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_DateCreated
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_DateChanged
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_UC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_UC1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_UC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_UC2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_UC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_UC3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_UC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_UC4
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_UC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_UC5
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_UC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_UC6
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_UC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_UC7
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_UC8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_UC8
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_UC9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_UC9
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_UC10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_UC10
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_UserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_UserName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Password
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_PreferedContactColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_PreferedContact
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_InactiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_Inactive
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_DateInactiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_DateInactive
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_CustStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_CustStatus
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_SoldByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_SoldBy
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_AssignedToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_AssignedTo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_BillManuallyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_BillManually
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_PreferredPaymentMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_PreferredPaymentMethod
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_CreditRatingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_CreditRating
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_DBAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_DBA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_NoEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_NoEmail
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_ImageURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_ImageURL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_NoFaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_NoFax
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_InheritAddressFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_InheritAddressFrom
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_PreferredEmailTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_PreferredEmailType
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_InheritPhoneFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_InheritPhoneFrom
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_NextContactDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_NextContactDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_FD_RotateOrderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_FD_RotateOrder
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_AssignedToUserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_AssignedToUserName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Profile_SoldByUserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Profile_SoldByUserName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_ReportNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_ReportName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_FirstName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_LastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_LastName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_MIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_MI
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_PrefixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_Prefix
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_SuffixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_Suffix
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_Address1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_Address2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_City
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_State
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_ZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_Zip
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_ZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_ZipExt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_CountyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_County
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_CountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_Country
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_RelationTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_RelationTitle
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_PersonalTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_PersonalTitle
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_WorkPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_WorkPhone
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_HomePhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_HomePhone
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_CellPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_CellPhone
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_ExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_Ext
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_Fax
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_Email
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_WebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_Website
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_MemberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_Member
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_ProspectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_Prospect
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MC_PhoneDefaultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MC_PhoneDefault
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_ProfileAddress_MailingAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_ProfileAddress_MailingAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_ProfileAddress_MailingCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_ProfileAddress_MailingCity
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_ProfileAddress_MailingStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_ProfileAddress_MailingState
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_ProfileAddress_MailingZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZip
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_ProfileAddress_MailingZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZipExt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_ProfileAddress_BillingAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_ProfileAddress_BillingAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_ProfileAddress_BillingCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_ProfileAddress_BillingCity
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_ProfileAddress_BillingStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_ProfileAddress_BillingState
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_ProfileAddress_BillingZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZip
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_ProfileAddress_BillingZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZipExt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Member_MemberSinceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Member_MemberSince
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Member_MemberSourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Member_MemberSource
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MemberActivity_LastActivityTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityType
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_MemberActivity_LastActivityDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Listing_PrimaryListingCategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Listing_PrimaryListingCategory
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Listing_PrimaryListingSubCategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Listing_PrimaryListingSubCategory
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_Listing_PrimaryListingDescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_Listing_PrimaryListingDescr
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_Profile_View_ProfileNotes_NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_Profile_View_ProfileNotes_Notes
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_EventIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_EventId
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_EventTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_EventTime
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_EndTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_EndTime
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_EventDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_EventDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_EventEndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_EventEndDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_EventTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_EventType
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Descr
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_DateCreated
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_DateChanged
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Location
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_PhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Phone
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Email
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_RelatedWebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_RelatedWebsite
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_EventNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_EventName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_MaxAttendeesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_MaxAttendees
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Address1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Address2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_City
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_State
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_ZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Zip
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_ZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_ZipExt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_OrgEventColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_OrgEvent
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_IsPublicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_IsPublic
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_MembersOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_MembersOnly
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_InternalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Internal
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_ProfileID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_ClosedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_Closed
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_AssignedToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_AssignedTo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_DisableRegistrationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_DisableRegistration
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_SendQuestionsToEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_SendQuestionsToEmail
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_SpecialRegistrationURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_SpecialRegistrationURL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_ProjectIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_ProjectID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_FreeEventColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_FreeEvent
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_AcceptAmexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_AcceptAmex
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_AcceptMasterCardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_AcceptMasterCard
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_AcceptVisaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_AcceptVisa
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_AcceptDiscoverColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_AcceptDiscover
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_AcceptBillSignUpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_AcceptBillSignUp
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_AcceptPayAtDoorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_AcceptPayAtDoor
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_MapLinkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_MapLink
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_WeatherLinkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_WeatherLink
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventList_EntityIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventList_EntityID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_LineItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_LineItemID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_InvoiceNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_InvoiceNum
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_ItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_Item
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_ItemNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_ItemNum
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_UnitPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_UnitPrice
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_Quantity
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_BasePriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_BasePrice
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_FlatFeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_FlatFee
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_Descr
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_Amount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_TaxableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_Taxable
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_OptionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_Options
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_DateCreated
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_DateChanged
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_ChangedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_ChangedBy
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_SoldByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_SoldBy
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_ApplyDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_ApplyDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_ServicePeriod_StartPeriodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_ServicePeriod_StartPeriod
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_ServicePeriod_EndPeriodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_ServicePeriod_EndPeriod
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_CommissionPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_CommissionPercent
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_CommissionAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_CommissionAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_EventSignUpIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_EventSignUpID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_BillingIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_BillingID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_PledgeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_PledgeID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property PaymentAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property LineItemAdjustmentAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLineItemAdjustmentAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property PaymentAdjustmentAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentAdjustmentAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property AdjustedLineItemAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdjustedLineItemAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property AdjustedPaymentAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdjustedPaymentAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property AdjustedAmountDueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdjustedAmountDue
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_InvoiceNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_InvoiceNum
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_InvoiceDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_InvoiceDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_AmountPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_AmountPaid
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_ProfileID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_BillToNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_BillToName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_BillToAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_BillToAddress1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_BillToAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_BillToAddress2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_BillToCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_BillToCity
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_BillToStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_BillToState
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_BillToZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_BillToZip
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_BillToZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_BillToZipExt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_ShipToNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_ShipToName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_ShipToAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_ShipToAddress1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_ShipToAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_ShipToAddress2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_ShipToCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_ShipToCity
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_ShipToStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_ShipToState
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_ShipToZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_ShipToZip
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_ShipToZipExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_ShipToZipExt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_AttentionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_Attention
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_DateDueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_DateDue
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_TermsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_Terms
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_POColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_PO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_RepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_Rep
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_ShipViaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_ShipVia
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_DiscountTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_DiscountType
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_DiscountAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_DiscountAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_TaxTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_TaxType
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_TaxAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_TaxAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_ShippingCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_ShippingCost
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_TotalCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_TotalCost
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_ReferenceNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_ReferenceNum
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_MemoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_Memo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_CustCommentsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_CustComments
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_DateCreated
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_DateChanged
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_ChangedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_ChangedBy
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_PostedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_Posted
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_DatePostedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_DatePosted
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_Batch_CreationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_Batch_Creation
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_Batch_PostingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_Batch_Posting
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_InvoiceSentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_InvoiceSent
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_DateSentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_DateSent
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_SentByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_SentBy
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Invoice_CollectionRepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_CollectionRep
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_ItemNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_ItemNum
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_ItemNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_ItemName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_Descr
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_UnitPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_UnitPrice
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_TaxableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_Taxable
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_BasePriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_BasePrice
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_FlatFeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_FlatFee
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_GLAccountNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_GLAccountNum
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_NormalBalanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_NormalBalance
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_DuesTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_DuesType
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_DateCreated
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_DateChanged
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_DeferredRevenueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_DeferredRevenue
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_DebitAccountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_DebitAccount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_CreditAccountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_CreditAccount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_CashBasisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_CashBasis
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_TaxTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_TaxType
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_TaxPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_TaxPercent
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_TaxFlatAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_TaxFlatAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_InactiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_Inactive
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property InvoiceLineItem_RevenueItems_PledgeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItem_RevenueItems_Pledge
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_EventPriceIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_EventPriceID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_EventIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_EventID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_DateCreated
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_DateChanged
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_ItemNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_ItemNum
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_UnitPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_UnitPrice
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_BasePriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_BasePrice
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_FlatFeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_FlatFee
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_Descr
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_AttendeesForItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_AttendeesForItem
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_TaxableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_Taxable
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_IsPublicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_IsPublic
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_IsSponsorShipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_IsSponsorShip
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_MaxItemsAvailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_MaxItemsAvail
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_InvoiceDateDueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_InvoiceDateDue
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_ItemNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_ItemNum
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_ItemNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_ItemName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_Descr
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_UnitPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_UnitPrice
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_TaxableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_Taxable
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_BasePriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_BasePrice
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_FlatFeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_FlatFee
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_GLAccountNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_GLAccountNum
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_NormalBalanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_NormalBalance
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_DuesTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_DuesType
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_DateCreated
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_DateChanged
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_DeferredRevenueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_DeferredRevenue
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_DebitAccountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_DebitAccount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_CreditAccountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_CreditAccount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_CashBasisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_CashBasis
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_TaxTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_TaxType
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_TaxPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_TaxPercent
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_TaxFlatAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_TaxFlatAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_InactiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_Inactive
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventPrice_RevenueItem_PledgeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventPrice_RevenueItem_Pledge
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventTypes_EventTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventTypes_EventType
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventTypes_DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventTypes_Descr
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventTypes_DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventTypes_DateCreated
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventTypes_DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventTypes_DateChanged
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventTypes_IsPublicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventTypes_IsPublic
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As EventSignUpsRow
            Get
                Return CType(Me.Rows(index), EventSignUpsRow)
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddEventSignUpsRow(ByVal row As EventSignUpsRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EventSignUpsDataTable = CType(MyBase.Clone, EventSignUpsDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EventSignUpsDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewEventSignUpsRow() As EventSignUpsRow
            Return CType(Me.NewRow, EventSignUpsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EventSignUpsRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EventSignUpsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.EventSignUpsRowChangedEvent) Is Nothing) Then
                RaiseEvent EventSignUpsRowChanged(Me, New EventSignUpsRowChangeEvent(CType(e.Row, EventSignUpsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.EventSignUpsRowChangingEvent) Is Nothing) Then
                RaiseEvent EventSignUpsRowChanging(Me, New EventSignUpsRowChangeEvent(CType(e.Row, EventSignUpsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.EventSignUpsRowDeletedEvent) Is Nothing) Then
                RaiseEvent EventSignUpsRowDeleted(Me, New EventSignUpsRowChangeEvent(CType(e.Row, EventSignUpsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.EventSignUpsRowDeletingEvent) Is Nothing) Then
                RaiseEvent EventSignUpsRowDeleting(Me, New EventSignUpsRowChangeEvent(CType(e.Row, EventSignUpsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveEventSignUpsRow(ByVal row As EventSignUpsRow)
            Me.Rows.Remove(row)
        End Sub

    End Class

    Partial Public Class EventSignUpsRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEventSignUps = CType(Me.Table, EventSignUpsDataTable)
        End Sub

    End Class

    Public Class EventSignUpsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As EventSignUpsRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As EventSignUpsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As EventSignUpsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

End Class
End Namespace
