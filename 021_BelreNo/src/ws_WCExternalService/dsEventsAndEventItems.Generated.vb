Option Strict Off
Option Explicit On

''' <summary>
''' The generated members of the typed DataSet dsEventsAndEventItems that its other pieces lack: the column accessors,
''' the table's row plumbing and events, and the row-change event class. Written in the DataSet generator's form
''' from the columns that InitClass creates.
''' </summary>
Namespace ws_WCExternalService

Partial Public Class dsEventsAndEventItems
    Inherits Global.System.Data.DataSet

    Private tableEventListAndEventItems As EventListAndEventItemsDataTable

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
        If (Not (ds.Tables("EventListAndEventItems")) Is Nothing) Then
            MyBase.Tables.Add(New EventListAndEventItemsDataTable(ds.Tables("EventListAndEventItems")))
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

    Public ReadOnly Property EventListAndEventItems() As EventListAndEventItemsDataTable
        Get
            Return Me.tableEventListAndEventItems
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsEventsAndEventItems = CType(MyBase.Clone, dsEventsAndEventItems)
        cln.InitVars()
        Return cln
    End Function

    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableEventListAndEventItems = CType(MyBase.Tables("EventListAndEventItems"), EventListAndEventItemsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableEventListAndEventItems) Is Nothing) Then
                Me.tableEventListAndEventItems.InitVars()
            End If
        End If
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "dsEventsAndEventItems"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsEventsAndEventItems.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableEventListAndEventItems = New EventListAndEventItemsDataTable()
        MyBase.Tables.Add(Me.tableEventListAndEventItems)
    End Sub

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    Public Delegate Sub EventListAndEventItemsRowChangeEventHandler(ByVal sender As Object, ByVal e As EventListAndEventItemsRowChangeEvent)

    Partial Public Class EventListAndEventItemsDataTable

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
        Default Public ReadOnly Property Item(ByVal index As Integer) As EventListAndEventItemsRow
            Get
                Return CType(Me.Rows(index), EventListAndEventItemsRow)
            End Get
        End Property

        Public Event EventListAndEventItemsRowChanging As EventListAndEventItemsRowChangeEventHandler

        Public Event EventListAndEventItemsRowChanged As EventListAndEventItemsRowChangeEventHandler

        Public Event EventListAndEventItemsRowDeleting As EventListAndEventItemsRowChangeEventHandler

        Public Event EventListAndEventItemsRowDeleted As EventListAndEventItemsRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddEventListAndEventItemsRow(ByVal row As EventListAndEventItemsRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "EventListAndEventItems"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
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

    End Class

    Partial Public Class EventListAndEventItemsRow

    End Class

    Public Class EventListAndEventItemsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As EventListAndEventItemsRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As EventListAndEventItemsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As EventListAndEventItemsRow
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
