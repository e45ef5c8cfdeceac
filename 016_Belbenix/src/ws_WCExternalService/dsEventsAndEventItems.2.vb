' Defines the column schema, typed row creation, typed change events and XML schema description
' for a typed DataTable whose single wide row carries event list, event price, revenue item and
' event type values side by side in prefixed columns. InitClass builds every column in a fixed
' order and then applies length limits and read-only flags. NewRowFromBuilder and GetRowType make
' the base DataTable produce EventListAndEventItemsRow objects, which the row change overrides
' then cast and re-raise as typed events. GetTypedTableSchema creates a throwaway dataset to get
' its namespace and schema, and adds that schema to the caller's set only when no byte-identical
' copy is already there. Each row's constructor caches its owning typed table.
Imports System.ComponentModel
Imports System.IO
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Schema
Imports System.Xml.Serialization

Namespace ws_WCExternalService
    
    Partial Public Class dsEventsAndEventItems
        Inherits DataSet
        
        Partial Public Class EventListAndEventItemsDataTable
            Inherits DataTable
            Implements System.Collections.IEnumerable
            
            ''' <summary>
            ''' Builds the whole schema in two passes: first each column is created with a name, a
            ''' CLR type, no expression and element mapping, then added; after all columns exist,
            ''' MaxLength and ReadOnly are set. The order of the Columns.Add calls fixes each
            ''' column's ordinal, so it decides positions in ItemArray and the element order when
            ''' rows are written as XML. Column names must match the element or field names of
            ''' incoming data, because loading matches columns by name. Calling this a second time
            ''' on the same table would fail, since Columns.Add rejects a duplicate column name.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Private Sub InitClass()
                ' A Nothing expression makes this a stored column, not a computed one, and
                ' MappingType.Element writes its value as a child element, not an attribute.
                ' InitClass leaves AllowDBNull at its default of True for every column and sets no
                ' DefaultValue, so each field of a new row starts as DBNull.
                Me.columnEventList_EventId = New DataColumn("EventList_EventId", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_EventId)
                ' EventTime and EndTime are String columns, so time-of-day text is kept exactly as
                ' given with no DateTime conversion; only the columns typed Date below are parsed
                ' and checked as dates.
                Me.columnEventList_EventTime = New DataColumn("EventList_EventTime", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_EventTime)
                Me.columnEventList_EndTime = New DataColumn("EventList_EndTime", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_EndTime)
                ' Date columns hold DateTime values; a value that cannot be converted to a date is
                ' rejected when it is assigned to the row.
                Me.columnEventList_EventDate = New DataColumn("EventList_EventDate", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_EventDate)
                Me.columnEventList_EventEndDate = New DataColumn("EventList_EventEndDate", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_EventEndDate)
                Me.columnEventList_EventType = New DataColumn("EventList_EventType", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_EventType)
                Me.columnEventList_Descr = New DataColumn("EventList_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Descr)
                Me.columnEventList_DateCreated = New DataColumn("EventList_DateCreated", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_DateCreated)
                Me.columnEventList_DateChanged = New DataColumn("EventList_DateChanged", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_DateChanged)
                Me.columnEventList_Location = New DataColumn("EventList_Location", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Location)
                Me.columnEventList_Phone = New DataColumn("EventList_Phone", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Phone)
                Me.columnEventList_Email = New DataColumn("EventList_Email", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Email)
                Me.columnEventList_RelatedWebsite = New DataColumn("EventList_RelatedWebsite", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_RelatedWebsite)
                Me.columnEventList_EventName = New DataColumn("EventList_EventName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_EventName)
                ' Integer column, so a fractional or non-numeric value cannot be stored; the limit
                ' it holds is just data here and nothing in this table enforces it.
                Me.columnEventList_MaxAttendees = New DataColumn("EventList_MaxAttendees", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_MaxAttendees)
                Me.columnEventList_Address1 = New DataColumn("EventList_Address1", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Address1)
                Me.columnEventList_Address2 = New DataColumn("EventList_Address2", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Address2)
                Me.columnEventList_City = New DataColumn("EventList_City", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_City)
                Me.columnEventList_State = New DataColumn("EventList_State", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_State)
                Me.columnEventList_Zip = New DataColumn("EventList_Zip", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Zip)
                Me.columnEventList_ZipExt = New DataColumn("EventList_ZipExt", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_ZipExt)
                ' First of the Boolean flag columns; since no default is set, an unassigned flag
                ' is DBNull, not False, so readers must handle the null case separately.
                Me.columnEventList_OrgEvent = New DataColumn("EventList_OrgEvent", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_OrgEvent)
                Me.columnEventList_IsPublic = New DataColumn("EventList_IsPublic", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_IsPublic)
                Me.columnEventList_MembersOnly = New DataColumn("EventList_MembersOnly", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_MembersOnly)
                Me.columnEventList_Internal = New DataColumn("EventList_Internal", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Internal)
                ' ProfileID, AssignedTo, ProjectID and EntityID are plain Integer columns; the
                ' table defines no relation or constraint on them.
                Me.columnEventList_ProfileID = New DataColumn("EventList_ProfileID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_ProfileID)
                Me.columnEventList_Closed = New DataColumn("EventList_Closed", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Closed)
                Me.columnEventList_AssignedTo = New DataColumn("EventList_AssignedTo", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_AssignedTo)
                Me.columnEventList_DisableRegistration = New DataColumn("EventList_DisableRegistration", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_DisableRegistration)
                Me.columnEventList_SendQuestionsToEmail = New DataColumn("EventList_SendQuestionsToEmail", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_SendQuestionsToEmail)
                Me.columnEventList_SpecialRegistrationURL = New DataColumn("EventList_SpecialRegistrationURL", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_SpecialRegistrationURL)
                Me.columnEventList_ProjectID = New DataColumn("EventList_ProjectID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_ProjectID)
                Me.columnEventList_FreeEvent = New DataColumn("EventList_FreeEvent", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_FreeEvent)
                ' The Accept flags are independent Boolean columns, one per payment option;
                ' nothing in the table requires any particular combination of them.
                Me.columnEventList_AcceptAmex = New DataColumn("EventList_AcceptAmex", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_AcceptAmex)
                Me.columnEventList_AcceptMasterCard = New DataColumn("EventList_AcceptMasterCard", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_AcceptMasterCard)
                Me.columnEventList_AcceptVisa = New DataColumn("EventList_AcceptVisa", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_AcceptVisa)
                Me.columnEventList_AcceptDiscover = New DataColumn("EventList_AcceptDiscover", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_AcceptDiscover)
                Me.columnEventList_AcceptBillSignUp = New DataColumn("EventList_AcceptBillSignUp", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_AcceptBillSignUp)
                Me.columnEventList_AcceptPayAtDoor = New DataColumn("EventList_AcceptPayAtDoor", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_AcceptPayAtDoor)
                Me.columnEventList_MapLink = New DataColumn("EventList_MapLink", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_MapLink)
                Me.columnEventList_WeatherLink = New DataColumn("EventList_WeatherLink", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_WeatherLink)
                ' Last EventList column; every column added before this point stays writable,
                ' because the ReadOnly flags set later apply only to the EventPrice and EventTypes
                ' groups.
                Me.columnEventList_EntityID = New DataColumn("EventList_EntityID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_EntityID)
                ' EventPrice columns start here; all of them are marked read-only further down, so
                ' once loaded their values cannot be edited through the row.
                Me.columnEventPrice_EventPriceID = New DataColumn("EventPrice_EventPriceID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_EventPriceID)
                ' EventPrice_EventID sits in the same row as EventList_EventId, but no constraint
                ' ties the two values together, so they are not checked against each other.
                Me.columnEventPrice_EventID = New DataColumn("EventPrice_EventID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_EventID)
                Me.columnEventPrice_DateCreated = New DataColumn("EventPrice_DateCreated", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_DateCreated)
                Me.columnEventPrice_DateChanged = New DataColumn("EventPrice_DateChanged", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_DateChanged)
                Me.columnEventPrice_ItemNum = New DataColumn("EventPrice_ItemNum", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_ItemNum)
                ' Money-like amounts in this group use Double, so they are stored as
                ' floating-point numbers rather than Decimal.
                Me.columnEventPrice_UnitPrice = New DataColumn("EventPrice_UnitPrice", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_UnitPrice)
                Me.columnEventPrice_BasePrice = New DataColumn("EventPrice_BasePrice", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_BasePrice)
                Me.columnEventPrice_FlatFee = New DataColumn("EventPrice_FlatFee", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_FlatFee)
                Me.columnEventPrice_Descr = New DataColumn("EventPrice_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_Descr)
                Me.columnEventPrice_AttendeesForItem = New DataColumn("EventPrice_AttendeesForItem", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_AttendeesForItem)
                Me.columnEventPrice_Taxable = New DataColumn("EventPrice_Taxable", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_Taxable)
                Me.columnEventPrice_IsPublic = New DataColumn("EventPrice_IsPublic", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_IsPublic)
                Me.columnEventPrice_IsSponsorShip = New DataColumn("EventPrice_IsSponsorShip", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_IsSponsorShip)
                Me.columnEventPrice_MaxItemsAvail = New DataColumn("EventPrice_MaxItemsAvail", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_MaxItemsAvail)
                Me.columnEventPrice_InvoiceDateDue = New DataColumn("EventPrice_InvoiceDateDue", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_InvoiceDateDue)
                ' Revenue item columns carry a second level of prefix, EventPrice_RevenueItem_, so
                ' their names stay unique next to the EventPrice columns that share suffixes such
                ' as ItemNum, UnitPrice, BasePrice and FlatFee.
                Me.columnEventPrice_RevenueItem_ItemNum = New DataColumn("EventPrice_RevenueItem_ItemNum", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_ItemNum)
                Me.columnEventPrice_RevenueItem_ItemName = New DataColumn("EventPrice_RevenueItem_ItemName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_ItemName)
                Me.columnEventPrice_RevenueItem_Descr = New DataColumn("EventPrice_RevenueItem_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_Descr)
                Me.columnEventPrice_RevenueItem_UnitPrice = New DataColumn("EventPrice_RevenueItem_UnitPrice", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_UnitPrice)
                Me.columnEventPrice_RevenueItem_Taxable = New DataColumn("EventPrice_RevenueItem_Taxable", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_Taxable)
                Me.columnEventPrice_RevenueItem_BasePrice = New DataColumn("EventPrice_RevenueItem_BasePrice", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_BasePrice)
                Me.columnEventPrice_RevenueItem_FlatFee = New DataColumn("EventPrice_RevenueItem_FlatFee", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_FlatFee)
                Me.columnEventPrice_RevenueItem_GLAccountNum = New DataColumn("EventPrice_RevenueItem_GLAccountNum", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_GLAccountNum)
                Me.columnEventPrice_RevenueItem_NormalBalance = New DataColumn("EventPrice_RevenueItem_NormalBalance", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_NormalBalance)
                Me.columnEventPrice_RevenueItem_DuesType = New DataColumn("EventPrice_RevenueItem_DuesType", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DuesType)
                Me.columnEventPrice_RevenueItem_DateCreated = New DataColumn("EventPrice_RevenueItem_DateCreated", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DateCreated)
                Me.columnEventPrice_RevenueItem_DateChanged = New DataColumn("EventPrice_RevenueItem_DateChanged", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DateChanged)
                Me.columnEventPrice_RevenueItem_DeferredRevenue = New DataColumn("EventPrice_RevenueItem_DeferredRevenue", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DeferredRevenue)
                Me.columnEventPrice_RevenueItem_DebitAccount = New DataColumn("EventPrice_RevenueItem_DebitAccount", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DebitAccount)
                Me.columnEventPrice_RevenueItem_CreditAccount = New DataColumn("EventPrice_RevenueItem_CreditAccount", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_CreditAccount)
                Me.columnEventPrice_RevenueItem_CashBasis = New DataColumn("EventPrice_RevenueItem_CashBasis", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_CashBasis)
                ' TaxType is a Boolean column, while the tax amount comes in two separate Double
                ' columns, TaxPercent and TaxFlatAmount.
                Me.columnEventPrice_RevenueItem_TaxType = New DataColumn("EventPrice_RevenueItem_TaxType", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_TaxType)
                Me.columnEventPrice_RevenueItem_TaxPercent = New DataColumn("EventPrice_RevenueItem_TaxPercent", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_TaxPercent)
                Me.columnEventPrice_RevenueItem_TaxFlatAmount = New DataColumn("EventPrice_RevenueItem_TaxFlatAmount", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_TaxFlatAmount)
                Me.columnEventPrice_RevenueItem_Inactive = New DataColumn("EventPrice_RevenueItem_Inactive", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_Inactive)
                Me.columnEventPrice_RevenueItem_Pledge = New DataColumn("EventPrice_RevenueItem_Pledge", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_Pledge)
                ' EventTypes columns close the schema; their names would clash with
                ' EventList_EventType and EventList_Descr without the prefix.
                Me.columnEventTypes_EventType = New DataColumn("EventTypes_EventType", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventTypes_EventType)
                Me.columnEventTypes_Descr = New DataColumn("EventTypes_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventTypes_Descr)
                Me.columnEventTypes_DateCreated = New DataColumn("EventTypes_DateCreated", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventTypes_DateCreated)
                Me.columnEventTypes_DateChanged = New DataColumn("EventTypes_DateChanged", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventTypes_DateChanged)
                Me.columnEventTypes_IsPublic = New DataColumn("EventTypes_IsPublic", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventTypes_IsPublic)
                ' MaxLength only applies to String columns, and assigning a longer value throws
                ' ArgumentException; for example a 51-character EventList_EventTime fails here,
                ' while 50 characters are accepted.
                Me.columnEventList_EventTime.MaxLength = 50
                Me.columnEventList_EndTime.MaxLength = 50
                ' EventList_EventType allows 100 characters, but EventTypes_EventType below allows
                ' only 50, so a type name of 51 to 100 characters fits one column and not the
                ' other.
                Me.columnEventList_EventType.MaxLength = 100
                ' 2147483647 equals Integer.MaxValue, so this description column rejects no string
                ' that can be built in practice.
                Me.columnEventList_Descr.MaxLength = 2147483647
                ' 1073741823 is about half of Integer.MaxValue; Location, SpecialRegistrationURL,
                ' MapLink and WeatherLink get this very large limit rather than a small field
                ' size.
                Me.columnEventList_Location.MaxLength = 1073741823
                Me.columnEventList_Phone.MaxLength = 50
                ' Email, RelatedWebsite and EventName share a 254-character limit, while
                ' SendQuestionsToEmail below is held to 150.
                Me.columnEventList_Email.MaxLength = 254
                Me.columnEventList_RelatedWebsite.MaxLength = 254
                Me.columnEventList_EventName.MaxLength = 254
                Me.columnEventList_Address1.MaxLength = 150
                Me.columnEventList_Address2.MaxLength = 150
                Me.columnEventList_City.MaxLength = 50
                Me.columnEventList_State.MaxLength = 50
                Me.columnEventList_Zip.MaxLength = 50
                ' ZipExt is limited to 10 characters and Zip to 50; these limits are the only
                ' checks on either value, since both are plain String columns.
                Me.columnEventList_ZipExt.MaxLength = 10
                Me.columnEventList_SendQuestionsToEmail.MaxLength = 150
                Me.columnEventList_SpecialRegistrationURL.MaxLength = 1073741823
                Me.columnEventList_MapLink.MaxLength = 1073741823
                Me.columnEventList_WeatherLink.MaxLength = 1073741823
                ' From here every EventPrice column is ReadOnly, so assigning one through an
                ' attached row throws ReadOnlyException; only the EventList columns can be edited
                ' in place.
                Me.columnEventPrice_EventPriceID.ReadOnly = true
                Me.columnEventPrice_EventID.ReadOnly = true
                Me.columnEventPrice_DateCreated.ReadOnly = true
                Me.columnEventPrice_DateChanged.ReadOnly = true
                Me.columnEventPrice_ItemNum.ReadOnly = true
                Me.columnEventPrice_UnitPrice.ReadOnly = true
                Me.columnEventPrice_BasePrice.ReadOnly = true
                Me.columnEventPrice_FlatFee.ReadOnly = true
                Me.columnEventPrice_Descr.ReadOnly = true
                ' A column can be both ReadOnly and length-limited; the two settings are
                ' independent, so the order in which they are set here does not matter.
                Me.columnEventPrice_Descr.MaxLength = 254
                Me.columnEventPrice_AttendeesForItem.ReadOnly = true
                Me.columnEventPrice_Taxable.ReadOnly = true
                Me.columnEventPrice_IsPublic.ReadOnly = true
                Me.columnEventPrice_IsSponsorShip.ReadOnly = true
                Me.columnEventPrice_MaxItemsAvail.ReadOnly = true
                Me.columnEventPrice_InvoiceDateDue.ReadOnly = true
                Me.columnEventPrice_RevenueItem_ItemNum.ReadOnly = true
                Me.columnEventPrice_RevenueItem_ItemName.ReadOnly = true
                ' Revenue item text columns get their own limits (ItemName 100, Descr 254,
                ' GLAccountNum 50, NormalBalance 10); only the string columns in this group
                ' receive a MaxLength.
                Me.columnEventPrice_RevenueItem_ItemName.MaxLength = 100
                Me.columnEventPrice_RevenueItem_Descr.ReadOnly = true
                Me.columnEventPrice_RevenueItem_Descr.MaxLength = 254
                Me.columnEventPrice_RevenueItem_UnitPrice.ReadOnly = true
                Me.columnEventPrice_RevenueItem_Taxable.ReadOnly = true
                Me.columnEventPrice_RevenueItem_BasePrice.ReadOnly = true
                Me.columnEventPrice_RevenueItem_FlatFee.ReadOnly = true
                Me.columnEventPrice_RevenueItem_GLAccountNum.ReadOnly = true
                Me.columnEventPrice_RevenueItem_GLAccountNum.MaxLength = 50
                Me.columnEventPrice_RevenueItem_NormalBalance.ReadOnly = true
                Me.columnEventPrice_RevenueItem_NormalBalance.MaxLength = 10
                Me.columnEventPrice_RevenueItem_DuesType.ReadOnly = true
                Me.columnEventPrice_RevenueItem_DateCreated.ReadOnly = true
                Me.columnEventPrice_RevenueItem_DateChanged.ReadOnly = true
                Me.columnEventPrice_RevenueItem_DeferredRevenue.ReadOnly = true
                Me.columnEventPrice_RevenueItem_DebitAccount.ReadOnly = true
                Me.columnEventPrice_RevenueItem_DebitAccount.MaxLength = 50
                Me.columnEventPrice_RevenueItem_CreditAccount.ReadOnly = true
                Me.columnEventPrice_RevenueItem_CreditAccount.MaxLength = 50
                Me.columnEventPrice_RevenueItem_CashBasis.ReadOnly = true
                Me.columnEventPrice_RevenueItem_TaxType.ReadOnly = true
                Me.columnEventPrice_RevenueItem_TaxPercent.ReadOnly = true
                Me.columnEventPrice_RevenueItem_TaxFlatAmount.ReadOnly = true
                Me.columnEventPrice_RevenueItem_Inactive.ReadOnly = true
                Me.columnEventPrice_RevenueItem_Pledge.ReadOnly = true
                ' EventTypes columns are read-only as well; EventType is capped at 50 and Descr at
                ' 254 characters.
                Me.columnEventTypes_EventType.ReadOnly = true
                Me.columnEventTypes_EventType.MaxLength = 50
                Me.columnEventTypes_Descr.ReadOnly = true
                Me.columnEventTypes_Descr.MaxLength = 254
                Me.columnEventTypes_DateCreated.ReadOnly = true
                Me.columnEventTypes_DateChanged.ReadOnly = true
                Me.columnEventTypes_IsPublic.ReadOnly = true
            End Sub
            
            ''' <summary>
            ''' Returns a new, detached row that already has every column of the schema and DBNull
            ''' in each field; it joins the table only when passed to Rows.Add.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function NewEventListAndEventItemsRow() As EventListAndEventItemsRow
                ' NewRow builds the row through NewRowFromBuilder below, so the cast to the typed
                ' row cannot fail.
                Return CType(Me.NewRow,EventListAndEventItemsRow)
            End Function
            
            ''' <summary>
            ''' The base DataTable calls this for every row it creates, whether through NewRow or
            ''' while loading data, so all rows in the table are EventListAndEventItemsRow
            ''' instances.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
                Return New EventListAndEventItemsRow(builder)
            End Function
            
            ''' <summary>
            ''' Gives the base table the row element type for the typed arrays it allocates; it must
            ''' agree with the type NewRowFromBuilder returns.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Protected Overrides Function GetRowType() As System.Type
                Return GetType(EventListAndEventItemsRow)
            End Function
            
            ''' <summary>
            ''' The base handler runs first, so untyped RowChanged subscribers see the change before
            ''' typed EventListAndEventItemsRowChanged subscribers.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                ' The cast holds because every row comes from NewRowFromBuilder; e.Action is
                ' passed on unchanged, for example Add, Change or Commit.
                RaiseEvent EventListAndEventItemsRowChanged(Me, New EventListAndEventItemsRowChangeEvent(CType(e.Row,EventListAndEventItemsRow), e.Action))
            End Sub
            
            ''' <summary>
            ''' Raised before a change takes effect; a handler that throws here stops the change, so
            ''' the typed event has the same power to veto as the base event.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                RaiseEvent EventListAndEventItemsRowChanging(Me, New EventListAndEventItemsRowChangeEvent(CType(e.Row,EventListAndEventItemsRow), e.Action))
            End Sub
            
            ''' <summary>
            ''' Follows the same base-first order for deletions; by this point the row is in the
            ''' Deleted state, so reading its current values throws.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                RaiseEvent EventListAndEventItemsRowDeleted(Me, New EventListAndEventItemsRowChangeEvent(CType(e.Row,EventListAndEventItemsRow), e.Action))
            End Sub
            
            ''' <summary>
            ''' Raised while the row can still be read, before it is marked Deleted, so handlers
            ''' that need the row's data should use this event rather than RowDeleted.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                RaiseEvent EventListAndEventItemsRowDeleting(Me, New EventListAndEventItemsRowChangeEvent(CType(e.Row,EventListAndEventItemsRow), e.Action))
            End Sub
            
            ''' <summary>
            ''' Rows.Remove takes the row out of the table at once instead of marking it Deleted, so
            ''' no pending deletion stays behind for later change tracking; row.Delete is the call
            ''' that keeps one.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub RemoveEventListAndEventItemsRow(ByVal row As EventListAndEventItemsRow)
                Me.Rows.Remove(row)
            End Sub
            
            ''' <summary>
            ''' Describes this table for XML schema consumers: it returns a complex type made of an
            ''' inline schema slot and a diffgram slot, and makes sure xs contains the dataset's
            ''' schema exactly once. The caller's xs is changed only when no byte-identical schema
            ''' with the same target namespace is already in it.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Shared Function GetTypedTableSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
                Dim type As XmlSchemaComplexType = New XmlSchemaComplexType()
                Dim sequence As XmlSchemaSequence = New XmlSchemaSequence()
                ' A fresh dataset is created only to read its Namespace and its serializable
                ' schema; it holds no rows.
                Dim ds As dsEventsAndEventItems = New dsEventsAndEventItems()
                ' First slot: zero to unbounded elements from the XML Schema namespace, loosely
                ' validated, which is where an inline schema travels.
                Dim any1 As XmlSchemaAny = New XmlSchemaAny()
                any1.Namespace = "http://www.w3.org/2001/XMLSchema"
                any1.MinOccurs = New Decimal(0)
                any1.MaxOccurs = Decimal.MaxValue
                any1.ProcessContents = XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any1)
                ' Second slot: one required element from the DataSet diffgram namespace carrying
                ' the row data; MaxOccurs is left at its default of 1.
                Dim any2 As XmlSchemaAny = New XmlSchemaAny()
                any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
                any2.MinOccurs = New Decimal(1)
                any2.ProcessContents = XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any2)
                ' Two fixed attributes name the dataset namespace and the table type name, so a
                ' consumer reading the schema can tell which typed table the content belongs to.
                Dim attribute1 As XmlSchemaAttribute = New XmlSchemaAttribute()
                attribute1.Name = "namespace"
                attribute1.FixedValue = ds.Namespace
                type.Attributes.Add(attribute1)
                Dim attribute2 As XmlSchemaAttribute = New XmlSchemaAttribute()
                attribute2.Name = "tableTypeName"
                attribute2.FixedValue = "EventListAndEventItemsDataTable"
                type.Attributes.Add(attribute2)
                type.Particle = sequence
                ' Before adding, the code checks whether xs already has schemas under the same
                ' target namespace; adding the same schema twice could cause conflicts when the
                ' set is compiled.
                Dim dsSchema As XmlSchema = ds.GetSchemaSerializable
                If xs.Contains(dsSchema.TargetNamespace) Then
                    ' s1 holds the serialized dataset schema and is written once; s2 is reused for
                    ' each candidate already in xs.
                    Dim s1 As MemoryStream = New MemoryStream()
                    Dim s2 As MemoryStream = New MemoryStream()
                    Try 
                        Dim schema As XmlSchema = Nothing
                        dsSchema.Write(s1)
                        ' Candidates are all schemas in xs under the dataset's target namespace;
                        ' each is serialized and compared byte by byte with s1.
                        Dim schemas As IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                        Do While schemas.MoveNext
                            schema = CType(schemas.Current,XmlSchema)
                            ' SetLength(0) empties s2 before each candidate, so bytes from the
                            ' previous schema cannot leak into the comparison.
                            s2.SetLength(0)
                            schema.Write(s2)
                            ' Streams of different length are skipped without reading, because
                            ' they cannot match byte for byte.
                            If (s1.Length = s2.Length) Then
                                ' Both positions are reset to 0 because writing left them at the
                                ' end of their streams.
                                s1.Position = 0
                                s2.Position = 0
                                
                                ' Each pass reads one byte from each stream and keeps going while
                                ' they are equal; with an early mismatch, for example at the first
                                ' byte, the loop stops with s1.Position at 1, short of its length.
                                Do While ((s1.Position <> s1.Length)  _
                                            AndAlso (s1.ReadByte = s2.ReadByte))
                                    
                                    
                                Loop
                                ' When s1 was read to its end, the candidate counts as the same
                                ' schema, so the type is returned and dsSchema is not added again.
                                If (s1.Position = s1.Length) Then
                                    Return type
                                End If
                            End If
                            
                        Loop
                    Finally
                        ' Finally closes both streams on every path, including the early Return
                        ' inside the loop and any exception thrown while writing a schema.
                        If (Not (s1) Is Nothing) Then
                            s1.Close
                        End If
                        If (Not (s2) Is Nothing) Then
                            s2.Close
                        End If
                    End Try
                End If
                ' Reached when xs had no schema for the namespace or no candidate matched;
                ' dsSchema is then added alongside any schemas already there.
                xs.Add(dsSchema)
                Return type
            End Function
        End Class
        
        '''<summary>
        '''Represents strongly named DataRow class.
        '''</summary>
        Partial Public Class EventListAndEventItemsRow
            Inherits DataRow
            
            ''' <summary>
            ''' Friend, so rows are created through this assembly, namely by NewRowFromBuilder, and
            ''' never built directly by outside callers.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Friend Sub New(ByVal rb As DataRowBuilder)
                MyBase.New(rb)
                ' Me.Table is only set once MyBase.New has bound the row to its table through the
                ' builder, so this cast must come after that call; caching the typed reference
                ' avoids a cast on each later access.
                Me.tableEventListAndEventItems = CType(Me.Table,EventListAndEventItemsDataTable)
            End Sub
            
        End Class
        
    End Class
    
End Namespace
