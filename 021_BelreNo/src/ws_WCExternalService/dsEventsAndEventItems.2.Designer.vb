Namespace ws_WCExternalService
Partial Public Class dsEventsAndEventItems
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EventListAndEventItemsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnEventList_EventId = New Global.System.Data.DataColumn("EventList_EventId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventId)
            Me.columnEventList_EventTime = New Global.System.Data.DataColumn("EventList_EventTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventTime)
            Me.columnEventList_EndTime = New Global.System.Data.DataColumn("EventList_EndTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EndTime)
            Me.columnEventList_EventDate = New Global.System.Data.DataColumn("EventList_EventDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventDate)
            Me.columnEventList_EventEndDate = New Global.System.Data.DataColumn("EventList_EventEndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventEndDate)
            Me.columnEventList_EventType = New Global.System.Data.DataColumn("EventList_EventType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventType)
            Me.columnEventList_Descr = New Global.System.Data.DataColumn("EventList_Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Descr)
            Me.columnEventList_DateCreated = New Global.System.Data.DataColumn("EventList_DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_DateCreated)
            Me.columnEventList_DateChanged = New Global.System.Data.DataColumn("EventList_DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_DateChanged)
            Me.columnEventList_Location = New Global.System.Data.DataColumn("EventList_Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Location)
            Me.columnEventList_Phone = New Global.System.Data.DataColumn("EventList_Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Phone)
            Me.columnEventList_Email = New Global.System.Data.DataColumn("EventList_Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Email)
            Me.columnEventList_RelatedWebsite = New Global.System.Data.DataColumn("EventList_RelatedWebsite", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_RelatedWebsite)
            Me.columnEventList_EventName = New Global.System.Data.DataColumn("EventList_EventName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventName)
            Me.columnEventList_MaxAttendees = New Global.System.Data.DataColumn("EventList_MaxAttendees", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_MaxAttendees)
            Me.columnEventList_Address1 = New Global.System.Data.DataColumn("EventList_Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Address1)
            Me.columnEventList_Address2 = New Global.System.Data.DataColumn("EventList_Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Address2)
            Me.columnEventList_City = New Global.System.Data.DataColumn("EventList_City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_City)
            Me.columnEventList_State = New Global.System.Data.DataColumn("EventList_State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_State)
            Me.columnEventList_Zip = New Global.System.Data.DataColumn("EventList_Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Zip)
            Me.columnEventList_ZipExt = New Global.System.Data.DataColumn("EventList_ZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_ZipExt)
            Me.columnEventList_OrgEvent = New Global.System.Data.DataColumn("EventList_OrgEvent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_OrgEvent)
            Me.columnEventList_IsPublic = New Global.System.Data.DataColumn("EventList_IsPublic", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_IsPublic)
            Me.columnEventList_MembersOnly = New Global.System.Data.DataColumn("EventList_MembersOnly", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_MembersOnly)
            Me.columnEventList_Internal = New Global.System.Data.DataColumn("EventList_Internal", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Internal)
            Me.columnEventList_ProfileID = New Global.System.Data.DataColumn("EventList_ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_ProfileID)
            Me.columnEventList_Closed = New Global.System.Data.DataColumn("EventList_Closed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Closed)
            Me.columnEventList_AssignedTo = New Global.System.Data.DataColumn("EventList_AssignedTo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AssignedTo)
            Me.columnEventList_DisableRegistration = New Global.System.Data.DataColumn("EventList_DisableRegistration", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_DisableRegistration)
            Me.columnEventList_SendQuestionsToEmail = New Global.System.Data.DataColumn("EventList_SendQuestionsToEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_SendQuestionsToEmail)
            Me.columnEventList_SpecialRegistrationURL = New Global.System.Data.DataColumn("EventList_SpecialRegistrationURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_SpecialRegistrationURL)
            Me.columnEventList_ProjectID = New Global.System.Data.DataColumn("EventList_ProjectID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_ProjectID)
            Me.columnEventList_FreeEvent = New Global.System.Data.DataColumn("EventList_FreeEvent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_FreeEvent)
            Me.columnEventList_AcceptAmex = New Global.System.Data.DataColumn("EventList_AcceptAmex", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptAmex)
            Me.columnEventList_AcceptMasterCard = New Global.System.Data.DataColumn("EventList_AcceptMasterCard", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptMasterCard)
            Me.columnEventList_AcceptVisa = New Global.System.Data.DataColumn("EventList_AcceptVisa", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptVisa)
            Me.columnEventList_AcceptDiscover = New Global.System.Data.DataColumn("EventList_AcceptDiscover", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptDiscover)
            Me.columnEventList_AcceptBillSignUp = New Global.System.Data.DataColumn("EventList_AcceptBillSignUp", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptBillSignUp)
            Me.columnEventList_AcceptPayAtDoor = New Global.System.Data.DataColumn("EventList_AcceptPayAtDoor", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptPayAtDoor)
            Me.columnEventList_MapLink = New Global.System.Data.DataColumn("EventList_MapLink", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_MapLink)
            Me.columnEventList_WeatherLink = New Global.System.Data.DataColumn("EventList_WeatherLink", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_WeatherLink)
            Me.columnEventList_EntityID = New Global.System.Data.DataColumn("EventList_EntityID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EntityID)
            Me.columnEventPrice_EventPriceID = New Global.System.Data.DataColumn("EventPrice_EventPriceID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_EventPriceID)
            Me.columnEventPrice_EventID = New Global.System.Data.DataColumn("EventPrice_EventID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_EventID)
            Me.columnEventPrice_DateCreated = New Global.System.Data.DataColumn("EventPrice_DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_DateCreated)
            Me.columnEventPrice_DateChanged = New Global.System.Data.DataColumn("EventPrice_DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_DateChanged)
            Me.columnEventPrice_ItemNum = New Global.System.Data.DataColumn("EventPrice_ItemNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_ItemNum)
            Me.columnEventPrice_UnitPrice = New Global.System.Data.DataColumn("EventPrice_UnitPrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_UnitPrice)
            Me.columnEventPrice_BasePrice = New Global.System.Data.DataColumn("EventPrice_BasePrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_BasePrice)
            Me.columnEventPrice_FlatFee = New Global.System.Data.DataColumn("EventPrice_FlatFee", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_FlatFee)
            Me.columnEventPrice_Descr = New Global.System.Data.DataColumn("EventPrice_Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_Descr)
            Me.columnEventPrice_AttendeesForItem = New Global.System.Data.DataColumn("EventPrice_AttendeesForItem", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_AttendeesForItem)
            Me.columnEventPrice_Taxable = New Global.System.Data.DataColumn("EventPrice_Taxable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_Taxable)
            Me.columnEventPrice_IsPublic = New Global.System.Data.DataColumn("EventPrice_IsPublic", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_IsPublic)
            Me.columnEventPrice_IsSponsorShip = New Global.System.Data.DataColumn("EventPrice_IsSponsorShip", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_IsSponsorShip)
            Me.columnEventPrice_MaxItemsAvail = New Global.System.Data.DataColumn("EventPrice_MaxItemsAvail", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_MaxItemsAvail)
            Me.columnEventPrice_InvoiceDateDue = New Global.System.Data.DataColumn("EventPrice_InvoiceDateDue", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_InvoiceDateDue)
            Me.columnEventPrice_RevenueItem_ItemNum = New Global.System.Data.DataColumn("EventPrice_RevenueItem_ItemNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_ItemNum)
            Me.columnEventPrice_RevenueItem_ItemName = New Global.System.Data.DataColumn("EventPrice_RevenueItem_ItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_ItemName)
            Me.columnEventPrice_RevenueItem_Descr = New Global.System.Data.DataColumn("EventPrice_RevenueItem_Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_Descr)
            Me.columnEventPrice_RevenueItem_UnitPrice = New Global.System.Data.DataColumn("EventPrice_RevenueItem_UnitPrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_UnitPrice)
            Me.columnEventPrice_RevenueItem_Taxable = New Global.System.Data.DataColumn("EventPrice_RevenueItem_Taxable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_Taxable)
            Me.columnEventPrice_RevenueItem_BasePrice = New Global.System.Data.DataColumn("EventPrice_RevenueItem_BasePrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_BasePrice)
            Me.columnEventPrice_RevenueItem_FlatFee = New Global.System.Data.DataColumn("EventPrice_RevenueItem_FlatFee", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_FlatFee)
            Me.columnEventPrice_RevenueItem_GLAccountNum = New Global.System.Data.DataColumn("EventPrice_RevenueItem_GLAccountNum", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_GLAccountNum)
            Me.columnEventPrice_RevenueItem_NormalBalance = New Global.System.Data.DataColumn("EventPrice_RevenueItem_NormalBalance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_NormalBalance)
            Me.columnEventPrice_RevenueItem_DuesType = New Global.System.Data.DataColumn("EventPrice_RevenueItem_DuesType", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DuesType)
            Me.columnEventPrice_RevenueItem_DateCreated = New Global.System.Data.DataColumn("EventPrice_RevenueItem_DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DateCreated)
            Me.columnEventPrice_RevenueItem_DateChanged = New Global.System.Data.DataColumn("EventPrice_RevenueItem_DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DateChanged)
            Me.columnEventPrice_RevenueItem_DeferredRevenue = New Global.System.Data.DataColumn("EventPrice_RevenueItem_DeferredRevenue", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DeferredRevenue)
            Me.columnEventPrice_RevenueItem_DebitAccount = New Global.System.Data.DataColumn("EventPrice_RevenueItem_DebitAccount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DebitAccount)
            Me.columnEventPrice_RevenueItem_CreditAccount = New Global.System.Data.DataColumn("EventPrice_RevenueItem_CreditAccount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_CreditAccount)
            Me.columnEventPrice_RevenueItem_CashBasis = New Global.System.Data.DataColumn("EventPrice_RevenueItem_CashBasis", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_CashBasis)
            Me.columnEventPrice_RevenueItem_TaxType = New Global.System.Data.DataColumn("EventPrice_RevenueItem_TaxType", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_TaxType)
            Me.columnEventPrice_RevenueItem_TaxPercent = New Global.System.Data.DataColumn("EventPrice_RevenueItem_TaxPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_TaxPercent)
            Me.columnEventPrice_RevenueItem_TaxFlatAmount = New Global.System.Data.DataColumn("EventPrice_RevenueItem_TaxFlatAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_TaxFlatAmount)
            Me.columnEventPrice_RevenueItem_Inactive = New Global.System.Data.DataColumn("EventPrice_RevenueItem_Inactive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_Inactive)
            Me.columnEventPrice_RevenueItem_Pledge = New Global.System.Data.DataColumn("EventPrice_RevenueItem_Pledge", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_Pledge)
            Me.columnEventTypes_EventType = New Global.System.Data.DataColumn("EventTypes_EventType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventTypes_EventType)
            Me.columnEventTypes_Descr = New Global.System.Data.DataColumn("EventTypes_Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventTypes_Descr)
            Me.columnEventTypes_DateCreated = New Global.System.Data.DataColumn("EventTypes_DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventTypes_DateCreated)
            Me.columnEventTypes_DateChanged = New Global.System.Data.DataColumn("EventTypes_DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventTypes_DateChanged)
            Me.columnEventTypes_IsPublic = New Global.System.Data.DataColumn("EventTypes_IsPublic", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventTypes_IsPublic)
            Me.columnEventList_EventTime.MaxLength = 50
            Me.columnEventList_EndTime.MaxLength = 50
            Me.columnEventList_EventType.MaxLength = 100
            Me.columnEventList_Descr.MaxLength = 2147483647
            Me.columnEventList_Location.MaxLength = 1073741823
            Me.columnEventList_Phone.MaxLength = 50
            Me.columnEventList_Email.MaxLength = 254
            Me.columnEventList_RelatedWebsite.MaxLength = 254
            Me.columnEventList_EventName.MaxLength = 254
            Me.columnEventList_Address1.MaxLength = 150
            Me.columnEventList_Address2.MaxLength = 150
            Me.columnEventList_City.MaxLength = 50
            Me.columnEventList_State.MaxLength = 50
            Me.columnEventList_Zip.MaxLength = 50
            Me.columnEventList_ZipExt.MaxLength = 10
            Me.columnEventList_SendQuestionsToEmail.MaxLength = 150
            Me.columnEventList_SpecialRegistrationURL.MaxLength = 1073741823
            Me.columnEventList_MapLink.MaxLength = 1073741823
            Me.columnEventList_WeatherLink.MaxLength = 1073741823
            Me.columnEventPrice_EventPriceID.ReadOnly = true
            Me.columnEventPrice_EventID.ReadOnly = true
            Me.columnEventPrice_DateCreated.ReadOnly = true
            Me.columnEventPrice_DateChanged.ReadOnly = true
            Me.columnEventPrice_ItemNum.ReadOnly = true
            Me.columnEventPrice_UnitPrice.ReadOnly = true
            Me.columnEventPrice_BasePrice.ReadOnly = true
            Me.columnEventPrice_FlatFee.ReadOnly = true
            Me.columnEventPrice_Descr.ReadOnly = true
            Me.columnEventPrice_Descr.MaxLength = 254
            Me.columnEventPrice_AttendeesForItem.ReadOnly = true
            Me.columnEventPrice_Taxable.ReadOnly = true
            Me.columnEventPrice_IsPublic.ReadOnly = true
            Me.columnEventPrice_IsSponsorShip.ReadOnly = true
            Me.columnEventPrice_MaxItemsAvail.ReadOnly = true
            Me.columnEventPrice_InvoiceDateDue.ReadOnly = true
            Me.columnEventPrice_RevenueItem_ItemNum.ReadOnly = true
            Me.columnEventPrice_RevenueItem_ItemName.ReadOnly = true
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
            Me.columnEventTypes_EventType.ReadOnly = true
            Me.columnEventTypes_EventType.MaxLength = 50
            Me.columnEventTypes_Descr.ReadOnly = true
            Me.columnEventTypes_Descr.MaxLength = 254
            Me.columnEventTypes_DateCreated.ReadOnly = true
            Me.columnEventTypes_DateChanged.ReadOnly = true
            Me.columnEventTypes_IsPublic.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewEventListAndEventItemsRow() As EventListAndEventItemsRow
            Return CType(Me.NewRow,EventListAndEventItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EventListAndEventItemsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EventListAndEventItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.EventListAndEventItemsRowChangedEvent) Is Nothing) Then
                RaiseEvent EventListAndEventItemsRowChanged(Me, New EventListAndEventItemsRowChangeEvent(CType(e.Row,EventListAndEventItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.EventListAndEventItemsRowChangingEvent) Is Nothing) Then
                RaiseEvent EventListAndEventItemsRowChanging(Me, New EventListAndEventItemsRowChangeEvent(CType(e.Row,EventListAndEventItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.EventListAndEventItemsRowDeletedEvent) Is Nothing) Then
                RaiseEvent EventListAndEventItemsRowDeleted(Me, New EventListAndEventItemsRowChangeEvent(CType(e.Row,EventListAndEventItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.EventListAndEventItemsRowDeletingEvent) Is Nothing) Then
                RaiseEvent EventListAndEventItemsRowDeleting(Me, New EventListAndEventItemsRowChangeEvent(CType(e.Row,EventListAndEventItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveEventListAndEventItemsRow(ByVal row As EventListAndEventItemsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEventsAndEventItems = New dsEventsAndEventItems()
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
            attribute2.FixedValue = "EventListAndEventItemsDataTable"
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
    '''Represents strongly named DataRow class.</summary>
    Partial Public Class EventListAndEventItemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableEventListAndEventItems As EventListAndEventItemsDataTable
        
    End Class
    
End Class
End Namespace
