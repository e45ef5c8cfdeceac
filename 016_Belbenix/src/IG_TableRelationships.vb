' Maps a table name to the tables it can be joined with, returned as strings of the form
' "RelatedTable-FieldA:FieldB" that a caller splits apart to build a join. All the data lives in
' one Select Case inside GetRelatedTables, and nothing is cached or shared between calls. The only
' side effect is in the constructor, which changes the culture of whichever thread creates the
' object. Creating an instance is not needed for the lookup itself, since GetRelatedTables reads
' no state set by the constructor.
Option Explicit On
Option Strict On

''' <summary>
''' Lookup table of join paths between database tables, keyed by table name. The mirrored entries
''' for Adjustments and InvoiceLineItem show the field order: the field before the colon belongs to
''' the table passed in, and the field after it belongs to the named related table.
''' </summary>
Public Class IG_TableRelationships
    'JOIN Field must be joined against KEY Field, table names are case senstitive.
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' Returns a new list with one entry per related join, in the order of the Add calls for the
    ''' matching case. A name with no case, including a differently cased name, gives an empty list
    ''' rather than an error, because there is no Case Else. A Nothing argument is compared as an
    ''' empty string in VB, so it also gives an empty list. Entries are not de-duplicated, and one
    ''' related table can appear more than once with different fields.
    ''' </summary>
    Public Function GetRelatedTables(ByVal TableName As String) As ArrayList
        ' A fresh ArrayList is built on every call, so a caller can add to or remove from the
        ' result without changing what later calls return.
        Dim Relationship As New ArrayList

        ' No entry's table or field name contains "-" or ":". A caller can therefore split at the
        ' first "-" to get the table and then at ":" to get the two fields. Any new entry must
        ' keep those characters out of its names, or that parsing breaks.
        Select Case TableName
            ' Profile is the hub: almost every entry joins on ProfileID. The ProfileRelations
            ' entry is the exception, joining Profile.ProfileID to RelProfileID in
            ' ProfileRelations.
            Case "Profile"
                Relationship.Add("Adjustments-ProfileID:ProfileID")
                Relationship.Add("Affpro-ProfileID:ProfileID")
                Relationship.Add("CC_Payment-ProfileID:ProfileID")
                Relationship.Add("COM_CommunicationQueue-ProfileID:ProfileID")
                Relationship.Add("COM_SentLog-ProfileID:ProfileID")
                Relationship.Add("Contact-ProfileID:ProfileID")
                Relationship.Add("EventSignUps-ProfileID:ProfileID")
                Relationship.Add("EventSponsers-ProfileID:ProfileID")
                Relationship.Add("Invoice-ProfileID:ProfileID")
                Relationship.Add("Member-ProfileID:ProfileID")
                Relationship.Add("MemberBusDirections-ProfileID:ProfileID")
                Relationship.Add("MemberBusLocation-ProfileID:ProfileID")
                Relationship.Add("MemberDirectoryDescr-ProfileID:ProfileID")
                Relationship.Add("MemberGenBusInfo-ProfileID:ProfileID")
                Relationship.Add("MemberGuaranteePolicy-ProfileID:ProfileID")
                Relationship.Add("MemberPaymentAccepted-ProfileID:ProfileID")
                Relationship.Add("MemberProductsAndServices-ProfileID:ProfileID")
                Relationship.Add("MemberReferrals-ProfileID:ProfileID")
                Relationship.Add("ProfileAddress-ProfileID:ProfileID")
                Relationship.Add("ProfileCustomFields-ProfileID:ProfileID")
                Relationship.Add("ProfileNotes-ProfileID:ProfileID")
                Relationship.Add("ProfilePhone-ProfileID:ProfileID")
                ' Worked example: splitting "ProfileRelations-ProfileID:RelProfileID" gives table
                ' ProfileRelations, Profile's field ProfileID and ProfileRelations' field
                ' RelProfileID. That yields the join condition Profile.ProfileID =
                ' ProfileRelations.RelProfileID.
                Relationship.Add("ProfileRelations-ProfileID:RelProfileID")
                Relationship.Add("SurveyAnswers-ProfileID:ProfileID")
                Relationship.Add("UnappliedPayments-ProfileID:ProfileID")

            ' Lookup tables such as AddressType, AdjustmentType, ContactType and PhoneType each
            ' list the detail tables that reference them through the same-named column.
            Case "AddressType"
                Relationship.Add("ProfileAddress-AddressType:AddressType")

            ' Two of these entries name Profile, joined on different fields. A caller that keys
            ' its results by related table name would keep only one of them.
            Case "Adjustments"
                Relationship.Add("Profile-ProfileID:ProfileID")
                ' Both fields are read the same way as elsewhere: InvoiceLineItemID is on
                ' Adjustments and LineItemID is on the named table. The InvoiceLineItem case lists
                ' the reverse pair as "LineItemID:InvoiceLineItemID".
                Relationship.Add("Profile-InvoiceLineItemID:LineItemID")
                Relationship.Add("UnappliedPayments-UnappliedPaymentID:UnappliedPaymentID")
                Relationship.Add("AdjustmentType-AdjustmentTypeID:AdjustmentTypeID")

            Case "AdjustmentType"
                Relationship.Add("Adjustments-AdjustmentTypeID:AdjustmentTypeID")

            Case "AffCodeType"
                Relationship.Add("Affiliation-AffCodeTypeID:AffCodeTypeID")

            ' Affiliation sits between AffCodeType, which it references by AffCodeTypeID, and the
            ' AffPro and Committee tables, which reference it by AffCode.
            Case "Affiliation"
                Relationship.Add("AffCodeType-AffCodeTypeID:AffCodeTypeID")
                Relationship.Add("AffPro-AffCode:AffCode")
                Relationship.Add("Committee-AffCode:AffCode")

            Case "AffPro"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("Affiliation-AffCode:AffCode")

            ' AlertAffCodes reaches both the Affpro and Affiliation tables through the same
            ' AffCode column.
            Case "AlertAffCodes"
                Relationship.Add("Affpro-AffCode:AffCode")
                Relationship.Add("Affiliation-AffCode:AffCode")

            Case "Alerts"
                ' Alerts links only to its code list. Reaching profiles takes a second lookup on
                ' AlertAffCodes.
                Relationship.Add("AlertAffCodes-AlertID:AlertID")

            Case "ArticleType"
                Relationship.Add("NewsArticles-ArticleType:ArticleType")
            ' CategoryLog joins to the category and subcategory tables on separate columns, one
            ' entry each.
            Case "CategoryLog"
                Relationship.Add("ListingCategory-CategoryID:CategoryID")
                Relationship.Add("ListingSubCategory-SubCategoryID:SubCategoryID")

            Case "CC_Payment"
                Relationship.Add("Profile-ProfileID:ProfileID")

            ' COM_CommunicationQueue links a message to both a Contact and a Profile, so a queue
            ' row can be resolved to either recipient table.
            Case "COM_CommunicationQueue"
                Relationship.Add("COM_MessageQueue-MessageID:MessageID")
                Relationship.Add("Contact-ContactID:ContactID")
                Relationship.Add("Profile-ProfileID:ProfileID")

            Case "COM_MessageAttachement"
                Relationship.Add("COM_MessageQueue-MessageID:MessageID")

            ' Besides its queue, attachment and log tables, COM_MessageQueue joins to EventList on
            ' EventID.
            Case "COM_MessageQueue"
                Relationship.Add("COM_CommunicationQueue-MessageID:MessageID")
                Relationship.Add("COM_MessageAttachement-MessageID:MessageID")
                Relationship.Add("COM_MessageSentLog-MessageID:MessageID")
                Relationship.Add("EventList-EventID:EventID")

            ' Two entries point at COM_CommunicationQueue, one on CommunicationID and one on
            ' MessageID. Callers must handle repeated related table names in the result.
            Case "COM_SentLog"
                Relationship.Add("COM_CommunicationQueue-CommunicationID:CommunicationID")
                Relationship.Add("COM_CommunicationQueue-MessageID:MessageID")
                Relationship.Add("Profile-ProfileID:ProfileID")

            ' The committee chain runs Affiliation to Committee to CommitteeMeeting to
            ' CommitteeMeetingAttendee. Each step is keyed on its own ID column.
            Case "Committee"
                Relationship.Add("Affiliation-AffCode:AffCode")
                Relationship.Add("CommitteeMeeting-CommitteeID:CommitteeID")

            Case "CommitteeMeeting"
                Relationship.Add("Committee-CommitteeID:CommitteeID")
                Relationship.Add("CommitteeMeetingAttendee-MeetingID:MeetingID")

            Case "CommitteeMeetingAttendee"
                Relationship.Add("CommitteeMeeting-MeetingID:MeetingID")

            Case "Contact"
                Relationship.Add("COM_CommunicationQueue-ContactID:ContactID")
                Relationship.Add("ContactType-ContactType:ContactType")
                Relationship.Add("Profile-ProfileID:ProfileID")

            Case "ContactType"
                Relationship.Add("Contact-ContactType:ContactType")

            ' DataView, LevelCode and ShortCuts each join to Users on UserNum. The Users case
            ' lists them back with the same field pair.
            Case "DataView"
                Relationship.Add("Users-UserNum:UserNum")

            ' EventList is the centre of the event tables. It also joins to Profile on ProfileID.
            Case "EventList"
                Relationship.Add("COM_MessageQueue-EventID:EventID")
                Relationship.Add("EventSignUps-EventID:EventID")
                Relationship.Add("EventSponsers-EventID:EventID")
                Relationship.Add("EventTypes-EventType:EventType")
                Relationship.Add("Profile-ProfileID:ProfileID")

            Case "EventSignUps"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("EventList-EventID:EventID")

            Case "EventSponsors"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("EventList-EventID:EventID")

            Case "EventTypes"
                Relationship.Add("EventList-EventType:EventType")

            ' Invoice joins down to InvoiceLineItem on InvoiceNum, and each line item joins to
            ' RevenueItems on Item.
            Case "Invoice"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("InvoiceLineItem-InvoiceNum:InvoiceNum")

            Case "InvoiceLineItem"
                ' Example of unequal field names: for the InvoiceLineItem table, LineItemID is its
                ' own column and InvoiceLineItemID is the matching column in Adjustments.
                Relationship.Add("Adjustments-LineItemID:InvoiceLineItemID")
                Relationship.Add("Invoice-InvoiceNum:InvoiceNum")
                Relationship.Add("RevenueItems-Item:Item")

            Case "LevelCode"
                Relationship.Add("Users-UserNum:UserNum")

            Case "ListingCategory"
                Relationship.Add("CategoryLog-CategoryID:CategoryID")
                Relationship.Add("ListingSubCategory-CategoryID:CategoryID")

            Case "ListingSubCategory"
                Relationship.Add("CategoryLog-SubCategoryID:SubCategoryID")
                Relationship.Add("ListingCategory-CategoryID:CategoryID")

            ' Member and the eight Member detail tables all share ProfileID. Each detail case
            ' below lists Profile, Member and the other seven detail tables. Adding a new detail
            ' table means adding it to Profile, Member and every one of those cases.
            Case "Member"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("MemberSource-MemberSource:MemberSource")
                Relationship.Add("MemberType-MemberType:MemberType")
                Relationship.Add("MemberBusDirections-ProfileID:ProfileID")
                Relationship.Add("MemberBusLocation-ProfileID:ProfileID")
                Relationship.Add("MemberDirectoryDescr-ProfileID:ProfileID")
                Relationship.Add("MemberGenBusInfo-ProfileID:ProfileID")
                Relationship.Add("MemberGuaranteePolicy-ProfileID:ProfileID")
                Relationship.Add("MemberPaymentAccepted-ProfileID:ProfileID")
                Relationship.Add("MemberProductsAndServices-ProfileID:ProfileID")
                Relationship.Add("MemberReferrals-ProfileID:ProfileID")

            Case "MemberBusDirections"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("Member-ProfileID:ProfileID")
                Relationship.Add("MemberBusLocation-ProfileID:ProfileID")
                Relationship.Add("MemberDirectoryDescr-ProfileID:ProfileID")
                Relationship.Add("MemberGenBusInfo-ProfileID:ProfileID")
                Relationship.Add("MemberGuaranteePolicy-ProfileID:ProfileID")
                Relationship.Add("MemberPaymentAccepted-ProfileID:ProfileID")
                Relationship.Add("MemberProductsAndServices-ProfileID:ProfileID")
                Relationship.Add("MemberReferrals-ProfileID:ProfileID")

            Case "MemberBusLocation"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("Member-ProfileID:ProfileID")
                Relationship.Add("MemberBusDirections-ProfileID:ProfileID")
                Relationship.Add("MemberDirectoryDescr-ProfileID:ProfileID")
                Relationship.Add("MemberGenBusInfo-ProfileID:ProfileID")
                Relationship.Add("MemberGuaranteePolicy-ProfileID:ProfileID")
                Relationship.Add("MemberPaymentAccepted-ProfileID:ProfileID")
                Relationship.Add("MemberProductsAndServices-ProfileID:ProfileID")
                Relationship.Add("MemberReferrals-ProfileID:ProfileID")

            Case "MemberDirectoryDescr"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("Member-ProfileID:ProfileID")
                Relationship.Add("MemberBusDirections-ProfileID:ProfileID")
                Relationship.Add("MemberBusLocation-ProfileID:ProfileID")
                Relationship.Add("MemberGenBusInfo-ProfileID:ProfileID")
                Relationship.Add("MemberGuaranteePolicy-ProfileID:ProfileID")
                Relationship.Add("MemberPaymentAccepted-ProfileID:ProfileID")
                Relationship.Add("MemberProductsAndServices-ProfileID:ProfileID")
                Relationship.Add("MemberReferrals-ProfileID:ProfileID")

            Case "MemberGenBusInfo"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("Member-ProfileID:ProfileID")
                Relationship.Add("MemberBusDirections-ProfileID:ProfileID")
                Relationship.Add("MemberBusLocation-ProfileID:ProfileID")
                Relationship.Add("MemberDirectoryDescr-ProfileID:ProfileID")
                Relationship.Add("MemberGuaranteePolicy-ProfileID:ProfileID")
                Relationship.Add("MemberPaymentAccepted-ProfileID:ProfileID")
                Relationship.Add("MemberProductsAndServices-ProfileID:ProfileID")
                Relationship.Add("MemberReferrals-ProfileID:ProfileID")

            Case "MemberGuaranteePolicy"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("Member-ProfileID:ProfileID")
                Relationship.Add("MemberBusDirections-ProfileID:ProfileID")
                Relationship.Add("MemberBusLocation-ProfileID:ProfileID")
                Relationship.Add("MemberDirectoryDescr-ProfileID:ProfileID")
                Relationship.Add("MemberGenBusInfo-ProfileID:ProfileID")
                Relationship.Add("MemberPaymentAccepted-ProfileID:ProfileID")
                Relationship.Add("MemberProductsAndServices-ProfileID:ProfileID")
                Relationship.Add("MemberReferrals-ProfileID:ProfileID")

            Case "MemberPaymentAccepted"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("Member-ProfileID:ProfileID")
                Relationship.Add("MemberBusDirections-ProfileID:ProfileID")
                Relationship.Add("MemberBusLocation-ProfileID:ProfileID")
                Relationship.Add("MemberDirectoryDescr-ProfileID:ProfileID")
                Relationship.Add("MemberGenBusInfo-ProfileID:ProfileID")
                Relationship.Add("MemberGuaranteePolicy-ProfileID:ProfileID")
                Relationship.Add("MemberProductsAndServices-ProfileID:ProfileID")
                Relationship.Add("MemberReferrals-ProfileID:ProfileID")

            Case "MemberProductsAndServices"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("Member-ProfileID:ProfileID")
                Relationship.Add("MemberBusDirections-ProfileID:ProfileID")
                Relationship.Add("MemberBusLocation-ProfileID:ProfileID")
                Relationship.Add("MemberDirectoryDescr-ProfileID:ProfileID")
                Relationship.Add("MemberGenBusInfo-ProfileID:ProfileID")
                Relationship.Add("MemberGuaranteePolicy-ProfileID:ProfileID")
                Relationship.Add("MemberPaymentAccepted-ProfileID:ProfileID")
                Relationship.Add("MemberReferrals-ProfileID:ProfileID")

            Case "MemberReferrals"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("Member-ProfileID:ProfileID")
                Relationship.Add("MemberBusDirections-ProfileID:ProfileID")
                Relationship.Add("MemberBusLocation-ProfileID:ProfileID")
                Relationship.Add("MemberDirectoryDescr-ProfileID:ProfileID")
                Relationship.Add("MemberGenBusInfo-ProfileID:ProfileID")
                Relationship.Add("MemberGuaranteePolicy-ProfileID:ProfileID")
                Relationship.Add("MemberPaymentAccepted-ProfileID:ProfileID")
                Relationship.Add("MemberProductsAndServices-ProfileID:ProfileID")

            ' MemberSource and MemberType are code tables that Member references through its own
            ' MemberSource and MemberType columns.
            Case "MemberSource"
                Relationship.Add("Member-MemberSource:MemberSource")

            Case "MemberType"
                Relationship.Add("Member-MemberType:MemberType")

            ' Only the one-way link back to ArticleType is listed for news articles.
            Case "NewsArticles"
                Relationship.Add("ArticleType-ArticleType:ArticleType")


            ' ProfileCustomFields joins Profile on ProfileID and CustomFields on a custom field
            ' column. The column is spelled as shown after the colon, and callers use that text
            ' verbatim.
            Case "ProfileCustomFields"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("CustomFields-CustomFieldID:CustomFiledID")

            Case "CustomFields"
                Relationship.Add("ProfileCustomFields-CustomFieldID:CustomFieldID")
            Case "PhoneType"
                Relationship.Add("ProfilePhone-PhoneType:PhoneType")

            ' ProfileAddress, ProfileNotes and ProfilePhone each return to Profile on ProfileID.
            ' Address and phone rows also join to their type tables.
            Case "ProfileAddress"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("AddressType-AddressType:AddressType")
            Case "ProfileNotes"
                Relationship.Add("Profile-ProfileID:ProfileID")

            Case "ProfilePhone"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("PhoneType-PhoneType:PhoneType")

            ' This list joins on ProfileID only. The RelProfileID link is listed from the Profile
            ' side.
            Case "ProfileRelations"
                Relationship.Add("Profile-ProfileID:ProfileID")
                Relationship.Add("RelationType-RelationType:RelationType")

            ' ReferralType is a code table linked to MemberReferrals on ReferralType.
            Case "ReferralType"
                Relationship.Add("MemberReferrals-ReferralType:ReferralType")

            Case "RelationType"
                Relationship.Add("ProfileRelations-RelationType:RelationType")

            Case "ShortCuts"
                Relationship.Add("Users-UserNum:UserNum")

            ' The survey tables chain on SurveyID and QuestionID. Answers and pick-list rows each
            ' list both the survey and the question they belong to.
            Case "Survey"
                Relationship.Add("SurveyQuestions-SurveyID:SurveyID")

            Case "SurveyQuestions"
                Relationship.Add("Survey-SurveyID:SurveyID")
                Relationship.Add("SurveyQuestionPickList-QuestionID:QuestionID")
                Relationship.Add("SurveyAnswers-QuestionID:QuestionID")

            ' These entries name the question table in the singular, and callers receive that name
            ' exactly as written.
            Case "SurveyAnswers"
                Relationship.Add("Survey-SurveyID:SurveyID")
                Relationship.Add("SurveyQuestion-QuestionID:QuestionID")

            Case "SurveyQuestionPickList"
                Relationship.Add("Survey-SurveyID:SurveyID")
                Relationship.Add("SurveyQuestion-QuestionID:QuestionID")

            ' Tasks is the one table tied to Users by UserName rather than UserNum.
            Case "Tasks"
                Relationship.Add("Users-UserName:UserName")

            Case "UnappliedPayments"
                Relationship.Add("Adjustments-UnappliedPaymentID:UnappliedPaymentID")
                Relationship.Add("Profile-ProfileID:ProfileID")

            ' Users fans out to four tables. Tasks uses UserName and the other three use UserNum.
            Case "Users"
                Relationship.Add("Tasks-UserName:UserName")
                Relationship.Add("ShortCuts-UserNum:UserNum")
                Relationship.Add("LevelCode-UserNum:UserNum")
                Relationship.Add("DataView-UserNum:UserNum")

        End Select
        ' An unmatched name reaches this point with nothing added, so the caller gets a list with
        ' Count 0.
        Return Relationship
    End Function
End Class
