Option Strict Off
Option Explicit On

Namespace ws_WCExternalService
Partial Public Class dsEventsAndEventItems
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EventListAndEventItemsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnEventList_EventId As Global.System.Data.DataColumn
        
        Private columnEventList_EventTime As Global.System.Data.DataColumn
        
        Private columnEventList_EndTime As Global.System.Data.DataColumn
        
        Private columnEventList_EventDate As Global.System.Data.DataColumn
        
        Private columnEventList_EventEndDate As Global.System.Data.DataColumn
        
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
        
        Private columnEventList_EntityID As Global.System.Data.DataColumn
        
        Private columnEventPrice_EventPriceID As Global.System.Data.DataColumn
        
        Private columnEventPrice_EventID As Global.System.Data.DataColumn
        
        Private columnEventPrice_DateCreated As Global.System.Data.DataColumn
        
        Private columnEventPrice_DateChanged As Global.System.Data.DataColumn
        
        Private columnEventPrice_ItemNum As Global.System.Data.DataColumn
        
        Private columnEventPrice_UnitPrice As Global.System.Data.DataColumn
        
        Private columnEventPrice_BasePrice As Global.System.Data.DataColumn
        
        Private columnEventPrice_FlatFee As Global.System.Data.DataColumn
        
        Private columnEventPrice_Descr As Global.System.Data.DataColumn
        
        Private columnEventPrice_AttendeesForItem As Global.System.Data.DataColumn
        
        Private columnEventPrice_Taxable As Global.System.Data.DataColumn
        
        Private columnEventPrice_IsPublic As Global.System.Data.DataColumn
        
        Private columnEventPrice_IsSponsorShip As Global.System.Data.DataColumn
        
        Private columnEventPrice_MaxItemsAvail As Global.System.Data.DataColumn
        
        Private columnEventPrice_InvoiceDateDue As Global.System.Data.DataColumn
        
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
        
        Private columnEventPrice_RevenueItem_TaxType As Global.System.Data.DataColumn
        
        Private columnEventPrice_RevenueItem_TaxPercent As Global.System.Data.DataColumn
        
        Private columnEventPrice_RevenueItem_TaxFlatAmount As Global.System.Data.DataColumn
        
        Private columnEventPrice_RevenueItem_Inactive As Global.System.Data.DataColumn
        
        Private columnEventPrice_RevenueItem_Pledge As Global.System.Data.DataColumn
        
        Private columnEventTypes_EventType As Global.System.Data.DataColumn
        
        Private columnEventTypes_Descr As Global.System.Data.DataColumn
        
        Private columnEventTypes_DateCreated As Global.System.Data.DataColumn
        
        Private columnEventTypes_DateChanged As Global.System.Data.DataColumn
        
        Private columnEventTypes_IsPublic As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dsEventsAndEventItems.EventListAndEventItemsDataTable = CType(MyBase.Clone,dsEventsAndEventItems.EventListAndEventItemsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dsEventsAndEventItems.EventListAndEventItemsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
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
            Me.columnEventTypes_EventType = MyBase.Columns("EventTypes_EventType")
            Me.columnEventTypes_Descr = MyBase.Columns("EventTypes_Descr")
            Me.columnEventTypes_DateCreated = MyBase.Columns("EventTypes_DateCreated")
            Me.columnEventTypes_DateChanged = MyBase.Columns("EventTypes_DateChanged")
            Me.columnEventTypes_IsPublic = MyBase.Columns("EventTypes_IsPublic")
        End Sub
        
    End Class
    
End Class
End Namespace
