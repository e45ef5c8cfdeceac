Imports WelviNo

Public Class WC_ReportManager

    '----------------------------------------------------------------------
    '++Multi-Pass reporting isn't designed to handle having multiple parameter-list values for multiple 
    'parameters without crossing each others fences. 
    'With most of our reports, we can kind of get around it, 
    'however in the case of Transactions, we lose out on accuracy of the data being shown.
    'The reports do not have the ability to leverage the multi-pass methodology which would allow us to 
    'provide more accurate data in our reports. 
    'In addition, we also use stored procedures which cannot be run through the buggy checkbox pick list editor.
    '----------------------------------------------------------------------


    '----------------------------------------------------------------------
    'Purpose:   This function needs to return a collection of report params and parameter pick list values
    '           partially to verify when we run the report, but mostly because the buggy multi-select picklist editor 
    '           doesn't handle handle dynamic data well.  by pre-filling the value any custom params that need a pick list
    '           in the form, the users can be spared the nightmare of the buggy multi select list box.
    '----------------------------------------------------------------------
    Public Function GetDynamicReportParameterPickList(ByVal ReportName As String) As List(Of WC_ReportParameterPickList)
        ' Only set inside a matching case, and it alone decides whether the database is opened.
        Dim ReportNeedsAPickListValueList As Boolean = False '---yes, it is an either/or for every report right now, but if we add 
        'more parameters to a report, we'll need to change this code.
        Dim OurSQLOfValues As String = ""
        Dim ParameterList As New List(Of WC_ReportParameterPickList) '---here is a listing of pick lists for every report
        ' A single info object is filled per call, so the returned list holds at most one
        ' parameter; a report with two pick-list parameters cannot be described by this method.
        Dim ParameterInfo As New WC_ReportParameterPickList '---here is an info class
        ' Names are matched exactly as passed; a Nothing name matches no case, so the result is an
        ' empty list and the database is not opened.
        Select Case ReportName
            Case "Profiles_ProfilesByAffiliation.rpt", "Profile_AffiliationGroup.rpt", "MailingLabels_Avery5160.rpt", "MailingExport_Affiliation.rpt", "Profiles_Envelopes.rpt"
                '----affiliationcode
                ParameterInfo.ParameterName = "Affiliation Codes"
                ReportNeedsAPickListValueList = True
                OurSQLOfValues = "Select AffCode From Affiliation Order By AffCode ASC"
            Case "Contact_ContactsSince.rpt"
                '----affiliationcode
                ParameterInfo.ParameterName = "Affiliation Code"
                ReportNeedsAPickListValueList = True
                OurSQLOfValues = "Select AffCode From Affiliation Order By AffCode ASC"
            Case "MailingLabels_Avery5160AffiliationWithAddressTypeParam.rpt"
                '----affiliationcode
                ParameterInfo.ParameterName = "AffiliationCode"
                ReportNeedsAPickListValueList = True
                OurSQLOfValues = "Select AffCode From Affiliation Order By AffCode ASC"
            Case "Profiles_ProfileAddresses.rpt"
                '----zipcode
                ParameterInfo.ParameterName = "Zip Code"
                ReportNeedsAPickListValueList = True
                ' Distinct is needed because one Zip can appear on many address rows; without it
                ' the pick list shows repeats.
                OurSQLOfValues = "Select distinct Zip from ProfileAddress order by Zip"
            Case "MailingLabels_Avery5160MembersbyCategory.rpt", "Members_ListingsByCategory.rpt", "Member_CategoriesKeywords.rpt", "Referrals_SelectedCategoriesDateRange.rpt"
                '----listingcategory
                ParameterInfo.ParameterName = "Category"
                ReportNeedsAPickListValueList = True
                OurSQLOfValues = "select Category from ListingCategory order by Category ASC"
            Case "Contacts_ContactListing.rpt"
                '----users
                ParameterInfo.ParameterName = "Contactee"
                ReportNeedsAPickListValueList = True
                OurSQLOfValues = "Select UserName From Users Order By UserName ASC"
            Case "Committees_CommitteeSummary.rpt"
                '----committeename
                ParameterInfo.ParameterName = "Committee Name"
                ReportNeedsAPickListValueList = True
                OurSQLOfValues = "Select Name from Committee order by Name ASC"
            Case "Committees_Roster.rpt", "Committees_AttendanceSheet.rpt"
                '----committees
                ParameterInfo.ParameterName = "Committee"
                ReportNeedsAPickListValueList = True
                OurSQLOfValues = "Select Name from Committee order by Name ASC"
            Case "Committees_MeetingDetails.rpt"
                '----committeename
                ParameterInfo.ParameterName = "Committee_Name"
                ReportNeedsAPickListValueList = True
                OurSQLOfValues = "Select Distinct Name From Committee order by Name ASC"
            Case "Revenue_AgingSummaryOverview.rpt", "Revenue_AgingSummaryByRevItem.rpt", "Revenue_AgingSummaryByRevenueItemWithAsOfDate.rpt", "Revenue_AgingDetailsReport.rpt", "Revenue_BillingsByMonthBreakdown.rpt", "Revenue_ProjectedBillingsByRevenueItem.rpt", "Revenue_NewBillingRecords.rpt", "Revenue_RevenueRecognition.rpt", "Revenue_RevenueTypeAndProfileCrossTab.rpt", "Revenue_RevenueByType.rpt"
                '----revenueitemlk
                ParameterInfo.ParameterName = "Revenue Items"
                ReportNeedsAPickListValueList = True
                OurSQLOfValues = "Select ItemName From RevenueItems Order By ItemName ASC"
            Case "Revenue_DebitCreditTransactionsForSelectedAccount.rpt"
                '----accounts
                ParameterInfo.ParameterName = "AccountNumber"
                ReportNeedsAPickListValueList = True
                OurSQLOfValues = "Select AccountNum From Accounts Order By AccountNum ASC"
            Case "Revenue_DebitCreditTransactionsForSelectedClassSubclass.rpt"
                '----classtype
                ParameterInfo.ParameterName = "ClassSubclass"
                ReportNeedsAPickListValueList = True
                OurSQLOfValues = "Select ClassType From ClassType Order By ClassType ASC"
            Case "Member_MemberJoined.rpt", "Member_MemberDropped.rpt", "Member_RetentionReport.rpt", "Members_NewMembers_ByDate.rpt", "Member_MemberRenewed.rpt"
                '----membershiplevel
                ParameterInfo.ParameterName = "MemberLevel"
                ReportNeedsAPickListValueList = True
                OurSQLOfValues = "Select Name From MembershipLevel Order By Name ASC"
        End Select
        If ReportNeedsAPickListValueList Then
            '----At this point we know we have a report that lends itself to textbox-based dropdown lists
            '----First we need a list of values for the textbox dropdown list control
            Dim Db As New WC_Data("")
            ' The query text comes only from the fixed strings above, never from ReportName, and
            ' it is run with no parameters.
            Db.OpenDataReader(OurSQLOfValues, CommandType.Text, Nothing)
            While Db.DataReader.Read
                ' Only the first column is read, and GetString throws if a row holds NULL or a
                ' non-text value, so each query must return one non-null text column.
                ParameterInfo.ParameterPickListValues.Add(Db.DataReader.GetString(0))
            End While
            ' The reader is closed before the parameter is added and the list returned.
            Db.DataReader.Close()
            '----Lastly, add the parameterinfo type with the values from the query added into the list
            ParameterList.Add(ParameterInfo)
        End If
        ' Never Nothing: a report with no case here gets an empty list, and one whose query
        ' returns no rows gets its parameter with an empty value list.
        Return ParameterList
    End Function

    '----------------------------------------------------------------------
    'Purpose:       Generally, we set the reportname in the datasource to the name of the 
    '               rpt file, however, in order to support a report that leverages a stored proc
    '               plus this one that leverages a sql statement, we need to have the ability
    '               to name the report as needed and not the way we normally would.
    '----------------------------------------------------------------------
    Public Function ReportUsesSQLCommandInsteadOfATable(ByVal ReportName As String) As Boolean
        Dim ReturnValue As Boolean = False
        ' Trimmed and lowercased, so "Revenue_Transactions.rpt " also matches, but a Nothing name
        ' throws here. Only this one file name returns True.
        If ReportName.ToLower.Trim = "revenue_transactions.rpt" Then '---we send the db a report name of _Transactions but this rpt file uses a different sql statement command for the data source
            ReturnValue = True
        End If
        Return ReturnValue
    End Function

    '----------------------------------------------------------------------
    'Purpose:   This function tells us if we need a DB object to run our report so we can get 
    '           parameter picklist values to show on the form. We set this up so that 
    '           we don't have a bunch of overhead when the report doesn't need it 
    '           It's for dynamic reports.  
    '----------------------------------------------------------------------
    Public Function ReportHasParemeterNeedingADynamicPickList(ByVal ReportName As String) As Boolean
        Dim ReturnValue As Boolean = False
        ' Names are compared exactly as passed, with no Trim or ToLower as in
        ' ReportUsesSQLCommandInsteadOfATable, and a Nothing name matches no case and returns
        ' False. This list must stay in step with the cases in GetDynamicReportParameterPickList,
        ' or the form either skips the pick list or opens the database for nothing.
        Select Case ReportName
            ' Matched on the exact file name, so a renamed or newly added report needs an entry
            ' here and in the matching case of GetDynamicReportParameterPickList.
            Case "Profiles_ProfilesByAffiliation.rpt", "Profile_AffiliationGroup.rpt", "MailingLabels_Avery5160.rpt", "MailingExport_Affiliation.rpt", "Profiles_Envelopes.rpt"
                ReturnValue = True
            Case "Contact_ContactsSince.rpt"
                ReturnValue = True
            Case "MailingLabels_Avery5160AffiliationWithAddressTypeParam.rpt"
                ReturnValue = True
            Case "Profiles_ProfileAddresses.rpt"
                ReturnValue = True
            Case "MailingLabels_Avery5160MembersbyCategory.rpt", "Members_ListingsByCategory.rpt", "Member_CategoriesKeywords.rpt", "Referrals_SelectedCategoriesDateRange.rpt"
                ReturnValue = True
            Case "Contacts_ContactListing.rpt"
                ReturnValue = True
            Case "Committees_CommitteeSummary.rpt"
                ReturnValue = True
            Case "Committees_Roster.rpt", "Committees_AttendanceSheet.rpt"
                ReturnValue = True
            Case "Committees_MeetingDetails.rpt"
                ReturnValue = True
            Case "Revenue_AgingSummaryOverview.rpt", "Revenue_AgingSummaryByRevItem.rpt", "Revenue_AgingSummaryByRevenueItemWithAsOfDate.rpt", "Revenue_AgingDetailsReport.rpt", "Revenue_BillingsByMonthBreakdown.rpt", "Revenue_ProjectedBillingsByRevenueItem.rpt", "Revenue_NewBillingRecords.rpt", "Revenue_RevenueRecognition.rpt", "Revenue_RevenueTypeAndProfileCrossTab.rpt", "Revenue_RevenueByType.rpt"
                ReturnValue = True
            Case "Revenue_DebitCreditTransactionsForSelectedAccount.rpt"
                ReturnValue = True
            Case "Revenue_DebitCreditTransactionsForSelectedClassSubclass.rpt"
                ReturnValue = True
            Case "Member_MemberJoined.rpt", "Member_MemberDropped.rpt", "Member_RetentionReport.rpt", "Members_NewMembers_ByDate.rpt", "Member_MemberRenewed.rpt"
                ReturnValue = True
        End Select
        Return ReturnValue
    End Function

End Class
