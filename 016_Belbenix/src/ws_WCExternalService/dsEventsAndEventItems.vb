' Defines the typed table nested in dsEventsAndEventItems. Its rows carry 83 columns in four
' prefixed groups (EventList_, EventPrice_, EventPrice_RevenueItem_, EventTypes_), so one row
' holds values from four record kinds side by side. The private column fields are a cache that
' InitVars fills by looking each column up by name in the base collection. Clone reruns InitVars
' so a copy's fields point at the copy's own columns, and CreateInstance is what lets the base
' clone come back as this type. AddEventListAndEventItemsRow takes one argument per column, writes
' them positionally through ItemArray and attaches the row, while GetEnumerator lets For Each walk
' the rows directly. Option Strict Off allows late binding and implicit narrowing conversions
' anywhere in the file.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_WCExternalService
    
    Partial Public Class dsEventsAndEventItems
        Inherits Global.System.Data.DataSet
        
        Partial Public Class EventListAndEventItemsDataTable
            Inherits Global.System.Data.DataTable
            Implements Global.System.Collections.IEnumerable
            
            ''' <summary>
            ''' Cached column reference, Nothing until InitVars assigns it. It holds whatever the
            ''' base Columns lookup returned, so if the schema has no column of that name the field
            ''' stays Nothing. The EventList_ group that starts here fills ItemArray positions 0
            ''' through 41 in AddEventListAndEventItemsRow.
            ''' </summary>
            Private columnEventList_EventId As Global.System.Data.DataColumn
            
            Private columnEventList_EventTime As Global.System.Data.DataColumn
            
            Private columnEventList_EndTime As Global.System.Data.DataColumn
            
            Private columnEventList_EventDate As Global.System.Data.DataColumn
            
            Private columnEventList_EventEndDate As Global.System.Data.DataColumn
            
            ''' <summary>
            ''' Event type is held as a String here and again under EventTypes_EventType at index
            ''' 78. Nothing in this table ties the two values together, so a caller that wants them
            ''' to match must pass the same text to both parameters.
            ''' </summary>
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
            
            ''' <summary>
            ''' The run of Boolean flags from OrgEvent through Internal sits at ItemArray positions
            ''' 21 to 24. Because they are adjacent and share one type, swapping two of them in the
            ''' value array would not raise any error.
            ''' </summary>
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
            
            ''' <summary>
            ''' ProjectID is index 31. The card and payment acceptance flags that follow occupy
            ''' indexes 33 to 38, all Booleans that Add cannot leave unset.
            ''' </summary>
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
            
            ''' <summary>
            ''' EntityID is index 41, the last of the EventList_ group; the next position, 42,
            ''' begins the EventPrice_ values.
            ''' </summary>
            Private columnEventList_EntityID As Global.System.Data.DataColumn
            
            ''' <summary>
            ''' The EventPrice_ group spans 15 columns at ItemArray positions 42 through 56.
            ''' EventPriceID is the first of them.
            ''' </summary>
            Private columnEventPrice_EventPriceID As Global.System.Data.DataColumn
            
            ''' <summary>
            ''' This event id is a separate column from EventList_EventId at index 0. The table does
            ''' not check that the two agree, so each row stays consistent only when the caller
            ''' passes matching values.
            ''' </summary>
            Private columnEventPrice_EventID As Global.System.Data.DataColumn
            
            Private columnEventPrice_DateCreated As Global.System.Data.DataColumn
            
            Private columnEventPrice_DateChanged As Global.System.Data.DataColumn
            
            Private columnEventPrice_ItemNum As Global.System.Data.DataColumn
            
            ''' <summary>
            ''' UnitPrice, BasePrice and FlatFee arrive in Add as Double. Amounts therefore carry
            ''' binary floating-point rounding before they reach the column; for example, 0.1 + 0.2
            ''' is not exactly 0.3.
            ''' </summary>
            Private columnEventPrice_UnitPrice As Global.System.Data.DataColumn
            
            Private columnEventPrice_BasePrice As Global.System.Data.DataColumn
            
            Private columnEventPrice_FlatFee As Global.System.Data.DataColumn
            
            Private columnEventPrice_Descr As Global.System.Data.DataColumn
            
            Private columnEventPrice_AttendeesForItem As Global.System.Data.DataColumn
            
            Private columnEventPrice_Taxable As Global.System.Data.DataColumn
            
            Private columnEventPrice_IsPublic As Global.System.Data.DataColumn
            
            Private columnEventPrice_IsSponsorShip As Global.System.Data.DataColumn
            
            Private columnEventPrice_MaxItemsAvail As Global.System.Data.DataColumn
            
            ''' <summary>
            ''' InvoiceDateDue is index 56 and is passed as a non-nullable Date. A row built through
            ''' Add cannot leave it empty; DBNull must be set on the returned row afterwards.
            ''' </summary>
            Private columnEventPrice_InvoiceDateDue As Global.System.Data.DataColumn
            
            ''' <summary>
            ''' The EventPrice_RevenueItem_ group covers 21 columns at positions 57 through 77.
            ''' Several of its names (Descr, UnitPrice, Taxable, BasePrice, FlatFee) repeat
            ''' EventPrice_ ones, and only the prefix keeps the column names distinct for the
            ''' InitVars lookups.
            ''' </summary>
            Private columnEventPrice_RevenueItem_ItemNum As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_ItemName As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_Descr As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_UnitPrice As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_Taxable As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_BasePrice As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_FlatFee As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_GLAccountNum As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_NormalBalance As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_DuesType As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_DateCreated As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_DateChanged As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_DeferredRevenue As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_DebitAccount As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_CreditAccount As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_CashBasis As Global.System.Data.DataColumn
            
            ''' <summary>
            ''' TaxType is passed as a Boolean while TaxPercent and TaxFlatAmount, at indexes 74 and
            ''' 75, are Doubles. All three always receive a value through Add.
            ''' </summary>
            Private columnEventPrice_RevenueItem_TaxType As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_TaxPercent As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_TaxFlatAmount As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_Inactive As Global.System.Data.DataColumn
            
            Private columnEventPrice_RevenueItem_Pledge As Global.System.Data.DataColumn
            
            ''' <summary>
            ''' The EventTypes_ group is the last five positions, 78 through 82.
            ''' </summary>
            Private columnEventTypes_EventType As Global.System.Data.DataColumn
            
            Private columnEventTypes_Descr As Global.System.Data.DataColumn
            
            Private columnEventTypes_DateCreated As Global.System.Data.DataColumn
            
            Private columnEventTypes_DateChanged As Global.System.Data.DataColumn
            
            ''' <summary>
            ''' This is index 82, the final column. IsPublic also appears under EventList_ (index
            ''' 22) and EventPrice_ (index 53), so code that reads these fields must pick the right
            ''' prefix.
            ''' </summary>
            Private columnEventTypes_IsPublic As Global.System.Data.DataColumn
            
            ''' <summary>
            ''' Builds and attaches one fully populated row. Parameter order is the column order:
            ''' the values go into an array in the same sequence and are assigned through ItemArray,
            ''' which matches them to columns by position, not by name. Every parameter is required,
            ''' and value-type ones such as Date, Integer and Double cannot carry DBNull. A caller
            ''' that needs nulls must set them on the returned row. Any conversion or constraint
            ''' failure surfaces as an exception from ItemArray or Rows.Add.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function AddEventListAndEventItemsRow( _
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
                        ByVal EventPrice_EventPriceID As Integer,  _
                        ByVal EventPrice_EventID As Integer,  _
                        ByVal EventPrice_DateCreated As Date,  _
                        ByVal EventPrice_DateChanged As Date,  _
                        ByVal EventPrice_ItemNum As Integer,  _
                        ByVal EventPrice_UnitPrice As Double,  _
                        ByVal EventPrice_BasePrice As Double,  _
                        ByVal EventPrice_FlatFee As Double,  _
                        ByVal EventPrice_Descr As String,  _
                        ByVal EventPrice_AttendeesForItem As Integer,  _
                        ByVal EventPrice_Taxable As Boolean,  _
                        ByVal EventPrice_IsPublic As Boolean,  _
                        ByVal EventPrice_IsSponsorShip As Boolean,  _
                        ByVal EventPrice_MaxItemsAvail As Integer,  _
                        ByVal EventPrice_InvoiceDateDue As Date,  _
                        ByVal EventPrice_RevenueItem_ItemNum As Integer,  _
                        ByVal EventPrice_RevenueItem_ItemName As String,  _
                        ByVal EventPrice_RevenueItem_Descr As String,  _
                        ByVal EventPrice_RevenueItem_UnitPrice As Double,  _
                        ByVal EventPrice_RevenueItem_Taxable As Boolean,  _
                        ByVal EventPrice_RevenueItem_BasePrice As Double,  _
                        ByVal EventPrice_RevenueItem_FlatFee As Double,  _
                        ByVal EventPrice_RevenueItem_GLAccountNum As String,  _
                        ByVal EventPrice_RevenueItem_NormalBalance As String,  _
                        ByVal EventPrice_RevenueItem_DuesType As Boolean,  _
                        ByVal EventPrice_RevenueItem_DateCreated As Date,  _
                        ByVal EventPrice_RevenueItem_DateChanged As Date,  _
                        ByVal EventPrice_RevenueItem_DeferredRevenue As Boolean,  _
                        ByVal EventPrice_RevenueItem_DebitAccount As String,  _
                        ByVal EventPrice_RevenueItem_CreditAccount As String,  _
                        ByVal EventPrice_RevenueItem_CashBasis As Boolean,  _
                        ByVal EventPrice_RevenueItem_TaxType As Boolean,  _
                        ByVal EventPrice_RevenueItem_TaxPercent As Double,  _
                        ByVal EventPrice_RevenueItem_TaxFlatAmount As Double,  _
                        ByVal EventPrice_RevenueItem_Inactive As Boolean,  _
                        ByVal EventPrice_RevenueItem_Pledge As Boolean,  _
                        ByVal EventTypes_EventType As String,  _
                        ByVal EventTypes_Descr As String,  _
                        ByVal EventTypes_DateCreated As Date,  _
                        ByVal EventTypes_DateChanged As Date,  _
                        ByVal EventTypes_IsPublic As Boolean) As EventListAndEventItemsRow
                ' NewRow creates a detached row initialised with the schema's defaults. The CType
                ' only succeeds if the table produces EventListAndEventItemsRow instances; a plain
                ' DataRow would throw InvalidCastException here.
                Dim rowEventListAndEventItemsRow As EventListAndEventItemsRow = CType(Me.NewRow,EventListAndEventItemsRow)
                ' Array position must equal column ordinal. With 42 EventList_ values first,
                ' EventPrice_EventPriceID lands at index 42, EventPrice_RevenueItem_ItemNum at 57
                ' and EventTypes_EventType at 78. Inserting or reordering a column in the schema
                ' without changing this array silently shifts values into the wrong columns, or
                ' fails if the types cannot convert.
                Dim columnValuesArray() As Object = New Object() {EventList_EventId, EventList_EventTime, EventList_EndTime, EventList_EventDate, EventList_EventEndDate, EventList_EventType, EventList_Descr, EventList_DateCreated, EventList_DateChanged, EventList_Location, EventList_Phone, EventList_Email, EventList_RelatedWebsite, EventList_EventName, EventList_MaxAttendees, EventList_Address1, EventList_Address2, EventList_City, EventList_State, EventList_Zip, EventList_ZipExt, EventList_OrgEvent, EventList_IsPublic, EventList_MembersOnly, EventList_Internal, EventList_ProfileID, EventList_Closed, EventList_AssignedTo, EventList_DisableRegistration, EventList_SendQuestionsToEmail, EventList_SpecialRegistrationURL, EventList_ProjectID, EventList_FreeEvent, EventList_AcceptAmex, EventList_AcceptMasterCard, EventList_AcceptVisa, EventList_AcceptDiscover, EventList_AcceptBillSignUp, EventList_AcceptPayAtDoor, EventList_MapLink, EventList_WeatherLink, EventList_EntityID, EventPrice_EventPriceID, EventPrice_EventID, EventPrice_DateCreated, EventPrice_DateChanged, EventPrice_ItemNum, EventPrice_UnitPrice, EventPrice_BasePrice, EventPrice_FlatFee, EventPrice_Descr, EventPrice_AttendeesForItem, EventPrice_Taxable, EventPrice_IsPublic, EventPrice_IsSponsorShip, EventPrice_MaxItemsAvail, EventPrice_InvoiceDateDue, EventPrice_RevenueItem_ItemNum, EventPrice_RevenueItem_ItemName, EventPrice_RevenueItem_Descr, EventPrice_RevenueItem_UnitPrice, EventPrice_RevenueItem_Taxable, EventPrice_RevenueItem_BasePrice, EventPrice_RevenueItem_FlatFee, EventPrice_RevenueItem_GLAccountNum, EventPrice_RevenueItem_NormalBalance, EventPrice_RevenueItem_DuesType, EventPrice_RevenueItem_DateCreated, EventPrice_RevenueItem_DateChanged, EventPrice_RevenueItem_DeferredRevenue, EventPrice_RevenueItem_DebitAccount, EventPrice_RevenueItem_CreditAccount, EventPrice_RevenueItem_CashBasis, EventPrice_RevenueItem_TaxType, EventPrice_RevenueItem_TaxPercent, EventPrice_RevenueItem_TaxFlatAmount, EventPrice_RevenueItem_Inactive, EventPrice_RevenueItem_Pledge, EventTypes_EventType, EventTypes_Descr, EventTypes_DateCreated, EventTypes_DateChanged, EventTypes_IsPublic}
                ' ItemArray converts each value to its column's DataType and throws
                ' ArgumentException if the array has more entries than the table has columns. If
                ' it has fewer, the trailing columns keep their defaults.
                rowEventListAndEventItemsRow.ItemArray = columnValuesArray
                ' Adding puts the row in the Added state and runs whatever constraints the table
                ' defines. If Add throws, the row is never attached even though its values were
                ' already set.
                Me.Rows.Add(rowEventListAndEventItemsRow)
                ' The same attached instance is returned, so changes the caller makes to it are
                ' changes to the row in the table.
                Return rowEventListAndEventItemsRow
            End Function
            
            ''' <summary>
            ''' Makes the table directly enumerable by delegating to its row collection. Items come
            ''' back typed as Object, so under Option Strict Off a For Each loop variable declared
            ''' as the row type is cast at run time. It is Overridable so a subclass can change what
            ''' enumeration yields.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
                ' The enumerator reflects the live row collection; adding or removing rows while
                ' iterating is not supported by DataRowCollection's enumerator.
                Return Me.Rows.GetEnumerator
            End Function
            
            ''' <summary>
            ''' Returns a schema copy of this table as the typed subclass. The base Clone copies
            ''' columns and constraints but not rows.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Overrides Function Clone() As Global.System.Data.DataTable
                ' The cast works only because CreateInstance returns this subclass. Without that
                ' override the base would build a plain DataTable and this line would throw
                ' InvalidCastException.
                Dim cln As EventListAndEventItemsDataTable = CType(MyBase.Clone,EventListAndEventItemsDataTable)
                ' The clone has its own DataColumn objects. Rerunning the lookups makes its cached
                ' fields reference those columns, not the source table's.
                cln.InitVars
                ' The returned clone is already usable through its column fields, since InitVars
                ' has run on it.
                Return cln
            End Function
            
            ''' <summary>
            ''' Factory the base DataTable calls when it needs a new empty instance during Clone and
            ''' similar copies. It keeps those copies typed as this table.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                ' Returns an empty instance; the base class then copies the schema into it, and
                ' the Clone override above refreshes its field cache.
                Return New EventListAndEventItemsDataTable()
            End Function
            
            ''' <summary>
            ''' Refreshes every cached column field from the current Columns collection by name. It
            ''' must run after the columns exist and again whenever the table is recreated, as Clone
            ''' does. Order inside this method is irrelevant, unlike in
            ''' AddEventListAndEventItemsRow, because each lookup is by name. A name with no
            ''' matching column yields Nothing rather than an exception.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Friend Sub InitVars()
                ' Name lookups through the string indexer fall back to case-insensitive matching
                ' when there is no exact match. Renaming a schema column without changing this
                ' literal still leaves the field Nothing.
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
                ' The EventPrice_ lookups begin here and mirror the field block that starts at
                ' EventPrice_EventPriceID.
                Me.columnEventPrice_EventPriceID = MyBase.Columns("EventPrice_EventPriceID")
                Me.columnEventPrice_EventID = MyBase.Columns("EventPrice_EventID")
                Me.columnEventPrice_DateCreated = MyBase.Columns("EventPrice_DateCreated")
                Me.columnEventPrice_DateChanged = MyBase.Columns("EventPrice_DateChanged")
                Me.columnEventPrice_ItemNum = MyBase.Columns("EventPrice_ItemNum")
                Me.columnEventPrice_UnitPrice = MyBase.Columns("EventPrice_UnitPrice")
                Me.columnEventPrice_BasePrice = MyBase.Columns("EventPrice_BasePrice")
                Me.columnEventPrice_FlatFee = MyBase.Columns("EventPrice_FlatFee")
                Me.columnEventPrice_Descr = MyBase.Columns("EventPrice_Descr")
                Me.columnEventPrice_AttendeesForItem = MyBase.Columns("EventPrice_AttendeesForItem")
                Me.columnEventPrice_Taxable = MyBase.Columns("EventPrice_Taxable")
                Me.columnEventPrice_IsPublic = MyBase.Columns("EventPrice_IsPublic")
                Me.columnEventPrice_IsSponsorShip = MyBase.Columns("EventPrice_IsSponsorShip")
                Me.columnEventPrice_MaxItemsAvail = MyBase.Columns("EventPrice_MaxItemsAvail")
                Me.columnEventPrice_InvoiceDateDue = MyBase.Columns("EventPrice_InvoiceDateDue")
                ' The RevenueItem lookups rely on the full prefixed name; a bare "ItemNum" would
                ' resolve to neither this column nor EventPrice_ItemNum.
                Me.columnEventPrice_RevenueItem_ItemNum = MyBase.Columns("EventPrice_RevenueItem_ItemNum")
                Me.columnEventPrice_RevenueItem_ItemName = MyBase.Columns("EventPrice_RevenueItem_ItemName")
                Me.columnEventPrice_RevenueItem_Descr = MyBase.Columns("EventPrice_RevenueItem_Descr")
                Me.columnEventPrice_RevenueItem_UnitPrice = MyBase.Columns("EventPrice_RevenueItem_UnitPrice")
                Me.columnEventPrice_RevenueItem_Taxable = MyBase.Columns("EventPrice_RevenueItem_Taxable")
                Me.columnEventPrice_RevenueItem_BasePrice = MyBase.Columns("EventPrice_RevenueItem_BasePrice")
                Me.columnEventPrice_RevenueItem_FlatFee = MyBase.Columns("EventPrice_RevenueItem_FlatFee")
                Me.columnEventPrice_RevenueItem_GLAccountNum = MyBase.Columns("EventPrice_RevenueItem_GLAccountNum")
                Me.columnEventPrice_RevenueItem_NormalBalance = MyBase.Columns("EventPrice_RevenueItem_NormalBalance")
                Me.columnEventPrice_RevenueItem_DuesType = MyBase.Columns("EventPrice_RevenueItem_DuesType")
                Me.columnEventPrice_RevenueItem_DateCreated = MyBase.Columns("EventPrice_RevenueItem_DateCreated")
                Me.columnEventPrice_RevenueItem_DateChanged = MyBase.Columns("EventPrice_RevenueItem_DateChanged")
                Me.columnEventPrice_RevenueItem_DeferredRevenue = MyBase.Columns("EventPrice_RevenueItem_DeferredRevenue")
                Me.columnEventPrice_RevenueItem_DebitAccount = MyBase.Columns("EventPrice_RevenueItem_DebitAccount")
                Me.columnEventPrice_RevenueItem_CreditAccount = MyBase.Columns("EventPrice_RevenueItem_CreditAccount")
                Me.columnEventPrice_RevenueItem_CashBasis = MyBase.Columns("EventPrice_RevenueItem_CashBasis")
                Me.columnEventPrice_RevenueItem_TaxType = MyBase.Columns("EventPrice_RevenueItem_TaxType")
                Me.columnEventPrice_RevenueItem_TaxPercent = MyBase.Columns("EventPrice_RevenueItem_TaxPercent")
                Me.columnEventPrice_RevenueItem_TaxFlatAmount = MyBase.Columns("EventPrice_RevenueItem_TaxFlatAmount")
                Me.columnEventPrice_RevenueItem_Inactive = MyBase.Columns("EventPrice_RevenueItem_Inactive")
                Me.columnEventPrice_RevenueItem_Pledge = MyBase.Columns("EventPrice_RevenueItem_Pledge")
                ' The EventTypes_ lookups close out the cache; after this line all 83 fields are
                ' assigned, each to a column or to Nothing.
                Me.columnEventTypes_EventType = MyBase.Columns("EventTypes_EventType")
                Me.columnEventTypes_Descr = MyBase.Columns("EventTypes_Descr")
                Me.columnEventTypes_DateCreated = MyBase.Columns("EventTypes_DateCreated")
                Me.columnEventTypes_DateChanged = MyBase.Columns("EventTypes_DateChanged")
                ' This is the last lookup; it leaves the field Nothing if the schema has no
                ' EventTypes_IsPublic column.
                Me.columnEventTypes_IsPublic = MyBase.Columns("EventTypes_IsPublic")
            End Sub
            
        End Class
        
    End Class
    
End Namespace
