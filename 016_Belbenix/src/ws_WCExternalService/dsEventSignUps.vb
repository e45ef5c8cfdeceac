' Binds the column fields of a wide, flattened sign-up table to the DataColumn objects already in
' its inherited column collection, fetching each one by its string name. The names join a sign-up
' with profile view, event, invoice line item, invoice, revenue item, event price and event type
' columns. InitVars only reads MyBase.Columns and writes the fields; it creates, removes and types
' no column. It must run once the columns exist, because the name indexer returns Nothing for an
' unknown name, and the field then holds Nothing. Option Strict Off permits implicit narrowing and
' late binding, while Option Explicit On still requires declarations.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_WCExternalService
    
    Partial Public Class dsEventSignUps
        Inherits DataSet
        
        Partial Public Class EventSignUpsDataTable
            Inherits DataTable
            Implements System.Collections.IEnumerable
            
            ''' <summary>
            ''' DebuggerNonUserCode makes the debugger treat this method as non-user code, so with
            ''' Just My Code on it is stepped over. GeneratedCode names the typed DataSet designer
            ''' tool as the member's source. Friend limits callers to this assembly. The method
            ''' refreshes cached column references and does not build a schema. While the collection
            ''' is unchanged, calling it again gives each field the same lookup result.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Friend Sub InitVars()
                ' Each line runs a name lookup on the inherited DataColumnCollection and stores
                ' the result in the matching field, so later code can reach a column through a
                ' field instead of repeating the string search. The lookups go by name, not by
                ' position. Reordering these lines, or the table's columns, does not change which
                ' column each field gets.
                Me.columnEventSignUps_EventSignUpID = MyBase.Columns("EventSignUps_EventSignUpID")
                ' Names follow the pattern source prefix, underscore, source column:
                ' 'EventSignUps' + '_' + 'EventID' gives 'EventSignUps_EventID'. The event key
                ' appears again as 'EventList_EventId' and 'EventPrice_EventID', and each is a
                ' separate column with its own field.
                Me.columnEventSignUps_EventID = MyBase.Columns("EventSignUps_EventID")
                ' This is the sign-up's own ProfileID. The table holds four distinct profile key
                ' columns: this one, 'EventSignUps_Profile_View_Profile_ProfileId',
                ' 'EventList_ProfileID' and 'Invoice_ProfileID'. OrgProfileID further down is a
                ' fifth, differently named column.
                Me.columnEventSignUps_ProfileID = MyBase.Columns("EventSignUps_ProfileID")
                ' The sign-up spells its name parts FName and LName. The profile view uses
                ' FirstName and LastName, and the main contact block uses MC_FirstName and
                ' MC_LastName. Each spelling must be kept exactly as written when a line is
                ' edited.
                Me.columnEventSignUps_FName = MyBase.Columns("EventSignUps_FName")
                Me.columnEventSignUps_LName = MyBase.Columns("EventSignUps_LName")
                ' The table has three Ext columns: 'EventSignUps_Ext',
                ' 'EventSignUps_Profile_View_Profile_Ext' and 'EventSignUps_Profile_View_MC_Ext'.
                ' A typo that matches none of them makes the lookup return Nothing and raises no
                ' error.
                Me.columnEventSignUps_Phone = MyBase.Columns("EventSignUps_Phone")
                Me.columnEventSignUps_Ext = MyBase.Columns("EventSignUps_Ext")
                Me.columnEventSignUps_Email = MyBase.Columns("EventSignUps_Email")
                ' The sign-up's address lines come first. The profile, main contact, mailing,
                ' billing, invoice bill-to, invoice ship-to and event location blocks each have
                ' their own address columns, so these fields refer only to the sign-up's values.
                Me.columnEventSignUps_Address1 = MyBase.Columns("EventSignUps_Address1")
                Me.columnEventSignUps_Address2 = MyBase.Columns("EventSignUps_Address2")
                Me.columnEventSignUps_City = MyBase.Columns("EventSignUps_City")
                Me.columnEventSignUps_State = MyBase.Columns("EventSignUps_State")
                ' Zip and ZipExt are separate columns in every address group in this method, so a
                ' full postal code spans two fields.
                Me.columnEventSignUps_Zip = MyBase.Columns("EventSignUps_Zip")
                Me.columnEventSignUps_ZipExt = MyBase.Columns("EventSignUps_ZipExt")
                Me.columnEventSignUps_Comments = MyBase.Columns("EventSignUps_Comments")
                ' DateCreated occurs in nine groups: sign-up, profile view, event list, invoice
                ' line item, invoice, line item revenue item, event price, price revenue item and
                ' event type. Only the prefix tells them apart, so an edited prefix sends the
                ' lookup to a different name.
                Me.columnEventSignUps_DateCreated = MyBase.Columns("EventSignUps_DateCreated")
                Me.columnEventSignUps_DateChanged = MyBase.Columns("EventSignUps_DateChanged")
                ' Each lookup stands alone. An unknown name affects only its own field, and the
                ' remaining assignments still run, because the string indexer returns Nothing and
                ' does not throw.
                Me.columnEventSignUps_ReminderType = MyBase.Columns("EventSignUps_ReminderType")
                Me.columnEventSignUps_Prefix = MyBase.Columns("EventSignUps_Prefix")
                Me.columnEventSignUps_Suffix = MyBase.Columns("EventSignUps_Suffix")
                ' Attendees, Quantity and Amount are separate sign-up columns.
                ' EventPrice_AttendeesForItem, InvoiceLineItem_Quantity and InvoiceLineItem_Amount
                ' come from other groups and are fetched on their own lines.
                Me.columnEventSignUps_Attendees = MyBase.Columns("EventSignUps_Attendees")
                Me.columnEventSignUps_OrgProfileID = MyBase.Columns("EventSignUps_OrgProfileID")
                ' Paid, Attended, Comp and DoNotInvoice are consecutive sign-up columns. Their
                ' data types are set where the columns are created, not here, because this method
                ' only fetches references.
                Me.columnEventSignUps_Paid = MyBase.Columns("EventSignUps_Paid")
                Me.columnEventSignUps_Attended = MyBase.Columns("EventSignUps_Attended")
                Me.columnEventSignUps_Comp = MyBase.Columns("EventSignUps_Comp")
                Me.columnEventSignUps_DoNotInvoice = MyBase.Columns("EventSignUps_DoNotInvoice")
                ' This is the sign-up's price key. EventPrice_EventPriceID below is the price
                ' block's own key column, so a row carries both values side by side in two fields.
                Me.columnEventSignUps_EventPriceID = MyBase.Columns("EventSignUps_EventPriceID")
                Me.columnEventSignUps_Amount = MyBase.Columns("EventSignUps_Amount")
                Me.columnEventSignUps_Quantity = MyBase.Columns("EventSignUps_Quantity")
                ' OrgInd and OrgName recur in the profile view as Profile_View_Profile_OrgInd and
                ' Profile_View_Profile_OrgName. The sign-up versions here are distinct columns.
                Me.columnEventSignUps_OrgInd = MyBase.Columns("EventSignUps_OrgInd")
                Me.columnEventSignUps_OrgName = MyBase.Columns("EventSignUps_OrgName")
                Me.columnEventSignUps_Title = MyBase.Columns("EventSignUps_Title")
                ' The CC_ columns, from NameOnCard through TypeOfCard, hold card details entered
                ' with the sign-up. They are fetched like every other column, and this method
                ' never reads or changes their values.
                Me.columnEventSignUps_CC_NameOnCard = MyBase.Columns("EventSignUps_CC_NameOnCard")
                Me.columnEventSignUps_CC_BillingAddress = MyBase.Columns("EventSignUps_CC_BillingAddress")
                Me.columnEventSignUps_CC_City = MyBase.Columns("EventSignUps_CC_City")
                Me.columnEventSignUps_CC_State = MyBase.Columns("EventSignUps_CC_State")
                Me.columnEventSignUps_CC_Zip = MyBase.Columns("EventSignUps_CC_Zip")
                Me.columnEventSignUps_CC_CardNumber = MyBase.Columns("EventSignUps_CC_CardNumber")
                Me.columnEventSignUps_CC_SecurityCode = MyBase.Columns("EventSignUps_CC_SecurityCode")
                ' The expiry date is split into MonthExpire and YearExpire, two separate columns,
                ' so any code that combines them must read both fields.
                Me.columnEventSignUps_CC_MonthExpire = MyBase.Columns("EventSignUps_CC_MonthExpire")
                Me.columnEventSignUps_CC_YearExpire = MyBase.Columns("EventSignUps_CC_YearExpire")
                Me.columnEventSignUps_CC_TypeOfCard = MyBase.Columns("EventSignUps_CC_TypeOfCard")
                ' PaymentOption, PaymentTypeID, CheckNum and RefNo describe how the sign-up is
                ' paid. They are separate from the Invoice_ and payment amount columns further
                ' down.
                Me.columnEventSignUps_PaymentOption = MyBase.Columns("EventSignUps_PaymentOption")
                Me.columnEventSignUps_PaymentTypeID = MyBase.Columns("EventSignUps_PaymentTypeID")
                Me.columnEventSignUps_CheckNum = MyBase.Columns("EventSignUps_CheckNum")
                Me.columnEventSignUps_RefNo = MyBase.Columns("EventSignUps_RefNo")
                ' SignUpDate is separate from EventSignUps_DateCreated and
                ' EventSignUps_DateChanged, which gives the sign-up three date fields.
                Me.columnEventSignUps_SignUpDate = MyBase.Columns("EventSignUps_SignUpDate")
                ' From here through the ProfileNotes line, every name starts with
                ' 'EventSignUps_Profile_View_' followed by a sub-group: Profile_, MC_,
                ' ProfileAddress_, Member_, MemberActivity_, Listing_ or ProfileNotes_. The whole
                ' prefix is part of the lookup string, so none of it can be dropped.
                Me.columnEventSignUps_Profile_View_Profile_ProfileId = MyBase.Columns("EventSignUps_Profile_View_Profile_ProfileId")
                Me.columnEventSignUps_Profile_View_Profile_OrgInd = MyBase.Columns("EventSignUps_Profile_View_Profile_OrgInd")
                Me.columnEventSignUps_Profile_View_Profile_OrgName = MyBase.Columns("EventSignUps_Profile_View_Profile_OrgName")
                ' Profile_FirstName, LastName and Mi are the profile's own name parts. The main
                ' contact block spells its middle initial MC_MI, which is a different name from
                ' Profile_Mi.
                Me.columnEventSignUps_Profile_View_Profile_FirstName = MyBase.Columns("EventSignUps_Profile_View_Profile_FirstName")
                Me.columnEventSignUps_Profile_View_Profile_LastName = MyBase.Columns("EventSignUps_Profile_View_Profile_LastName")
                Me.columnEventSignUps_Profile_View_Profile_Mi = MyBase.Columns("EventSignUps_Profile_View_Profile_Mi")
                Me.columnEventSignUps_Profile_View_Profile_Prefix = MyBase.Columns("EventSignUps_Profile_View_Profile_Prefix")
                Me.columnEventSignUps_Profile_View_Profile_Suffix = MyBase.Columns("EventSignUps_Profile_View_Profile_Suffix")
                Me.columnEventSignUps_Profile_View_Profile_Title = MyBase.Columns("EventSignUps_Profile_View_Profile_Title")
                Me.columnEventSignUps_Profile_View_Profile_Address1 = MyBase.Columns("EventSignUps_Profile_View_Profile_Address1")
                Me.columnEventSignUps_Profile_View_Profile_Address2 = MyBase.Columns("EventSignUps_Profile_View_Profile_Address2")
                Me.columnEventSignUps_Profile_View_Profile_City = MyBase.Columns("EventSignUps_Profile_View_Profile_City")
                Me.columnEventSignUps_Profile_View_Profile_State = MyBase.Columns("EventSignUps_Profile_View_Profile_State")
                Me.columnEventSignUps_Profile_View_Profile_Zip = MyBase.Columns("EventSignUps_Profile_View_Profile_Zip")
                Me.columnEventSignUps_Profile_View_Profile_ZipExt = MyBase.Columns("EventSignUps_Profile_View_Profile_ZipExt")
                Me.columnEventSignUps_Profile_View_Profile_County = MyBase.Columns("EventSignUps_Profile_View_Profile_County")
                Me.columnEventSignUps_Profile_View_Profile_Country = MyBase.Columns("EventSignUps_Profile_View_Profile_Country")
                ' The profile has WorkPhone, PhoneDefault, HomePhone, CellPhone and Fax. The main
                ' contact block repeats these with the MC_ prefix, and each one is a separate
                ' field.
                Me.columnEventSignUps_Profile_View_Profile_WorkPhone = MyBase.Columns("EventSignUps_Profile_View_Profile_WorkPhone")
                Me.columnEventSignUps_Profile_View_Profile_PhoneDefault = MyBase.Columns("EventSignUps_Profile_View_Profile_PhoneDefault")
                Me.columnEventSignUps_Profile_View_Profile_HomePhone = MyBase.Columns("EventSignUps_Profile_View_Profile_HomePhone")
                Me.columnEventSignUps_Profile_View_Profile_CellPhone = MyBase.Columns("EventSignUps_Profile_View_Profile_CellPhone")
                Me.columnEventSignUps_Profile_View_Profile_Ext = MyBase.Columns("EventSignUps_Profile_View_Profile_Ext")
                Me.columnEventSignUps_Profile_View_Profile_Fax = MyBase.Columns("EventSignUps_Profile_View_Profile_Fax")
                Me.columnEventSignUps_Profile_View_Profile_Email = MyBase.Columns("EventSignUps_Profile_View_Profile_Email")
                Me.columnEventSignUps_Profile_View_Profile_Website = MyBase.Columns("EventSignUps_Profile_View_Profile_Website")
                ' Member, Prospect, Employee and Vendor are four separate profile columns, each
                ' with its own field, rather than one shared category column.
                Me.columnEventSignUps_Profile_View_Profile_Member = MyBase.Columns("EventSignUps_Profile_View_Profile_Member")
                Me.columnEventSignUps_Profile_View_Profile_Prospect = MyBase.Columns("EventSignUps_Profile_View_Profile_Prospect")
                Me.columnEventSignUps_Profile_View_Profile_Employee = MyBase.Columns("EventSignUps_Profile_View_Profile_Employee")
                Me.columnEventSignUps_Profile_View_Profile_Vendor = MyBase.Columns("EventSignUps_Profile_View_Profile_Vendor")
                Me.columnEventSignUps_Profile_View_Profile_ReportName = MyBase.Columns("EventSignUps_Profile_View_Profile_ReportName")
                Me.columnEventSignUps_Profile_View_Profile_ASF = MyBase.Columns("EventSignUps_Profile_View_Profile_ASF")
                Me.columnEventSignUps_Profile_View_Profile_EmployeesFT = MyBase.Columns("EventSignUps_Profile_View_Profile_EmployeesFT")
                Me.columnEventSignUps_Profile_View_Profile_EmployeesPT = MyBase.Columns("EventSignUps_Profile_View_Profile_EmployeesPT")
                Me.columnEventSignUps_Profile_View_Profile_NAICSCode = MyBase.Columns("EventSignUps_Profile_View_Profile_NAICSCode")
                Me.columnEventSignUps_Profile_View_Profile_SicCode = MyBase.Columns("EventSignUps_Profile_View_Profile_SicCode")
                Me.columnEventSignUps_Profile_View_Profile_Referredby = MyBase.Columns("EventSignUps_Profile_View_Profile_Referredby")
                ' The salutation columns are SalFormal, SalInformal and SalMailLabel, then Sal4
                ' through Sal6. The numbered ones are looked up by their literal names.
                Me.columnEventSignUps_Profile_View_Profile_SalFormal = MyBase.Columns("EventSignUps_Profile_View_Profile_SalFormal")
                Me.columnEventSignUps_Profile_View_Profile_SalInformal = MyBase.Columns("EventSignUps_Profile_View_Profile_SalInformal")
                Me.columnEventSignUps_Profile_View_Profile_SalMailLabel = MyBase.Columns("EventSignUps_Profile_View_Profile_SalMailLabel")
                Me.columnEventSignUps_Profile_View_Profile_Sal4 = MyBase.Columns("EventSignUps_Profile_View_Profile_Sal4")
                Me.columnEventSignUps_Profile_View_Profile_Sal5 = MyBase.Columns("EventSignUps_Profile_View_Profile_Sal5")
                Me.columnEventSignUps_Profile_View_Profile_Sal6 = MyBase.Columns("EventSignUps_Profile_View_Profile_Sal6")
                Me.columnEventSignUps_Profile_View_Profile_Gender = MyBase.Columns("EventSignUps_Profile_View_Profile_Gender")
                Me.columnEventSignUps_Profile_View_Profile_SSN = MyBase.Columns("EventSignUps_Profile_View_Profile_SSN")
                Me.columnEventSignUps_Profile_View_Profile_TaxID = MyBase.Columns("EventSignUps_Profile_View_Profile_TaxID")
                Me.columnEventSignUps_Profile_View_Profile_BirthDate = MyBase.Columns("EventSignUps_Profile_View_Profile_BirthDate")
                Me.columnEventSignUps_Profile_View_Profile_DateCreated = MyBase.Columns("EventSignUps_Profile_View_Profile_DateCreated")
                Me.columnEventSignUps_Profile_View_Profile_DateChanged = MyBase.Columns("EventSignUps_Profile_View_Profile_DateChanged")
                ' UC1 through UC10 are ten numbered profile columns. An eleventh would need a new
                ' field and a new line here, because this method only assigns the fields it names
                ' explicitly.
                Me.columnEventSignUps_Profile_View_Profile_UC1 = MyBase.Columns("EventSignUps_Profile_View_Profile_UC1")
                Me.columnEventSignUps_Profile_View_Profile_UC2 = MyBase.Columns("EventSignUps_Profile_View_Profile_UC2")
                Me.columnEventSignUps_Profile_View_Profile_UC3 = MyBase.Columns("EventSignUps_Profile_View_Profile_UC3")
                Me.columnEventSignUps_Profile_View_Profile_UC4 = MyBase.Columns("EventSignUps_Profile_View_Profile_UC4")
                Me.columnEventSignUps_Profile_View_Profile_UC5 = MyBase.Columns("EventSignUps_Profile_View_Profile_UC5")
                Me.columnEventSignUps_Profile_View_Profile_UC6 = MyBase.Columns("EventSignUps_Profile_View_Profile_UC6")
                Me.columnEventSignUps_Profile_View_Profile_UC7 = MyBase.Columns("EventSignUps_Profile_View_Profile_UC7")
                Me.columnEventSignUps_Profile_View_Profile_UC8 = MyBase.Columns("EventSignUps_Profile_View_Profile_UC8")
                Me.columnEventSignUps_Profile_View_Profile_UC9 = MyBase.Columns("EventSignUps_Profile_View_Profile_UC9")
                Me.columnEventSignUps_Profile_View_Profile_UC10 = MyBase.Columns("EventSignUps_Profile_View_Profile_UC10")
                ' UserName and Password come from the profile view. This method fetches only their
                ' DataColumn objects and touches no row values.
                Me.columnEventSignUps_Profile_View_Profile_UserName = MyBase.Columns("EventSignUps_Profile_View_Profile_UserName")
                Me.columnEventSignUps_Profile_View_Profile_Password = MyBase.Columns("EventSignUps_Profile_View_Profile_Password")
                Me.columnEventSignUps_Profile_View_Profile_PreferedContact = MyBase.Columns("EventSignUps_Profile_View_Profile_PreferedContact")
                ' Inactive and DateInactive form a flag and date pair. CustStatus, SoldBy and
                ' AssignedTo follow, and the UserName forms of SoldBy and AssignedTo appear later
                ' in the Profile_ sub-group.
                Me.columnEventSignUps_Profile_View_Profile_Inactive = MyBase.Columns("EventSignUps_Profile_View_Profile_Inactive")
                Me.columnEventSignUps_Profile_View_Profile_DateInactive = MyBase.Columns("EventSignUps_Profile_View_Profile_DateInactive")
                Me.columnEventSignUps_Profile_View_Profile_CustStatus = MyBase.Columns("EventSignUps_Profile_View_Profile_CustStatus")
                Me.columnEventSignUps_Profile_View_Profile_SoldBy = MyBase.Columns("EventSignUps_Profile_View_Profile_SoldBy")
                Me.columnEventSignUps_Profile_View_Profile_AssignedTo = MyBase.Columns("EventSignUps_Profile_View_Profile_AssignedTo")
                Me.columnEventSignUps_Profile_View_Profile_BillManually = MyBase.Columns("EventSignUps_Profile_View_Profile_BillManually")
                ' PreferredPaymentMethod is spelled with a double r, while PreferedContact above
                ' uses a single r. Each lookup string must keep its own spelling, or its field
                ' receives Nothing.
                Me.columnEventSignUps_Profile_View_Profile_PreferredPaymentMethod = MyBase.Columns("EventSignUps_Profile_View_Profile_PreferredPaymentMethod")
                Me.columnEventSignUps_Profile_View_Profile_CreditRating = MyBase.Columns("EventSignUps_Profile_View_Profile_CreditRating")
                Me.columnEventSignUps_Profile_View_Profile_DBA = MyBase.Columns("EventSignUps_Profile_View_Profile_DBA")
                Me.columnEventSignUps_Profile_View_Profile_NoEmail = MyBase.Columns("EventSignUps_Profile_View_Profile_NoEmail")
                Me.columnEventSignUps_Profile_View_Profile_ImageURL = MyBase.Columns("EventSignUps_Profile_View_Profile_ImageURL")
                Me.columnEventSignUps_Profile_View_Profile_NoFax = MyBase.Columns("EventSignUps_Profile_View_Profile_NoFax")
                ' InheritAddressFrom and InheritPhoneFrom are separate profile columns, with
                ' PreferredEmailType listed between them. Their order here has no effect on the
                ' result.
                Me.columnEventSignUps_Profile_View_Profile_InheritAddressFrom = MyBase.Columns("EventSignUps_Profile_View_Profile_InheritAddressFrom")
                Me.columnEventSignUps_Profile_View_Profile_PreferredEmailType = MyBase.Columns("EventSignUps_Profile_View_Profile_PreferredEmailType")
                Me.columnEventSignUps_Profile_View_Profile_InheritPhoneFrom = MyBase.Columns("EventSignUps_Profile_View_Profile_InheritPhoneFrom")
                Me.columnEventSignUps_Profile_View_Profile_NextContactDate = MyBase.Columns("EventSignUps_Profile_View_Profile_NextContactDate")
                Me.columnEventSignUps_Profile_View_Profile_FD_RotateOrder = MyBase.Columns("EventSignUps_Profile_View_Profile_FD_RotateOrder")
                ' AssignedToUserName and SoldByUserName sit beside the AssignedTo and SoldBy
                ' columns listed earlier, which gives two fields for each of those roles.
                Me.columnEventSignUps_Profile_View_Profile_AssignedToUserName = MyBase.Columns("EventSignUps_Profile_View_Profile_AssignedToUserName")
                Me.columnEventSignUps_Profile_View_Profile_SoldByUserName = MyBase.Columns("EventSignUps_Profile_View_Profile_SoldByUserName")
                ' The MC_ sub-group covers the profile's main contact: name parts, address,
                ' titles, phones, email, website, and the Member and Prospect flags. It has no
                ' Employee or Vendor names, so copying those lines from the Profile_ block would
                ' produce lookups that return Nothing.
                Me.columnEventSignUps_Profile_View_MC_ReportName = MyBase.Columns("EventSignUps_Profile_View_MC_ReportName")
                Me.columnEventSignUps_Profile_View_MC_FirstName = MyBase.Columns("EventSignUps_Profile_View_MC_FirstName")
                Me.columnEventSignUps_Profile_View_MC_LastName = MyBase.Columns("EventSignUps_Profile_View_MC_LastName")
                Me.columnEventSignUps_Profile_View_MC_MI = MyBase.Columns("EventSignUps_Profile_View_MC_MI")
                Me.columnEventSignUps_Profile_View_MC_Prefix = MyBase.Columns("EventSignUps_Profile_View_MC_Prefix")
                Me.columnEventSignUps_Profile_View_MC_Suffix = MyBase.Columns("EventSignUps_Profile_View_MC_Suffix")
                Me.columnEventSignUps_Profile_View_MC_Address1 = MyBase.Columns("EventSignUps_Profile_View_MC_Address1")
                Me.columnEventSignUps_Profile_View_MC_Address2 = MyBase.Columns("EventSignUps_Profile_View_MC_Address2")
                Me.columnEventSignUps_Profile_View_MC_City = MyBase.Columns("EventSignUps_Profile_View_MC_City")
                Me.columnEventSignUps_Profile_View_MC_State = MyBase.Columns("EventSignUps_Profile_View_MC_State")
                Me.columnEventSignUps_Profile_View_MC_Zip = MyBase.Columns("EventSignUps_Profile_View_MC_Zip")
                Me.columnEventSignUps_Profile_View_MC_ZipExt = MyBase.Columns("EventSignUps_Profile_View_MC_ZipExt")
                Me.columnEventSignUps_Profile_View_MC_County = MyBase.Columns("EventSignUps_Profile_View_MC_County")
                Me.columnEventSignUps_Profile_View_MC_Country = MyBase.Columns("EventSignUps_Profile_View_MC_Country")
                ' RelationTitle and PersonalTitle are two main contact title columns. They are
                ' distinct from Profile_Title and EventSignUps_Title.
                Me.columnEventSignUps_Profile_View_MC_RelationTitle = MyBase.Columns("EventSignUps_Profile_View_MC_RelationTitle")
                Me.columnEventSignUps_Profile_View_MC_PersonalTitle = MyBase.Columns("EventSignUps_Profile_View_MC_PersonalTitle")
                Me.columnEventSignUps_Profile_View_MC_WorkPhone = MyBase.Columns("EventSignUps_Profile_View_MC_WorkPhone")
                Me.columnEventSignUps_Profile_View_MC_HomePhone = MyBase.Columns("EventSignUps_Profile_View_MC_HomePhone")
                Me.columnEventSignUps_Profile_View_MC_CellPhone = MyBase.Columns("EventSignUps_Profile_View_MC_CellPhone")
                Me.columnEventSignUps_Profile_View_MC_Ext = MyBase.Columns("EventSignUps_Profile_View_MC_Ext")
                Me.columnEventSignUps_Profile_View_MC_Fax = MyBase.Columns("EventSignUps_Profile_View_MC_Fax")
                Me.columnEventSignUps_Profile_View_MC_Email = MyBase.Columns("EventSignUps_Profile_View_MC_Email")
                Me.columnEventSignUps_Profile_View_MC_Website = MyBase.Columns("EventSignUps_Profile_View_MC_Website")
                Me.columnEventSignUps_Profile_View_MC_Member = MyBase.Columns("EventSignUps_Profile_View_MC_Member")
                Me.columnEventSignUps_Profile_View_MC_Prospect = MyBase.Columns("EventSignUps_Profile_View_MC_Prospect")
                Me.columnEventSignUps_Profile_View_MC_PhoneDefault = MyBase.Columns("EventSignUps_Profile_View_MC_PhoneDefault")
                ' The ProfileAddress_ columns give a mailing set and then a billing set, six
                ' columns each: Address1, Address2, City, State, Zip and ZipExt. A column added to
                ' one set has no partner in the other unless a line is added for it as well.
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress1 = MyBase.Columns("EventSignUps_Profile_View_ProfileAddress_MailingAddress1")
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress2 = MyBase.Columns("EventSignUps_Profile_View_ProfileAddress_MailingAddress2")
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingCity = MyBase.Columns("EventSignUps_Profile_View_ProfileAddress_MailingCity")
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingState = MyBase.Columns("EventSignUps_Profile_View_ProfileAddress_MailingState")
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZip = MyBase.Columns("EventSignUps_Profile_View_ProfileAddress_MailingZip")
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZipExt = MyBase.Columns("EventSignUps_Profile_View_ProfileAddress_MailingZipExt")
                ' The billing set starts here. The Invoice_BillTo columns further down come from
                ' the invoice, so the profile's billing address and an invoice's bill-to address
                ' live in separate fields.
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress1 = MyBase.Columns("EventSignUps_Profile_View_ProfileAddress_BillingAddress1")
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress2 = MyBase.Columns("EventSignUps_Profile_View_ProfileAddress_BillingAddress2")
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingCity = MyBase.Columns("EventSignUps_Profile_View_ProfileAddress_BillingCity")
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingState = MyBase.Columns("EventSignUps_Profile_View_ProfileAddress_BillingState")
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZip = MyBase.Columns("EventSignUps_Profile_View_ProfileAddress_BillingZip")
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZipExt = MyBase.Columns("EventSignUps_Profile_View_ProfileAddress_BillingZipExt")
                ' The Member_ columns give the membership start and source. The MemberActivity_
                ' columns that follow give the type and date of the last activity.
                Me.columnEventSignUps_Profile_View_Member_MemberSince = MyBase.Columns("EventSignUps_Profile_View_Member_MemberSince")
                Me.columnEventSignUps_Profile_View_Member_MemberSource = MyBase.Columns("EventSignUps_Profile_View_Member_MemberSource")
                Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityType = MyBase.Columns("EventSignUps_Profile_View_MemberActivity_LastActivityType")
                Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityDate = MyBase.Columns("EventSignUps_Profile_View_MemberActivity_LastActivityDate")
                ' The Listing_ columns hold the primary listing's category, subcategory and
                ' description. ProfileNotes_Notes, the last profile view column, follows them.
                Me.columnEventSignUps_Profile_View_Listing_PrimaryListingCategory = MyBase.Columns("EventSignUps_Profile_View_Listing_PrimaryListingCategory")
                Me.columnEventSignUps_Profile_View_Listing_PrimaryListingSubCategory = MyBase.Columns("EventSignUps_Profile_View_Listing_PrimaryListingSubCategory")
                Me.columnEventSignUps_Profile_View_Listing_PrimaryListingDescr = MyBase.Columns("EventSignUps_Profile_View_Listing_PrimaryListingDescr")
                Me.columnEventSignUps_Profile_View_ProfileNotes_Notes = MyBase.Columns("EventSignUps_Profile_View_ProfileNotes_Notes")
                ' From here through EntityID, the columns come from the event, with the prefix
                ' 'EventList_'. EventId ends in a lower-case d here, unlike EventSignUps_EventID,
                ' and each string keeps its column's exact name.
                Me.columnEventList_EventId = MyBase.Columns("EventList_EventId")
                ' EventTime, EndTime, EventDate and EventEndDate are four separate columns, so
                ' each start or end point is split across a date field and a time field.
                Me.columnEventList_EventTime = MyBase.Columns("EventList_EventTime")
                Me.columnEventList_EndTime = MyBase.Columns("EventList_EndTime")
                Me.columnEventList_EventDate = MyBase.Columns("EventList_EventDate")
                Me.columnEventList_EventEndDate = MyBase.Columns("EventList_EventEndDate")
                ' EventList_EventType and EventTypes_EventType at the end of this method are
                ' different columns. The first belongs to the event and the second to the event
                ' type group.
                Me.columnEventList_EventType = MyBase.Columns("EventList_EventType")
                Me.columnEventList_Descr = MyBase.Columns("EventList_Descr")
                Me.columnEventList_DateCreated = MyBase.Columns("EventList_DateCreated")
                Me.columnEventList_DateChanged = MyBase.Columns("EventList_DateChanged")
                Me.columnEventList_Location = MyBase.Columns("EventList_Location")
                Me.columnEventList_Phone = MyBase.Columns("EventList_Phone")
                Me.columnEventList_Email = MyBase.Columns("EventList_Email")
                Me.columnEventList_RelatedWebsite = MyBase.Columns("EventList_RelatedWebsite")
                Me.columnEventList_EventName = MyBase.Columns("EventList_EventName")
                ' MaxAttendees belongs to the event. The sign-up's Attendees column and the
                ' price's AttendeesForItem column are fetched separately.
                Me.columnEventList_MaxAttendees = MyBase.Columns("EventList_MaxAttendees")
                Me.columnEventList_Address1 = MyBase.Columns("EventList_Address1")
                Me.columnEventList_Address2 = MyBase.Columns("EventList_Address2")
                Me.columnEventList_City = MyBase.Columns("EventList_City")
                Me.columnEventList_State = MyBase.Columns("EventList_State")
                Me.columnEventList_Zip = MyBase.Columns("EventList_Zip")
                Me.columnEventList_ZipExt = MyBase.Columns("EventList_ZipExt")
                Me.columnEventList_OrgEvent = MyBase.Columns("EventList_OrgEvent")
                ' IsPublic occurs in three groups: EventList_IsPublic, EventPrice_IsPublic and
                ' EventTypes_IsPublic. Each has its own field.
                Me.columnEventList_IsPublic = MyBase.Columns("EventList_IsPublic")
                Me.columnEventList_MembersOnly = MyBase.Columns("EventList_MembersOnly")
                Me.columnEventList_Internal = MyBase.Columns("EventList_Internal")
                Me.columnEventList_ProfileID = MyBase.Columns("EventList_ProfileID")
                Me.columnEventList_Closed = MyBase.Columns("EventList_Closed")
                Me.columnEventList_AssignedTo = MyBase.Columns("EventList_AssignedTo")
                ' DisableRegistration, SendQuestionsToEmail and SpecialRegistrationURL are event
                ' registration settings. They are fetched by name here and not interpreted.
                Me.columnEventList_DisableRegistration = MyBase.Columns("EventList_DisableRegistration")
                Me.columnEventList_SendQuestionsToEmail = MyBase.Columns("EventList_SendQuestionsToEmail")
                Me.columnEventList_SpecialRegistrationURL = MyBase.Columns("EventList_SpecialRegistrationURL")
                Me.columnEventList_ProjectID = MyBase.Columns("EventList_ProjectID")
                Me.columnEventList_FreeEvent = MyBase.Columns("EventList_FreeEvent")
                ' The six Accept columns each stand for one way to pay: Amex, MasterCard, Visa,
                ' Discover, bill at sign-up and pay at the door.
                Me.columnEventList_AcceptAmex = MyBase.Columns("EventList_AcceptAmex")
                Me.columnEventList_AcceptMasterCard = MyBase.Columns("EventList_AcceptMasterCard")
                Me.columnEventList_AcceptVisa = MyBase.Columns("EventList_AcceptVisa")
                Me.columnEventList_AcceptDiscover = MyBase.Columns("EventList_AcceptDiscover")
                Me.columnEventList_AcceptBillSignUp = MyBase.Columns("EventList_AcceptBillSignUp")
                Me.columnEventList_AcceptPayAtDoor = MyBase.Columns("EventList_AcceptPayAtDoor")
                Me.columnEventList_MapLink = MyBase.Columns("EventList_MapLink")
                Me.columnEventList_WeatherLink = MyBase.Columns("EventList_WeatherLink")
                Me.columnEventList_EntityID = MyBase.Columns("EventList_EntityID")
                ' The InvoiceLineItem_ columns come from a single invoice line item. LineItemID is
                ' its key, and EventSignUpID, BillingID and PledgeID are its references. Of these,
                ' only EventSignUpID shares a suffix with the sign-up's own key column.
                Me.columnInvoiceLineItem_LineItemID = MyBase.Columns("InvoiceLineItem_LineItemID")
                ' Two columns end in '_InvoiceNum'. 'InvoiceLineItem' + '_InvoiceNum' is the line
                ' item's copy, and 'Invoice' + '_InvoiceNum' is the invoice's own, so they are two
                ' fields despite the shared suffix.
                Me.columnInvoiceLineItem_InvoiceNum = MyBase.Columns("InvoiceLineItem_InvoiceNum")
                Me.columnInvoiceLineItem_Item = MyBase.Columns("InvoiceLineItem_Item")
                Me.columnInvoiceLineItem_ItemNum = MyBase.Columns("InvoiceLineItem_ItemNum")
                ' UnitPrice, BasePrice and FlatFee recur in four groups: the line item, its
                ' revenue item, the event price and the price's revenue item. That makes twelve
                ' lookups with these three suffixes, told apart only by prefix.
                Me.columnInvoiceLineItem_UnitPrice = MyBase.Columns("InvoiceLineItem_UnitPrice")
                Me.columnInvoiceLineItem_Quantity = MyBase.Columns("InvoiceLineItem_Quantity")
                Me.columnInvoiceLineItem_BasePrice = MyBase.Columns("InvoiceLineItem_BasePrice")
                Me.columnInvoiceLineItem_FlatFee = MyBase.Columns("InvoiceLineItem_FlatFee")
                Me.columnInvoiceLineItem_Descr = MyBase.Columns("InvoiceLineItem_Descr")
                Me.columnInvoiceLineItem_Amount = MyBase.Columns("InvoiceLineItem_Amount")
                ' Taxable occurs in those same four groups. Tax also appears as Invoice_TaxType
                ' and Invoice_TaxAmount, and as TaxType, TaxPercent and TaxFlatAmount in each
                ' revenue item group.
                Me.columnInvoiceLineItem_Taxable = MyBase.Columns("InvoiceLineItem_Taxable")
                Me.columnInvoiceLineItem_Options = MyBase.Columns("InvoiceLineItem_Options")
                Me.columnInvoiceLineItem_DateCreated = MyBase.Columns("InvoiceLineItem_DateCreated")
                Me.columnInvoiceLineItem_DateChanged = MyBase.Columns("InvoiceLineItem_DateChanged")
                Me.columnInvoiceLineItem_ChangedBy = MyBase.Columns("InvoiceLineItem_ChangedBy")
                Me.columnInvoiceLineItem_SoldBy = MyBase.Columns("InvoiceLineItem_SoldBy")
                Me.columnInvoiceLineItem_ApplyDate = MyBase.Columns("InvoiceLineItem_ApplyDate")
                ' The service period is two columns, StartPeriod and EndPeriod, and both carry an
                ' extra 'ServicePeriod_' segment in their names.
                Me.columnInvoiceLineItem_ServicePeriod_StartPeriod = MyBase.Columns("InvoiceLineItem_ServicePeriod_StartPeriod")
                Me.columnInvoiceLineItem_ServicePeriod_EndPeriod = MyBase.Columns("InvoiceLineItem_ServicePeriod_EndPeriod")
                ' CommissionPercent and CommissionAmount are separate columns, and nothing in this
                ' method links one to the other.
                Me.columnInvoiceLineItem_CommissionPercent = MyBase.Columns("InvoiceLineItem_CommissionPercent")
                Me.columnInvoiceLineItem_CommissionAmount = MyBase.Columns("InvoiceLineItem_CommissionAmount")
                Me.columnInvoiceLineItem_EventSignUpID = MyBase.Columns("InvoiceLineItem_EventSignUpID")
                Me.columnInvoiceLineItem_BillingID = MyBase.Columns("InvoiceLineItem_BillingID")
                Me.columnInvoiceLineItem_PledgeID = MyBase.Columns("InvoiceLineItem_PledgeID")
                ' These six names have no source prefix: PaymentAmount, LineItemAdjustmentAmount,
                ' PaymentAdjustmentAmount, AdjustedLineItemAmount, AdjustedPaymentAmount and
                ' AdjustedAmountDue. The lookups use the bare names, so if a column were renamed
                ' with a prefix, its line would stop finding it.
                Me.columnPaymentAmount = MyBase.Columns("PaymentAmount")
                Me.columnLineItemAdjustmentAmount = MyBase.Columns("LineItemAdjustmentAmount")
                Me.columnPaymentAdjustmentAmount = MyBase.Columns("PaymentAdjustmentAmount")
                Me.columnAdjustedLineItemAmount = MyBase.Columns("AdjustedLineItemAmount")
                Me.columnAdjustedPaymentAmount = MyBase.Columns("AdjustedPaymentAmount")
                Me.columnAdjustedAmountDue = MyBase.Columns("AdjustedAmountDue")
                ' The Invoice_ columns come from the invoice header: number, dates, bill-to and
                ' ship-to addresses, terms, discount, tax, shipping, totals, posting, batches and
                ' sending.
                Me.columnInvoice_InvoiceNum = MyBase.Columns("Invoice_InvoiceNum")
                Me.columnInvoice_InvoiceDate = MyBase.Columns("Invoice_InvoiceDate")
                Me.columnInvoice_AmountPaid = MyBase.Columns("Invoice_AmountPaid")
                Me.columnInvoice_ProfileID = MyBase.Columns("Invoice_ProfileID")
                ' Bill-to and ship-to each have Name, Address1, Address2, City, State, Zip and
                ' ZipExt, which is seven columns per side.
                Me.columnInvoice_BillToName = MyBase.Columns("Invoice_BillToName")
                Me.columnInvoice_BillToAddress1 = MyBase.Columns("Invoice_BillToAddress1")
                Me.columnInvoice_BillToAddress2 = MyBase.Columns("Invoice_BillToAddress2")
                Me.columnInvoice_BillToCity = MyBase.Columns("Invoice_BillToCity")
                Me.columnInvoice_BillToState = MyBase.Columns("Invoice_BillToState")
                Me.columnInvoice_BillToZip = MyBase.Columns("Invoice_BillToZip")
                Me.columnInvoice_BillToZipExt = MyBase.Columns("Invoice_BillToZipExt")
                Me.columnInvoice_ShipToName = MyBase.Columns("Invoice_ShipToName")
                Me.columnInvoice_ShipToAddress1 = MyBase.Columns("Invoice_ShipToAddress1")
                Me.columnInvoice_ShipToAddress2 = MyBase.Columns("Invoice_ShipToAddress2")
                Me.columnInvoice_ShipToCity = MyBase.Columns("Invoice_ShipToCity")
                Me.columnInvoice_ShipToState = MyBase.Columns("Invoice_ShipToState")
                Me.columnInvoice_ShipToZip = MyBase.Columns("Invoice_ShipToZip")
                Me.columnInvoice_ShipToZipExt = MyBase.Columns("Invoice_ShipToZipExt")
                Me.columnInvoice_Attention = MyBase.Columns("Invoice_Attention")
                Me.columnInvoice_DateDue = MyBase.Columns("Invoice_DateDue")
                Me.columnInvoice_Terms = MyBase.Columns("Invoice_Terms")
                Me.columnInvoice_PO = MyBase.Columns("Invoice_PO")
                Me.columnInvoice_Rep = MyBase.Columns("Invoice_Rep")
                Me.columnInvoice_ShipVia = MyBase.Columns("Invoice_ShipVia")
                ' DiscountType and DiscountAmount, then TaxType and TaxAmount, form type and
                ' amount pairs. ShippingCost and TotalCost follow as separate columns.
                Me.columnInvoice_DiscountType = MyBase.Columns("Invoice_DiscountType")
                Me.columnInvoice_DiscountAmount = MyBase.Columns("Invoice_DiscountAmount")
                Me.columnInvoice_TaxType = MyBase.Columns("Invoice_TaxType")
                Me.columnInvoice_TaxAmount = MyBase.Columns("Invoice_TaxAmount")
                Me.columnInvoice_ShippingCost = MyBase.Columns("Invoice_ShippingCost")
                Me.columnInvoice_TotalCost = MyBase.Columns("Invoice_TotalCost")
                Me.columnInvoice_ReferenceNum = MyBase.Columns("Invoice_ReferenceNum")
                Me.columnInvoice_Memo = MyBase.Columns("Invoice_Memo")
                Me.columnInvoice_CustComments = MyBase.Columns("Invoice_CustComments")
                Me.columnInvoice_DateCreated = MyBase.Columns("Invoice_DateCreated")
                Me.columnInvoice_DateChanged = MyBase.Columns("Invoice_DateChanged")
                Me.columnInvoice_ChangedBy = MyBase.Columns("Invoice_ChangedBy")
                ' Posted with DatePosted, and InvoiceSent with DateSent, are flag and date pairs.
                ' Batch_Creation and Batch_Posting carry an extra 'Batch_' segment in their names.
                Me.columnInvoice_Posted = MyBase.Columns("Invoice_Posted")
                Me.columnInvoice_DatePosted = MyBase.Columns("Invoice_DatePosted")
                Me.columnInvoice_Batch_Creation = MyBase.Columns("Invoice_Batch_Creation")
                Me.columnInvoice_Batch_Posting = MyBase.Columns("Invoice_Batch_Posting")
                Me.columnInvoice_InvoiceSent = MyBase.Columns("Invoice_InvoiceSent")
                Me.columnInvoice_DateSent = MyBase.Columns("Invoice_DateSent")
                Me.columnInvoice_SentBy = MyBase.Columns("Invoice_SentBy")
                Me.columnInvoice_CollectionRep = MyBase.Columns("Invoice_CollectionRep")
                ' The InvoiceLineItem_RevenueItems_ columns describe the line item's revenue item.
                ' This block uses the plural 'RevenueItems', while the EventPrice block below uses
                ' the singular 'RevenueItem'. A line copied between the two blocks without
                ' changing that word names no column.
                Me.columnInvoiceLineItem_RevenueItems_ItemNum = MyBase.Columns("InvoiceLineItem_RevenueItems_ItemNum")
                Me.columnInvoiceLineItem_RevenueItems_ItemName = MyBase.Columns("InvoiceLineItem_RevenueItems_ItemName")
                Me.columnInvoiceLineItem_RevenueItems_Descr = MyBase.Columns("InvoiceLineItem_RevenueItems_Descr")
                Me.columnInvoiceLineItem_RevenueItems_UnitPrice = MyBase.Columns("InvoiceLineItem_RevenueItems_UnitPrice")
                Me.columnInvoiceLineItem_RevenueItems_Taxable = MyBase.Columns("InvoiceLineItem_RevenueItems_Taxable")
                Me.columnInvoiceLineItem_RevenueItems_BasePrice = MyBase.Columns("InvoiceLineItem_RevenueItems_BasePrice")
                Me.columnInvoiceLineItem_RevenueItems_FlatFee = MyBase.Columns("InvoiceLineItem_RevenueItems_FlatFee")
                ' GLAccountNum, NormalBalance, DeferredRevenue, DebitAccount, CreditAccount and
                ' CashBasis are the revenue item's accounting columns. The same suffixes recur in
                ' the EventPrice_RevenueItem block.
                Me.columnInvoiceLineItem_RevenueItems_GLAccountNum = MyBase.Columns("InvoiceLineItem_RevenueItems_GLAccountNum")
                Me.columnInvoiceLineItem_RevenueItems_NormalBalance = MyBase.Columns("InvoiceLineItem_RevenueItems_NormalBalance")
                Me.columnInvoiceLineItem_RevenueItems_DuesType = MyBase.Columns("InvoiceLineItem_RevenueItems_DuesType")
                Me.columnInvoiceLineItem_RevenueItems_DateCreated = MyBase.Columns("InvoiceLineItem_RevenueItems_DateCreated")
                Me.columnInvoiceLineItem_RevenueItems_DateChanged = MyBase.Columns("InvoiceLineItem_RevenueItems_DateChanged")
                Me.columnInvoiceLineItem_RevenueItems_DeferredRevenue = MyBase.Columns("InvoiceLineItem_RevenueItems_DeferredRevenue")
                Me.columnInvoiceLineItem_RevenueItems_DebitAccount = MyBase.Columns("InvoiceLineItem_RevenueItems_DebitAccount")
                Me.columnInvoiceLineItem_RevenueItems_CreditAccount = MyBase.Columns("InvoiceLineItem_RevenueItems_CreditAccount")
                Me.columnInvoiceLineItem_RevenueItems_CashBasis = MyBase.Columns("InvoiceLineItem_RevenueItems_CashBasis")
                Me.columnInvoiceLineItem_RevenueItems_TaxType = MyBase.Columns("InvoiceLineItem_RevenueItems_TaxType")
                Me.columnInvoiceLineItem_RevenueItems_TaxPercent = MyBase.Columns("InvoiceLineItem_RevenueItems_TaxPercent")
                Me.columnInvoiceLineItem_RevenueItems_TaxFlatAmount = MyBase.Columns("InvoiceLineItem_RevenueItems_TaxFlatAmount")
                ' Inactive and Pledge close this block. InvoiceLineItem_PledgeID above is a
                ' different column, which belongs to the line item rather than its revenue item.
                Me.columnInvoiceLineItem_RevenueItems_Inactive = MyBase.Columns("InvoiceLineItem_RevenueItems_Inactive")
                Me.columnInvoiceLineItem_RevenueItems_Pledge = MyBase.Columns("InvoiceLineItem_RevenueItems_Pledge")
                ' The EventPrice_ columns describe a price option: its key, event key, item
                ' number, prices, description, attendees per item, flags, available quantity and
                ' invoice due date.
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
                ' MaxItemsAvail and InvoiceDateDue are price-level columns. Invoice_DateDue on the
                ' invoice side is a different column with a similar name.
                Me.columnEventPrice_MaxItemsAvail = MyBase.Columns("EventPrice_MaxItemsAvail")
                Me.columnEventPrice_InvoiceDateDue = MyBase.Columns("EventPrice_InvoiceDateDue")
                ' The EventPrice_RevenueItem_ block matches the InvoiceLineItem_RevenueItems_
                ' block suffix for suffix and in the same order, with twenty-one columns each.
                ' Every name here uses the singular 'RevenueItem'.
                Me.columnEventPrice_RevenueItem_ItemNum = MyBase.Columns("EventPrice_RevenueItem_ItemNum")
                Me.columnEventPrice_RevenueItem_ItemName = MyBase.Columns("EventPrice_RevenueItem_ItemName")
                Me.columnEventPrice_RevenueItem_Descr = MyBase.Columns("EventPrice_RevenueItem_Descr")
                Me.columnEventPrice_RevenueItem_UnitPrice = MyBase.Columns("EventPrice_RevenueItem_UnitPrice")
                Me.columnEventPrice_RevenueItem_Taxable = MyBase.Columns("EventPrice_RevenueItem_Taxable")
                Me.columnEventPrice_RevenueItem_BasePrice = MyBase.Columns("EventPrice_RevenueItem_BasePrice")
                Me.columnEventPrice_RevenueItem_FlatFee = MyBase.Columns("EventPrice_RevenueItem_FlatFee")
                Me.columnEventPrice_RevenueItem_GLAccountNum = MyBase.Columns("EventPrice_RevenueItem_GLAccountNum")
                Me.columnEventPrice_RevenueItem_NormalBalance = MyBase.Columns("EventPrice_RevenueItem_NormalBalance")
                ' DuesType, and the three tax columns after CashBasis, are fetched the same way as
                ' in the line item's revenue item block.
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
                ' The EventTypes_ columns close the table: the type code, description, created and
                ' changed dates, and the public flag.
                Me.columnEventTypes_EventType = MyBase.Columns("EventTypes_EventType")
                Me.columnEventTypes_Descr = MyBase.Columns("EventTypes_Descr")
                Me.columnEventTypes_DateCreated = MyBase.Columns("EventTypes_DateCreated")
                Me.columnEventTypes_DateChanged = MyBase.Columns("EventTypes_DateChanged")
                ' This is the last lookup. The method returns without checking any field, so a
                ' name with no matching column leaves its field as Nothing and nothing here
                ' reports it.
                Me.columnEventTypes_IsPublic = MyBase.Columns("EventTypes_IsPublic")
            End Sub
            
        End Class
        
    End Class
    
End Namespace
