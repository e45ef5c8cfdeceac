Option Strict Off
Option Explicit On

Namespace ws_WCExternalService
Partial Public Class dsEventSignUps
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class EventSignUpsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnEventSignUps_EventSignUpID As Global.System.Data.DataColumn
        
        Private columnEventSignUps_EventID As Global.System.Data.DataColumn
        
        Private columnEventSignUps_ProfileID As Global.System.Data.DataColumn
        
        Private columnEventSignUps_FName As Global.System.Data.DataColumn
        
        Private columnEventSignUps_LName As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Phone As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Ext As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Email As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Address1 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Address2 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_City As Global.System.Data.DataColumn
        
        Private columnEventSignUps_State As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Zip As Global.System.Data.DataColumn
        
        Private columnEventSignUps_ZipExt As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Comments As Global.System.Data.DataColumn
        
        Private columnEventSignUps_DateCreated As Global.System.Data.DataColumn
        
        Private columnEventSignUps_DateChanged As Global.System.Data.DataColumn
        
        Private columnEventSignUps_ReminderType As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Prefix As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Suffix As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Attendees As Global.System.Data.DataColumn
        
        Private columnEventSignUps_OrgProfileID As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Paid As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Attended As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Comp As Global.System.Data.DataColumn
        
        Private columnEventSignUps_DoNotInvoice As Global.System.Data.DataColumn
        
        Private columnEventSignUps_EventPriceID As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Amount As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Quantity As Global.System.Data.DataColumn
        
        Private columnEventSignUps_OrgInd As Global.System.Data.DataColumn
        
        Private columnEventSignUps_OrgName As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Title As Global.System.Data.DataColumn
        
        Private columnEventSignUps_CC_NameOnCard As Global.System.Data.DataColumn
        
        Private columnEventSignUps_CC_BillingAddress As Global.System.Data.DataColumn
        
        Private columnEventSignUps_CC_City As Global.System.Data.DataColumn
        
        Private columnEventSignUps_CC_State As Global.System.Data.DataColumn
        
        Private columnEventSignUps_CC_Zip As Global.System.Data.DataColumn
        
        Private columnEventSignUps_CC_CardNumber As Global.System.Data.DataColumn
        
        Private columnEventSignUps_CC_SecurityCode As Global.System.Data.DataColumn
        
        Private columnEventSignUps_CC_MonthExpire As Global.System.Data.DataColumn
        
        Private columnEventSignUps_CC_YearExpire As Global.System.Data.DataColumn
        
        Private columnEventSignUps_CC_TypeOfCard As Global.System.Data.DataColumn
        
        Private columnEventSignUps_PaymentOption As Global.System.Data.DataColumn
        
        Private columnEventSignUps_PaymentTypeID As Global.System.Data.DataColumn
        
        Private columnEventSignUps_CheckNum As Global.System.Data.DataColumn
        
        Private columnEventSignUps_RefNo As Global.System.Data.DataColumn
        
        Private columnEventSignUps_SignUpDate As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_ProfileId As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_OrgInd As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_OrgName As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_FirstName As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_LastName As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Mi As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Prefix As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Suffix As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Title As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Address1 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Address2 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_City As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_State As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Zip As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_ZipExt As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_County As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Country As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_WorkPhone As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_PhoneDefault As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_HomePhone As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_CellPhone As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Ext As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Fax As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Email As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Website As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Member As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Prospect As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Employee As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Vendor As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_ReportName As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_ASF As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_EmployeesFT As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_EmployeesPT As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_NAICSCode As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_SicCode As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Referredby As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_SalFormal As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_SalInformal As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_SalMailLabel As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Sal4 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Sal5 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Sal6 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Gender As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_SSN As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_TaxID As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_BirthDate As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_DateCreated As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_DateChanged As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_UC1 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_UC2 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_UC3 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_UC4 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_UC5 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_UC6 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_UC7 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_UC8 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_UC9 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_UC10 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_UserName As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Password As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_PreferedContact As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_Inactive As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_DateInactive As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_CustStatus As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_SoldBy As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_AssignedTo As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_BillManually As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_PreferredPaymentMethod As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_CreditRating As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_DBA As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_NoEmail As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_ImageURL As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_NoFax As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_InheritAddressFrom As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_PreferredEmailType As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_InheritPhoneFrom As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_NextContactDate As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_FD_RotateOrder As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_AssignedToUserName As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Profile_SoldByUserName As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_ReportName As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_FirstName As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_LastName As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_MI As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_Prefix As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_Suffix As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_Address1 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_Address2 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_City As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_State As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_Zip As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_ZipExt As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_County As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_Country As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_RelationTitle As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_PersonalTitle As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_WorkPhone As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_HomePhone As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_CellPhone As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_Ext As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_Fax As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_Email As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_Website As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_Member As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_Prospect As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MC_PhoneDefault As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_ProfileAddress_MailingAddress1 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_ProfileAddress_MailingAddress2 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_ProfileAddress_MailingCity As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_ProfileAddress_MailingState As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_ProfileAddress_MailingZip As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_ProfileAddress_MailingZipExt As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_ProfileAddress_BillingAddress1 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_ProfileAddress_BillingAddress2 As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_ProfileAddress_BillingCity As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_ProfileAddress_BillingState As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_ProfileAddress_BillingZip As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_ProfileAddress_BillingZipExt As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Member_MemberSince As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Member_MemberSource As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MemberActivity_LastActivityType As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_MemberActivity_LastActivityDate As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Listing_PrimaryListingCategory As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Listing_PrimaryListingSubCategory As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_Listing_PrimaryListingDescr As Global.System.Data.DataColumn
        
        Private columnEventSignUps_Profile_View_ProfileNotes_Notes As Global.System.Data.DataColumn
        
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
        
        Private columnInvoiceLineItem_LineItemID As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_InvoiceNum As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_Item As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_ItemNum As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_UnitPrice As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_Quantity As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_BasePrice As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_FlatFee As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_Descr As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_Amount As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_Taxable As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_Options As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_DateCreated As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_DateChanged As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_ChangedBy As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_SoldBy As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_ApplyDate As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_ServicePeriod_StartPeriod As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_ServicePeriod_EndPeriod As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_CommissionPercent As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_CommissionAmount As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_EventSignUpID As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_BillingID As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_PledgeID As Global.System.Data.DataColumn
        
        Private columnPaymentAmount As Global.System.Data.DataColumn
        
        Private columnLineItemAdjustmentAmount As Global.System.Data.DataColumn
        
        Private columnPaymentAdjustmentAmount As Global.System.Data.DataColumn
        
        Private columnAdjustedLineItemAmount As Global.System.Data.DataColumn
        
        Private columnAdjustedPaymentAmount As Global.System.Data.DataColumn
        
        Private columnAdjustedAmountDue As Global.System.Data.DataColumn
        
        Private columnInvoice_InvoiceNum As Global.System.Data.DataColumn
        
        Private columnInvoice_InvoiceDate As Global.System.Data.DataColumn
        
        Private columnInvoice_AmountPaid As Global.System.Data.DataColumn
        
        Private columnInvoice_ProfileID As Global.System.Data.DataColumn
        
        Private columnInvoice_BillToName As Global.System.Data.DataColumn
        
        Private columnInvoice_BillToAddress1 As Global.System.Data.DataColumn
        
        Private columnInvoice_BillToAddress2 As Global.System.Data.DataColumn
        
        Private columnInvoice_BillToCity As Global.System.Data.DataColumn
        
        Private columnInvoice_BillToState As Global.System.Data.DataColumn
        
        Private columnInvoice_BillToZip As Global.System.Data.DataColumn
        
        Private columnInvoice_BillToZipExt As Global.System.Data.DataColumn
        
        Private columnInvoice_ShipToName As Global.System.Data.DataColumn
        
        Private columnInvoice_ShipToAddress1 As Global.System.Data.DataColumn
        
        Private columnInvoice_ShipToAddress2 As Global.System.Data.DataColumn
        
        Private columnInvoice_ShipToCity As Global.System.Data.DataColumn
        
        Private columnInvoice_ShipToState As Global.System.Data.DataColumn
        
        Private columnInvoice_ShipToZip As Global.System.Data.DataColumn
        
        Private columnInvoice_ShipToZipExt As Global.System.Data.DataColumn
        
        Private columnInvoice_Attention As Global.System.Data.DataColumn
        
        Private columnInvoice_DateDue As Global.System.Data.DataColumn
        
        Private columnInvoice_Terms As Global.System.Data.DataColumn
        
        Private columnInvoice_PO As Global.System.Data.DataColumn
        
        Private columnInvoice_Rep As Global.System.Data.DataColumn
        
        Private columnInvoice_ShipVia As Global.System.Data.DataColumn
        
        Private columnInvoice_DiscountType As Global.System.Data.DataColumn
        
        Private columnInvoice_DiscountAmount As Global.System.Data.DataColumn
        
        Private columnInvoice_TaxType As Global.System.Data.DataColumn
        
        Private columnInvoice_TaxAmount As Global.System.Data.DataColumn
        
        Private columnInvoice_ShippingCost As Global.System.Data.DataColumn
        
        Private columnInvoice_TotalCost As Global.System.Data.DataColumn
        
        Private columnInvoice_ReferenceNum As Global.System.Data.DataColumn
        
        Private columnInvoice_Memo As Global.System.Data.DataColumn
        
        Private columnInvoice_CustComments As Global.System.Data.DataColumn
        
        Private columnInvoice_DateCreated As Global.System.Data.DataColumn
        
        Private columnInvoice_DateChanged As Global.System.Data.DataColumn
        
        Private columnInvoice_ChangedBy As Global.System.Data.DataColumn
        
        Private columnInvoice_Posted As Global.System.Data.DataColumn
        
        Private columnInvoice_DatePosted As Global.System.Data.DataColumn
        
        Private columnInvoice_Batch_Creation As Global.System.Data.DataColumn
        
        Private columnInvoice_Batch_Posting As Global.System.Data.DataColumn
        
        Private columnInvoice_InvoiceSent As Global.System.Data.DataColumn
        
        Private columnInvoice_DateSent As Global.System.Data.DataColumn
        
        Private columnInvoice_SentBy As Global.System.Data.DataColumn
        
        Private columnInvoice_CollectionRep As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_ItemNum As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_ItemName As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_Descr As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_UnitPrice As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_Taxable As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_BasePrice As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_FlatFee As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_GLAccountNum As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_NormalBalance As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_DuesType As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_DateCreated As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_DateChanged As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_DeferredRevenue As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_DebitAccount As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_CreditAccount As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_CashBasis As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_TaxType As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_TaxPercent As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_TaxFlatAmount As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_Inactive As Global.System.Data.DataColumn
        
        Private columnInvoiceLineItem_RevenueItems_Pledge As Global.System.Data.DataColumn
        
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
        Public Sub New()
            MyBase.New
            Me.TableName = "EventSignUps"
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_EventSignUpIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_EventSignUpID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_EventIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_EventID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_ProfileID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_FNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_FName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EventSignUps_LNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventSignUps_LName
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event EventSignUpsRowChanging As EventSignUpsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event EventSignUpsRowChanged As EventSignUpsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event EventSignUpsRowDeleting As EventSignUpsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event EventSignUpsRowDeleted As EventSignUpsRowChangeEventHandler
        
    End Class
    
End Class
End Namespace
