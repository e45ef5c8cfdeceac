' Builds a catalogue of predefined profile queries as SQL text and returns them as rows of a
' DataTable keyed by DataViewID. Every view shares one column list from GetProfileSelectorFields
' and one base FROM clause from GetProfileSelectorFromTableClause. Each private *_Parts function
' adds its own extra joins and WHERE text as a four-element string array, and the matching public
' function formats that array into one statement. GetCommonDataViewDataTable calls both for each
' view, so a row carries the whole SQL and its pieces side by side. Invoice-based views take their
' extra FROM text from IG_Invoice, and nothing here runs a query; every method only returns
' strings or a table of strings.
Imports BelreNo
''' <summary>
''' Holds no fields. Every method rebuilds its SQL from string literals, from IG_Invoice and, for
''' one view, from the current application user, so output can change between calls only through
''' those outside values. Creating an instance switches the calling thread's culture as a side
''' effect.
''' </summary>
Public Class IG_CommonDataViews


  ''' <summary>
  ''' Returns the shared SELECT list. It begins with SELECT DISTINCT, so every view's full SQL
  ''' starts with it and all views expose the same column names. Aliases such as Users1, Users2,
  ''' ProfileMainContact, Member and MembershipLevel are introduced by
  ''' GetProfileSelectorFromTableClause, so this string is only valid when paired with that FROM
  ''' text.
  ''' </summary>
  Public Function GetProfileSelectorFields() As String
    Dim strSQL As String = ""

    ' DISTINCT collapses rows that are identical in every column, such as copies produced by the
    ' extra one-to-many joins some views add; rows that differ in any column still appear
    ' separately. ISNULL turns the NULLs of the main-contact left join into empty strings.
    ' MemberSince falls back to the literal date 1/1/1900 when no Member row joined.
    strSQL = "SELECT DISTINCT " & _
          "Profile.ProfileID, " & _
          "Profile.ASF, " &
          "Profile.OrgName, " &
          "Profile.ReportName, " &
          "Profile.Prefix, " &
          "Profile.FirstName, " &
          "Profile.MI, " &
          "Profile.LastName, " &
          "Profile.Suffix, " &
          "Profile.Email, " &
          "Profile.WorkPhone, " &
          "Profile.Ext, " &
          "Profile.HomePhone, " &
          "Profile.CellPhone, " &
          "Profile.OrgInd, " &
          "Profile.Address1, " &
          "Profile.Address2, " &
          "Profile.City, " &
          "Profile.State, " &
          "Profile.Zip, " &
          "Profile.County, " &
          "Profile.Country, " &
          "Profile.Website, " &
          "Profile.Member, " &
          "Profile.Prospect, " &
          "Profile.Vendor, " &
          "Profile.Employee, " &
          "Profile.Fax, " &
          "Profile.Inactive, " &
          "Profile.NoEmail, " &
          "Profile.CustStatus, " &
          "Profile.SalFormal, " &
          "Profile.SalInformal, " &
          "Profile.SalMailLabel, " & _
          "Profile.Sal4, " &
          "Profile.Sal5, " &
          "Profile.Sal6, " &
          "Profile.Title, " &
          "Profile.Prefix, " &
          "Profile.Suffix, " &
          "Profile.NextContactDate, " &
          "Profile.Customers, " &
          "Profile.EmployeesFT, " &
          "Profile.EmployeesPT, " &
          "Users1.UserNum as AssignToUserNum, " &
          "Users1.Username as AssignedToUsername, " &
          "Users2.UserNum as SoldByUserNum, " &
          "Users2.Username as SoldByUsername , " &
          "ISNULL(ProfileMainContact.ASF, '') as MainContactName, " &
          "ISNULL(ProfileMainContact.WorkPhone, '') as MainContactWorkPhone, " &
          "ISNULL(ProfileMainContact.HomePhone, '') as MainContactHomePhone, " &
          "ISNULL(ProfileMainContact.Email, '') as MainContactEmail, " &
          "ISNULL(ProfileMainContact.Prefix, '') as MainContactPrefix, " &
          "ISNULL(ProfileMainContact.FirstName, '') as MainContactFirstName, " &
          "ISNULL(ProfileMainContact.MI, '') as MainContactMI, " &
          "ISNULL(ProfileMainContact.LastName, '') as MainContactLastName, " &
          "ISNULL(ProfileMainContact.Suffix, '') as MainContactSuffix, " &
          "MembershipLevel.Name as MembershipLevelName, " &
          "ISNULL(Member.MemberSince, '1/1/1900') AS MemberSince, " &
          "Profile.ExternalId, " &
          "Profile.Gender, " &
          "Profile.PreferredPaymentMethod, " &
          "Profile.PreferredBillingMethod, " &
          "ISNULL((Select Sum(Billing.YearlyAmount) From Billing Inner Join RevenueItems ON Billing.ItemNum = RevenueItems.ItemNum Where Billing.ProfileID = Profile.ProfileID AND Billing.Inactive = 0 And RevenueItems.DuesType = 1), 0) As AnnualDues, " &
          "ISNULL(ProfileRelations.ReceivesCommunication, 0) AS ReceivesCommunication"

    ' AnnualDues is a correlated subquery per profile. Take active billing rows of 100 and 50 on
    ' items whose DuesType is 1, plus an inactive one of 40: it yields 150. With no matching rows
    ' SUM gives NULL and ISNULL turns it into 0. ReceivesCommunication is read from the relation
    ' row joined with MainContact = 1 and defaults to 0 when the profile has no main contact.
    Return strSQL
  End Function

  ''' <summary>
  ''' Returns the base FROM text shared by every view, starting with a space and the Profile table
  ''' so it can follow the word FROM directly. Every join is a LEFT OUTER JOIN, so a profile without
  ''' an assignee, seller, main contact, member record or membership level still appears, with NULLs
  ''' in those columns, and all filtering is left to each view's WHERE or extra joins. With the
  ''' default False, the Member join gets an extra Profile.Member = 1 condition.
  ''' </summary>
  Public Function GetProfileSelectorFromTableClause(Optional ByVal IncludeNonMemberMemberRecords As Boolean = False) As String
    Dim strSQL As String = ""

    ' Users is joined twice, as Users1 on AssignedTo and Users2 on SoldBy, so both user names fit
    ' in one row. The MainContact = 1 test sits in the ON clause, not in WHERE, so it narrows
    ' which relation rows join without dropping profiles that have none; two relation rows flagged
    ' as main contact give one row per contact. The optional Member condition is also part of its
    ' ON clause: for a profile with Member = 0 the Member row is not attached, so MemberSince
    ' shows 1/1/1900, but the profile is still returned.
    strSQL = " Profile " & _
             "Left Outer Join Users Users1 ON Profile.AssignedTo = Users1.UserNum " & _
             "Left Outer Join Users Users2 ON Profile.SoldBy = Users2.UserNum " & _
             "Left Outer Join ProfileRelations ON Profile.ProfileID = ProfileRelations.ProfileID AND ProfileRelations.MainContact = 1 " & _
             "Left Outer Join Profile ProfileMainContact ON ProfileRelations.RelProfileID = ProfileMainContact.ProfileID " &
             "Left Outer Join Member ON Profile.ProfileID = Member.ProfileID " &
             If(IncludeNonMemberMemberRecords, "", " And Profile.Member = 1 ") &
             " LEFT OUTER JOIN MembershipLevel ON Profile.MembershipLevelId = membershiplevel.MembershipLEvelId"

    Return strSQL
  End Function

  ''' <summary>
  ''' Produces the same join chain as GetProfileSelectorFromTableClause(True), differing only in
  ''' whitespace. The Member join carries no Profile.Member condition, so a member record is
  ''' attached for every profile that has one. No billing table is joined in this text.
  ''' </summary>
  Public Function GetProfileSelectorFromTableIncludeInactiveBillingsClause() As String
    Dim strSQL As String = ""

    'Create the From SQL
    strSQL = " Profile " & _
             "Left Outer Join Users Users1 ON Profile.AssignedTo = Users1.UserNum " & _
             "Left Outer Join Users Users2 ON Profile.SoldBy = Users2.UserNum " & _
             "Left Outer Join ProfileRelations ON Profile.ProfileID = ProfileRelations.ProfileID AND ProfileRelations.MainContact = 1 " & _
             "Left Outer Join Profile ProfileMainContact ON ProfileRelations.RelProfileID = ProfileMainContact.ProfileID " &
             "Left Outer Join Member ON Profile.ProfileID = Member.ProfileID " &
             "LEFT OUTER JOIN MembershipLevel ON Profile.MembershipLevelId = membershiplevel.MembershipLEvelId"

    Return strSQL
  End Function

  Public Sub New()
    ' Sets the culture of the thread that creates the instance, not just of this object, and it
    ' stays set after the constructor returns. Later ToString calls on that thread format under
    ' it, including the user number concatenated into the My Prospects WHERE clause.
    System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
  End Sub

  ''' <summary>
  ''' Returns a table named CommonDataViews with one row per predefined view, in the order added.
  ''' Without arguments it holds 29 rows, IDs 1 to 30 except 20. IncludeNoneDataRow prepends an ID 0
  ''' row named None, and a CreationBatch other than Nothing adds ID 20, giving up to 31 rows.
  ''' DataViewSQL holds the complete statement, and the four DataViewSQL_* columns hold that query
  ''' split into fields, base FROM, additional FROM and WHERE, which a caller can recombine.
  ''' </summary>
  Public Function GetCommonDataViewDataTable(Optional ByVal CreationBatch As String = Nothing, Optional ByVal IncludeNoneDataRow As Boolean = False) As DataTable
    Dim dtDataViews As New DataTable("CommonDataViews")
    ' Starts as three empty strings, but every view replaces the whole array with the four-element
    ' one its Parts function returns before any index is read. Index 3 therefore exists whenever
    ' it is accessed below.
    Dim arrDataViewParts(2) As String
    arrDataViewParts.SetValue("", 0)
    arrDataViewParts.SetValue("", 1)
    arrDataViewParts.SetValue("", 2)

    Try
      ' These column names are the keys every row assignment below uses, and any lookup by name
      ' depends on them. Renaming one means changing each Item call that uses it.
      Dim dcDataViewID As New DataColumn("DataViewID", GetType(Integer))
      Dim dcDataViewName As New DataColumn("DataViewName", GetType(String))
      Dim dcDataViewSQL As New DataColumn("DataViewSQL", GetType(String))
      Dim dcDataViewSQLFields As New DataColumn("DataViewSQL_Fields", GetType(String))
      Dim dcDataViewSQLFromBase As New DataColumn("DataViewSQL_From_Base", GetType(String))
      Dim dcDataViewSQLFromAdditional As New DataColumn("DataViewSQL_From_Additional", GetType(String))
      Dim dcDataViewSQLWhere As New DataColumn("DataViewSQL_Where", GetType(String))

      dtDataViews.Columns.Add(dcDataViewID)
      dtDataViews.Columns.Add(dcDataViewName)
      dtDataViews.Columns.Add(dcDataViewSQL)
      dtDataViews.Columns.Add(dcDataViewSQLFields)
      dtDataViews.Columns.Add(dcDataViewSQLFromBase)
      dtDataViews.Columns.Add(dcDataViewSQLFromAdditional)
      dtDataViews.Columns.Add(dcDataViewSQLWhere)

      Dim drDataView As DataRow = Nothing

      ' The None row uses ID 0, which no view below uses, so it passes the uniqueness check. Its
      ' SQL columns are empty strings rather than DBNull.
      If IncludeNoneDataRow Then
        drDataView = dtDataViews.NewRow
        drDataView.Item("DataViewID") = 0
        drDataView.Item("DataViewName") = "None"
        drDataView.Item("DataViewSQL") = ""
        drDataView.Item("DataViewSQL_Fields") = ""
        drDataView.Item("DataViewSQL_From_Base") = ""
        drDataView.Item("DataViewSQL_From_Additional") = ""
        drDataView.Item("DataViewSQL_Where") = ""
        dtDataViews.Rows.Add(drDataView)
        drDataView = Nothing
      End If

      'All Members
      drDataView = dtDataViews.NewRow
      ' Each block follows the same steps: new row, fixed ID and display name, full SQL from the
      ' public builder, then the four parts from the matching private Parts function. DataViewSQL
      ' is those same parts joined by the builder's format string. A new view must repeat this
      ' pattern with an unused ID, or the check at the end throws.
      drDataView.Item("DataViewID") = 1
      drDataView.Item("DataViewName") = "All Members"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllMembers()
      ' The returned array replaces the one held so far rather than being copied into it, which is
      ' why index 3 can be read on the next lines.
      arrDataViewParts = GetCommonDataView_AllMembers_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      ' Index 3 is the WHERE condition without the keyword. For the invoice-based views it is an
      ' empty string.
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Members And Main Contacts
      drDataView = dtDataViews.NewRow
      ' Views 2 to 6 add joins to the relations in which this profile is the related side; their
      ' parts differ only in the WHERE condition.
      drDataView.Item("DataViewID") = 2
      drDataView.Item("DataViewName") = "All Members And Main Contacts"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllMembersAndMainContactsSQL()
      arrDataViewParts = GetCommonDataView_AllMembersAndMainContactsSQL_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Members And Profiles Who Receive Communication
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 3
      drDataView.Item("DataViewName") = "All Members And Profiles Who Receive Communication"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllMembersAndProfilesWhoReceiveCommunicationSQL()
      arrDataViewParts = GetCommonDataView_AllMembersAndProfilesWhoReceiveCommunicationSQL_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Members And Primary Relations
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 4
      drDataView.Item("DataViewName") = "All Members And Primary Relations"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllMembersAndPrimaryRelationsSQL()
      arrDataViewParts = GetCommonDataView_AllMembersAndPrimaryRelationsSQL_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Individuals Who Receive Communication From A Member
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 5
      drDataView.Item("DataViewName") = "All Individuals Who Receive Communication From A Member"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllIndividualsWhoReceiveCommunicationFromAMember()
      arrDataViewParts = GetCommonDataView_AllIndividualsWhoReceiveCommunicationFromAMember_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Individuals Who Receive Communication From A Member Excluding The MainContact
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 6
      drDataView.Item("DataViewName") = "All Individuals Who Receive Communication From A Member Excluding The MainContact"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllIndividualsWhoReceiveCommunicationFromAMemberExcludingTheMainContact()
      arrDataViewParts = GetCommonDataView_AllIndividualsWhoReceiveCommunicationFromAMemberExcludingTheMainContact_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Unpaid Invoices
      drDataView = dtDataViews.NewRow
      ' Views 7 to 15 and 21 to 30 store an empty Where part, and their full SQL has no WHERE
      ' keyword. Their selection comes entirely from the additional FROM text supplied by
      ' IG_Invoice.
      drDataView.Item("DataViewID") = 7
      drDataView.Item("DataViewName") = "All Profiles With Unpaid Invoices"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithUnpaidInvoices()
      arrDataViewParts = GetCommonDataView_AllProfilesWithUnpaidInvoices_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Unpaid Invoices 30 Days Past Due
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 8
      drDataView.Item("DataViewName") = "All Profiles With Unpaid Invoices 30 Days Past Due"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithUnpaidInvoices30DaysPastDue()
      arrDataViewParts = GetCommonDataView_AllProfilesWithUnpaidInvoices30DaysPastDue_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Unpaid Invoices 60 Days Past Due
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 9
      drDataView.Item("DataViewName") = "All Profiles With Unpaid Invoices 60 Days Past Due"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithUnpaidInvoices60DaysPastDue()
      arrDataViewParts = GetCommonDataView_AllProfilesWithUnpaidInvoices60DaysPastDue_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Unpaid Invoices 90 Days Past Due
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 10
      drDataView.Item("DataViewName") = "All Profiles With Unpaid Invoices 90 Days Past Due"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithUnpaidInvoices90DaysPastDue()
      arrDataViewParts = GetCommonDataView_AllProfilesWithUnpaidInvoices90DaysPastDue_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Unpaid Invoices 120 Days Past Due
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 11
      drDataView.Item("DataViewName") = "All Profiles With Unpaid Invoices 120 Days Past Due"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithUnpaidInvoices120DaysPastDue()
      arrDataViewParts = GetCommonDataView_AllProfilesWithUnpaidInvoices120DaysPastDue_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Invoices Coming Due In The Next 7 Days
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 12
      drDataView.Item("DataViewName") = "All Profiles With Invoices Coming Due In The Next 7 Days"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext7Days()
      arrDataViewParts = GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext7Days_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Invoices Coming Due In The Next 14 Days
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 13
      drDataView.Item("DataViewName") = "All Profiles With Invoices Coming Due In The Next 14 Days"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext14Days()
      arrDataViewParts = GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext14Days_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Invoices Coming Due In The Next 30 Days
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 14
      drDataView.Item("DataViewName") = "All Profiles With Invoices Coming Due In The Next 30 Days"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext30Days()
      arrDataViewParts = GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext30Days_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Invoices Coming Due In The Next 60 Days
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 15
      drDataView.Item("DataViewName") = "All Profiles With Invoices Coming Due In The Next 60 Days"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext60Days()
      arrDataViewParts = GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext60Days_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Organizations
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 16
      drDataView.Item("DataViewName") = "All Organizations"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllOrganizations()
      arrDataViewParts = GetCommonDataView_AllOrganizations_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Individuals
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 17
      drDataView.Item("DataViewName") = "All Individuals"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllIndividuals()
      arrDataViewParts = GetCommonDataView_AllIndividuals_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Prospects
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 18
      drDataView.Item("DataViewName") = "All Prospects"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProspects()
      arrDataViewParts = GetCommonDataView_AllProspects_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All My Prospects
      drDataView = dtDataViews.NewRow
      ' The SQL stored in this row holds the number of the application user who is current when
      ' the table is built. A table kept and used later under another user still selects the first
      ' user's prospects.
      drDataView.Item("DataViewID") = 19
      drDataView.Item("DataViewName") = "All My Prospects"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllMyProspects()
      arrDataViewParts = GetCommonDataView_AllMyProspects_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Invoice From Creation Batch
      If CreationBatch IsNot Nothing Then
        ' Only a CreationBatch of Nothing leaves this row out, so a table built without a batch
        ' runs from ID 19 straight to 21. The batch text goes to both builders, and the Parts
        ' function doubles its single quotes before placing it in the WHERE clause.
        drDataView = dtDataViews.NewRow
        drDataView.Item("DataViewID") = 20
        drDataView.Item("DataViewName") = "All Profiles With Invoice From Creation Batch"
        drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithInvoiceFromCreationBatch(CreationBatch)
        arrDataViewParts = GetCommonDataView_AllProfilesWithInvoiceFromCreationBatch_Parts(CreationBatch)
        drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
        drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
        drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
        drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
        dtDataViews.Rows.Add(drDataView)
        drDataView = Nothing
      End If

      'All Profiles With Unpaid DUES Invoices
      drDataView = dtDataViews.NewRow
      ' Views 21 to 30 mirror the general invoice views but call IG_Invoice with True as the
      ' second argument. View 22 uses a 15-day period that has no general counterpart.
      drDataView.Item("DataViewID") = 21
      drDataView.Item("DataViewName") = "All Profiles With Unpaid DUES Invoices"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithUnpaidDuesInvoices()
      arrDataViewParts = GetCommonDataView_AllProfilesWithUnpaidDuesInvoices_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Unpaid Dues Invoices 15 Days Past Due
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 22
      drDataView.Item("DataViewName") = "All Profiles With Unpaid DUES Invoices 15 Days Past Due"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithUnpaidDuesInvoices15DaysPastDue()
      arrDataViewParts = GetCommonDataView_AllProfilesWithUnpaidDuesInvoices15DaysPastDue_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Unpaid DUES Invoices 30 Days Past Due
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 23
      drDataView.Item("DataViewName") = "All Profiles With Unpaid DUES Invoices 30 Days Past Due"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithUnpaidDuesInvoices30DaysPastDue()
      arrDataViewParts = GetCommonDataView_AllProfilesWithUnpaidDuesInvoices30DaysPastDue_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Unpaid DUES Invoices 60 Days Past Due
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 24
      drDataView.Item("DataViewName") = "All Profiles With Unpaid DUES Invoices 60 Days Past Due"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithUnpaidDuesInvoices60DaysPastDue()
      arrDataViewParts = GetCommonDataView_AllProfilesWithUnpaidDuesInvoices60DaysPastDue_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Unpaid DUES Invoices 90 Days Past Due
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 25
      drDataView.Item("DataViewName") = "All Profiles With Unpaid DUES Invoices 90 Days Past Due"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithUnpaidDuesInvoices90DaysPastDue()
      arrDataViewParts = GetCommonDataView_AllProfilesWithUnpaidDuesInvoices90DaysPastDue_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Unpaid DUES Invoices 120 Days Past Due
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 26
      drDataView.Item("DataViewName") = "All Profiles With Unpaid DUES Invoices 120 Days Past Due"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithUnpaidDuesInvoices120DaysPastDue()
      arrDataViewParts = GetCommonDataView_AllProfilesWithUnpaidDuesInvoices120DaysPastDue_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Unpaid DUES Invoices Coming Due In The Next 7 Days
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 27
      drDataView.Item("DataViewName") = "All Profiles With DUES Invoices Coming Due In The Next 7 Days"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext7Days()
      arrDataViewParts = GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext7Days_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Unpaid DUES Invoices Coming Due In The Next 14 Days
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 28
      drDataView.Item("DataViewName") = "All Profiles With DUES Invoices Coming Due In The Next 14 Days"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext14Days()
      arrDataViewParts = GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext14Days_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Unpaid Dues Invoices Coming Due In The Next 30 Days
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 29
      drDataView.Item("DataViewName") = "All Profiles With DUES Invoices Coming Due In The Next 30 Days"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext30Days()
      arrDataViewParts = GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext30Days_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      'All Profiles With Unpaid Dues Invoices Coming Due In The Next 60 Days
      drDataView = dtDataViews.NewRow
      drDataView.Item("DataViewID") = 30
      drDataView.Item("DataViewName") = "All Profiles With DUES Invoices Coming Due In The Next 60 Days"
      drDataView.Item("DataViewSQL") = GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext60Days()
      arrDataViewParts = GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext60Days_Parts()
      drDataView.Item("DataViewSQL_Fields") = arrDataViewParts(0)
      drDataView.Item("DataViewSQL_From_Base") = arrDataViewParts(1)
      drDataView.Item("DataViewSQL_From_Additional") = arrDataViewParts(2)
      drDataView.Item("DataViewSQL_Where") = arrDataViewParts(3)
      dtDataViews.Rows.Add(drDataView)
      drDataView = Nothing

      ' Scans the finished table and throws on the first DataViewID seen twice. ArrayList.IndexOf
      ' compares the boxed integers by value, so with IDs 1, 2, 2 the second 2 is found at index 1
      ' and the message names ID 2. The check runs only after every row is added, so a duplicate
      ' is reported for the table as a whole, not blocked at insertion.
      Dim alDataViewIDs As New ArrayList
      For Each drDataView In dtDataViews.Rows
        Dim intViewID As Integer = CInt(drDataView.Item("DataViewID"))
        If alDataViewIDs.IndexOf(intViewID) >= 0 Then
          Throw New Exception("All DataViewIDs must be unique. ID " & intViewID.ToString & " is declared more than once in the DataViewDataTable.")
        Else
          alDataViewIDs.Add(intViewID)
        End If
      Next
      alDataViewIDs = Nothing

    Catch ex As Exception
      ' Any failure, including the duplicate-ID exception, propagates to the caller, and no
      ' partially built table is returned.
      Throw ex
    End Try

    Return dtDataViews
  End Function

  ''' <summary>
  ''' Formats the four parts into one statement. The String array is passed as the format arguments,
  ''' so {0} to {3} take elements 0 to 3. For this view the result reads 'SELECT DISTINCT ... FROM
  ''' Profile Left Outer Join ...   WHERE  Profile.Inactive = 0 AND Profile.Member = 1 ', with
  ''' doubled spaces where a part starts with a space or the additional part is empty.
  ''' </summary>
  Public Function GetCommonDataView_AllMembers() As String
    Return String.Format("{0} FROM {1} {2} WHERE {3} ", GetCommonDataView_AllMembers_Parts)
  End Function

  ''' <summary>
  ''' The extra joins from the parts land between the base FROM and WHERE, so the aliases they
  ''' introduce, such as ProfileRelated, can be used in the filter.
  ''' </summary>
  Public Function GetCommonDataView_AllMembersAndMainContactsSQL() As String
    Return String.Format("{0} FROM {1} {2} WHERE {3} ", GetCommonDataView_AllMembersAndMainContactsSQL_Parts)
  End Function

  Public Function GetCommonDataView_AllMembersAndProfilesWhoReceiveCommunicationSQL() As String
    Return String.Format("{0} FROM {1} {2} WHERE {3} ", GetCommonDataView_AllMembersAndProfilesWhoReceiveCommunicationSQL_Parts)
  End Function

  Public Function GetCommonDataView_AllMembersAndPrimaryRelationsSQL() As String
    Return String.Format("{0} FROM {1} {2} WHERE {3} ", GetCommonDataView_AllMembersAndPrimaryRelationsSQL_Parts())
  End Function

  Public Function GetCommonDataView_AllIndividualsWhoReceiveCommunicationFromAMember() As String
    Return String.Format("{0} FROM {1} {2} WHERE {3} ", GetCommonDataView_AllIndividualsWhoReceiveCommunicationFromAMember_Parts())
  End Function

  Public Function GetCommonDataView_AllIndividualsWhoReceiveCommunicationFromAMemberExcludingTheMainContact() As String
    Return String.Format("{0} FROM {1} {2} WHERE {3} ", GetCommonDataView_AllIndividualsWhoReceiveCommunicationFromAMemberExcludingTheMainContact_Parts)
  End Function

  ''' <summary>
  ''' The format stops after {2}, so element 3 of the parts is never used and the statement has no
  ''' WHERE keyword. A condition placed in index 3 of an invoice Parts function would be dropped
  ''' here, and any restriction must come from the text IG_Invoice returns.
  ''' </summary>
  Public Function GetCommonDataView_AllProfilesWithUnpaidInvoices() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithUnpaidInvoices_Parts)
  End Function

  Public Function GetCommonDataView_AllProfilesWithUnpaidInvoices30DaysPastDue() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithUnpaidInvoices30DaysPastDue_Parts)
  End Function

  Public Function GetCommonDataView_AllProfilesWithUnpaidInvoices60DaysPastDue() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithUnpaidInvoices60DaysPastDue_Parts)
  End Function

  Public Function GetCommonDataView_AllProfilesWithUnpaidInvoices90DaysPastDue() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithUnpaidInvoices90DaysPastDue_Parts)
  End Function

  Public Function GetCommonDataView_AllProfilesWithUnpaidInvoices120DaysPastDue() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithUnpaidInvoices120DaysPastDue_Parts)
  End Function

  ''' <summary>
  ''' Coming-due views use the same three-placeholder format as the past-due ones.
  ''' </summary>
  Public Function GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext7Days() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext7Days_Parts)
  End Function
  Public Function GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext14Days() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext14Days_Parts)
  End Function
  Public Function GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext30Days() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext30Days_Parts)
  End Function
  Public Function GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext60Days() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext60Days_Parts)
  End Function

  ''' <summary>
  ''' The organization, individual and prospect builders keep the WHERE placeholder, because their
  ''' parts supply a filter on Profile flags.
  ''' </summary>
  Public Function GetCommonDataView_AllOrganizations() As String
    Return String.Format("{0} FROM {1} {2} WHERE {3} ", GetCommonDataView_AllOrganizations_Parts)
  End Function

  Public Function GetCommonDataView_AllIndividuals() As String
    Return String.Format("{0} FROM {1} {2} WHERE {3} ", GetCommonDataView_AllIndividuals_Parts)
  End Function

  Public Function GetCommonDataView_AllProspects() As String
    Return String.Format("{0} FROM {1} {2} WHERE {3} ", GetCommonDataView_AllProspects_Parts)
  End Function

  Public Function GetCommonDataView_AllMyProspects() As String
    Return String.Format("{0} FROM {1} {2} WHERE {3} ", GetCommonDataView_AllMyProspects_Parts)
  End Function

  ''' <summary>
  ''' Takes the raw batch value. Quoting and escaping happen in the Parts function, so callers pass
  ''' the batch text unescaped.
  ''' </summary>
  Public Function GetCommonDataView_AllProfilesWithInvoiceFromCreationBatch(CreationBatchNum As String) As String
    Return String.Format("{0} FROM {1} {2} WHERE {3} ", GetCommonDataView_AllProfilesWithInvoiceFromCreationBatch_Parts(CreationBatchNum))
  End Function

  ''' <summary>
  ''' The dues builders omit WHERE like the other invoice views, so index 3 from their parts is not
  ''' used.
  ''' </summary>
  Public Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoices() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithUnpaidDuesInvoices_Parts)
  End Function

  Public Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoices15DaysPastDue() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithUnpaidDuesInvoices15DaysPastDue_Parts)
  End Function

  Public Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoices30DaysPastDue() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithUnpaidDuesInvoices30DaysPastDue_Parts)
  End Function

  Public Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoices60DaysPastDue() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithUnpaidDuesInvoices60DaysPastDue_Parts)
  End Function

  Public Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoices90DaysPastDue() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithUnpaidDuesInvoices90DaysPastDue_Parts)
  End Function

  Public Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoices120DaysPastDue() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithUnpaidDuesInvoices120DaysPastDue_Parts)
  End Function

  Public Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext7Days() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext7Days_Parts)
  End Function
  Public Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext14Days() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext14Days_Parts)
  End Function
  Public Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext30Days() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext30Days_Parts)
  End Function
  Public Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext60Days() As String
    Return String.Format("{0} FROM {1} {2} ", GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext60Days_Parts)
  End Function

#Region "SQL Parts Functions"

  ''' <summary>
  ''' Each Parts function returns a four-element array, since Dim x(3) gives indices 0 to 3. Index 0
  ''' is the shared SELECT list, 1 the shared base FROM, 2 view-specific extra joins and 3 the WHERE
  ''' condition without the keyword. GetCommonDataViewDataTable reads all four indices, and every
  ''' Parts function fills each one, with an empty string where it has nothing to add.
  ''' </summary>
  Private Function GetCommonDataView_AllMembers_Parts() As String()
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    ' Called with the default False, as in every Parts function here, so the Member join attaches
    ' member records only for profiles flagged Member = 1.
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue("", 2)
    ' Inactive profiles are excluded along with non-members, so a profile with Member = 1 and
    ' Inactive = 1 does not appear.
    arrDataViewParts.SetValue(" Profile.Inactive = 0 AND Profile.Member = 1", 3)
    Return arrDataViewParts
  End Function

  ''' <summary>
  ''' Widens All Members to active profiles that are the main contact of a member, found through the
  ''' relations where this profile is the related side.
  ''' </summary>
  Private Function GetCommonDataView_AllMembersAndMainContactsSQL_Parts() As String()
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    ' PROFILERELATIONS2 needs its own alias because ProfileRelations is already joined in the base
    ' FROM, matched there on ProfileID to find this profile's own main contact. Here the match is
    ' on RelProfileID, so each row pairs this profile with a profile that lists it as a relation,
    ' and ProfileRelated is that other profile. RelationType is joined twice, once for each type
    ' column of the relation row.
    arrDataViewParts.SetValue(" Left Outer Join ProfileRelations PROFILERELATIONS2 ON Profile.ProfileID = PROFILERELATIONS2.RelProfileID " & _
              "Left Outer Join RelationType RelationType On PROFILERELATIONS2.RelationTypeID = RelationType.RelationTypeID " & _
              "Left Outer Join RelationType InvRelationType On PROFILERELATIONS2.InvRelationTypeID = InvRelationType.RelationTypeID " & _
              "Left Outer Join Profile ProfileRelated On PROFILERELATIONS2.ProfileID = ProfileRelated.ProfileID", 2)
    ' Every join is a left join, so a member with no relation rows still passes through
    ' Profile.Member = 1, while a non-member with none gets NULL for ProfileRelated.member and
    ' drops out. Example: a non-member individual who is the main contact of a member organization
    ' passes; the same person as a plain, non-main relation of that organization does not.
    arrDataViewParts.SetValue(" Profile.Inactive = 0 AND (Profile.Member = 1 or (ProfileRelated.member = 1 AND PROFILERELATIONS2.MainContact = 1))", 3)
    Return arrDataViewParts
  End Function

  ''' <summary>
  ''' Same joins as the main-contacts view; only the relation flag tested in WHERE differs.
  ''' </summary>
  Private Function GetCommonDataView_AllMembersAndProfilesWhoReceiveCommunicationSQL_Parts() As String()
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(" Left Outer Join ProfileRelations PROFILERELATIONS2 ON Profile.ProfileID = PROFILERELATIONS2.RelProfileID " & _
              "Left Outer Join RelationType RelationType On PROFILERELATIONS2.RelationTypeID = RelationType.RelationTypeID " & _
              "Left Outer Join RelationType InvRelationType On PROFILERELATIONS2.InvRelationTypeID = InvRelationType.RelationTypeID " & _
              "Left Outer Join Profile ProfileRelated On PROFILERELATIONS2.ProfileID = ProfileRelated.ProfileID", 2)
    ' A non-member qualifies when at least one relation row with a member on the other side has
    ' ReceivesCommunication = 1. One such row is enough; relations to non-members do not exclude
    ' the profile.
    arrDataViewParts.SetValue("Profile.Inactive = 0 And (Profile.Member = 1 Or (ProfileRelated.member = 1 And PROFILERELATIONS2.ReceivesCommunication = 1))", 3)
    Return arrDataViewParts
  End Function

  ''' <summary>
  ''' Same joins again, with a WHERE condition that accepts a primary relation through either type
  ''' column.
  ''' </summary>
  Private Function GetCommonDataView_AllMembersAndPrimaryRelationsSQL_Parts() As String()
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(" Left Outer Join ProfileRelations PROFILERELATIONS2 ON Profile.ProfileID = PROFILERELATIONS2.RelProfileID " & _
              "Left Outer Join RelationType RelationType On PROFILERELATIONS2.RelationTypeID = RelationType.RelationTypeID " & _
              "Left Outer Join RelationType InvRelationType On PROFILERELATIONS2.InvRelationTypeID = InvRelationType.RelationTypeID " & _
              "Left Outer Join Profile ProfileRelated On PROFILERELATIONS2.ProfileID = ProfileRelated.ProfileID ", 2)
    ' PrimaryRelation is tested on both RelationType and InvRelationType, so a relation counts
    ' whether the flag is set on its forward or its inverse type. The two inner OR branches differ
    ' only in which alias they read.
    arrDataViewParts.SetValue("Profile.Inactive = 0 And (Profile.Member = 1 Or ((ProfileRelated.member = 1 And InvRelationType.PrimaryRelation = 1) Or (ProfileRelated.member = 1 And RelationType.PrimaryRelation = 1)))", 3)
    Return arrDataViewParts
  End Function

  ''' <summary>
  ''' Unlike the views above, there is no Profile.Member = 1 alternative, so being a member does not
  ''' qualify a profile on its own.
  ''' </summary>
  Private Function GetCommonDataView_AllIndividualsWhoReceiveCommunicationFromAMember_Parts() As String()
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(" Left Outer Join ProfileRelations PROFILERELATIONS2 ON Profile.ProfileID = PROFILERELATIONS2.RelProfileID " & _
              "Left Outer Join RelationType RelationType On PROFILERELATIONS2.RelationTypeID = RelationType.RelationTypeID " & _
              "Left Outer Join RelationType InvRelationType On PROFILERELATIONS2.InvRelationTypeID = InvRelationType.RelationTypeID " & _
              "Left Outer Join Profile ProfileRelated On PROFILERELATIONS2.ProfileID = ProfileRelated.ProfileID", 2)
    ' Requires an active individual (OrgInd = 0) with at least one relation row whose other side
    ' is a member and whose ReceivesCommunication is 1. A member individual without such a
    ' relation is excluded, and organizations never appear.
    arrDataViewParts.SetValue("(Profile.Inactive = 0 And Profile.OrgInd = 0 And (ProfileRelated.member = 1 And PROFILERELATIONS2.ReceivesCommunication = 1))", 3)
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllIndividualsWhoReceiveCommunicationFromAMemberExcludingTheMainContact_Parts() As String()
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(" Left Outer Join ProfileRelations PROFILERELATIONS2 ON Profile.ProfileID = PROFILERELATIONS2.RelProfileID " & _
              "Left Outer Join RelationType RelationType On PROFILERELATIONS2.RelationTypeID = RelationType.RelationTypeID " & _
              "Left Outer Join RelationType InvRelationType On PROFILERELATIONS2.InvRelationTypeID = InvRelationType.RelationTypeID " & _
              "Left Outer Join Profile ProfileRelated On PROFILERELATIONS2.ProfileID = ProfileRelated.ProfileID", 2)
    ' MainContact = 0 is tested on the same relation row that carries ReceivesCommunication = 1,
    ' so the test is per relation. A person who is main contact for one member but a non-main
    ' recipient for another still qualifies through the second row.
    arrDataViewParts.SetValue("(Profile.Inactive = 0 And Profile.OrgInd = 0 And (ProfileRelated.member = 1 And PROFILERELATIONS2.ReceivesCommunication = 1 And PROFILERELATIONS2.MainContact = 0))", 3)
    Return arrDataViewParts
  End Function

  ''' <summary>
  ''' Leaves the WHERE slot empty and hands the invoice selection to IG_Invoice as additional FROM
  ''' text. The IG_Invoice instance exists only to produce that string and is released before
  ''' returning.
  ''' </summary>
  Private Function GetCommonDataView_AllProfilesWithUnpaidInvoices_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    ' PastDuePeriod.All with False is the general rather than dues variant. The 30-, 60-, 90- and
    ' 120-day functions below differ from this one only in the period value passed.
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.All, False), 2)
    ' Must stay empty, because the public builder for this view drops element 3 from its format.
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithUnpaidInvoices30DaysPastDue_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.Thirty, False), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithUnpaidInvoices60DaysPastDue_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.Sixty, False), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithUnpaidInvoices90DaysPastDue_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.Ninety, False), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithUnpaidInvoices120DaysPastDue_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.OneHundredTwenty, False), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function
  ''' <summary>
  ''' The None*DaysInFuture period values are all that separate the coming-due views from the
  ''' past-due ones; the rest of the function is identical.
  ''' </summary>
  Private Function GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext7Days_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.None7DaysInFuture, False), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext14Days_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.None14DaysInFuture, False), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext30Days_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.None30DaysInFuture, False), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithInvoicesComingDueInTheNext60Days_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.None60DaysInFuture, False), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllOrganizations_Parts() As String()
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue("", 2)
    ' Organizations are the active profiles with OrgInd = 1; unlike All Members, no Member filter
    ' applies.
    arrDataViewParts.SetValue("Profile.OrgInd = 1 And Profile.Inactive = 0 ", 3)
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllIndividuals_Parts() As String()
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue("", 2)
    ' OrgInd = 0 selects individuals, the counterpart of the organizations view among active
    ' profiles. A profile whose OrgInd is NULL matches neither view.
    arrDataViewParts.SetValue("Profile.OrgInd = 0 And Profile.Inactive = 0 ", 3)
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProspects_Parts() As String()
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue("", 2)
    ' Prospect = 1 selects regardless of Member, so a profile flagged as both member and prospect
    ' appears here and in All Members.
    arrDataViewParts.SetValue("Profile.Prospect = 1 And Profile.Inactive = 0 ", 3)
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllMyProspects_Parts() As String()
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue("", 2)
    ' Concatenates the current application user's number into the SQL as text. It is read from
    ' WC_ApplicationManager.ApplicationInstance when the parts are built and formatted under the
    ' thread culture the constructor set. The same prospect filter as All Prospects then keeps
    ' only profiles whose AssignedTo equals that number.
    arrDataViewParts.SetValue("Profile.Prospect = 1 And Profile.Inactive = 0 And Profile.AssignedTo = " & WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString, 3)
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithInvoiceFromCreationBatch_Parts(CreationBatchNum As String) As String()
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue("", 2)
    ' Matches profiles through a subquery over Invoice rather than a join, so a profile with
    ' several invoices in the batch still appears once. Single quotes are doubled so the value
    ' stays inside the quoted literal: B'7 becomes 'B''7'. BATCH_CREATION is trimmed before
    ' comparison but the argument is not, so ' 7' does not match a stored '7'. Unlike the other
    ' views, no Inactive filter applies.
    arrDataViewParts.SetValue("PROFILE.PROFILEID in (Select INVOICE.PROFILEID From Invoice Where LTRIM(RTRIM(BATCH_CREATION)) = '" & Replace(CreationBatchNum, "'", "''") & "') ", 3)
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoices_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    ' True as the second argument is the only difference from the general unpaid-invoices Parts
    ' function.
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.All, True), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoices15DaysPastDue_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    ' PastDuePeriod.Fifteen appears only in the dues views.
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.Fifteen, True), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoices30DaysPastDue_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.Thirty, True), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoices60DaysPastDue_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.Sixty, True), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoices90DaysPastDue_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.Ninety, True), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoices120DaysPastDue_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.OneHundredTwenty, True), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext7Days_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    ' The dues coming-due functions pair one-to-one with the general ones, passing the same
    ' None*DaysInFuture values with True.
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.None7DaysInFuture, True), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext14Days_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.None14DaysInFuture, True), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext30Days_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.None30DaysInFuture, True), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

  Private Function GetCommonDataView_AllProfilesWithUnpaidDuesInvoicesComingDueInTheNext60Days_Parts() As String()
    Dim infInvoices As New IG_Invoice
    Dim arrDataViewParts(3) As String
    arrDataViewParts.SetValue(GetProfileSelectorFields(), 0)
    arrDataViewParts.SetValue(GetProfileSelectorFromTableClause(), 1)
    arrDataViewParts.SetValue(infInvoices.GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(IG_Invoice.PastDuePeriod.None60DaysInFuture, True), 2)
    arrDataViewParts.SetValue("", 3)
    infInvoices = Nothing
    Return arrDataViewParts
  End Function

#End Region


End Class
