' Builds part of a profile browser form: it loads relation roles and relation types in the
' background to fill paired selector and filter drop-downs, and assembles the SQL that lists
' profiles. GetProfileSQLText joins three pieces: a column list from GetProfileFields, a WITH
' block from GetCtes, and FROM and WHERE text from other methods of the form. Each grid setting
' that adds a column referring to a CTE alias must also make GetCtes emit that CTE, so the two
' methods have to stay in step. The rest handles the affiliation and category code lists, their
' tooltips and an owner-drawn affiliation drop-down.
Imports BelreNo

Partial Public Class frmProfilesBrowser
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Fetches relation roles through the web API client on a worker thread and hands the result
    ''' back to the UI thread. Controls can only be touched from the UI thread, so the worker never
    ''' sets them directly.
    ''' </summary>
    Private Sub SetupProfileRelationRolesAsync()

        ' The busy flag stops a second call from starting another fetch while one is running.
        If mbol_loadingRelationRoles Then Return
        mbol_loadingRelationRoles = True
        Task.Factory.StartNew(Sub()
                                  Dim lst_ProfileRelationRoles As List(Of TeltaTia.WC_ProfileRelationRole)
                                  Dim client As New SyvaLio.WebAPIClient

                                  ' Runs on the worker thread, so a slow service call does not
                                  ' block the form.
                                  lst_ProfileRelationRoles = client.ProfileRelations.GetAllProfileRelationRoles()

                                  ' Sorting by Role makes both drop-downs list roles
                                  ' alphabetically. A null or empty result is passed on unchanged,
                                  ' and the finish method then hides the controls.
                                  If lst_ProfileRelationRoles IsNot Nothing AndAlso lst_ProfileRelationRoles.Any Then
                                      lst_ProfileRelationRoles =
                                          lst_ProfileRelationRoles.OrderBy(Function(x) x.Role).ToList
                                  End If

                                  ' BeginInvoke queues SetupProfileRelationRolesFinish on the UI
                                  ' thread. If the form has already closed, the call throws, and
                                  ' the empty Catch discards that error.
                                  Try
                                      Me.BeginInvoke(Sub() Me.SetupProfileRelationRolesFinish(lst_ProfileRelationRoles))
                                  Catch
                                      ' catch this exception if the form has been closed by the time the thread returns
                                  End Try
                              End Sub)

    End Sub

    ''' <summary>
    ''' Runs on the UI thread. It fills the "related to member" selector and the "include profiles
    ''' with" filter from one role list, or hides both when there are no roles.
    ''' </summary>
    Private Sub SetupProfileRelationRolesFinish(roles As List(Of TeltaTia.WC_ProfileRelationRole))

        ' Null and empty lists both take the Else branch, so users never see an empty drop-down.
        If roles IsNot Nothing AndAlso roles.Any Then
            Dim lst_roleSelector As New List(Of TeltaTia.WC_ProfileRelationRole)
            Dim lst_roleFilter As New List(Of TeltaTia.WC_ProfileRelationRole)

            ' Each list starts with a placeholder whose ID is 0. A selected value of 0 therefore
            ' means nothing is chosen: "-- Select --" for the selector and "-- Any --" for the
            ' filter.
            lst_roleSelector.Add(New TeltaTia.WC_ProfileRelationRole With {.Descr = "", .Role = "-- Select --", .ID = 0})
            lst_roleFilter.Add(New TeltaTia.WC_ProfileRelationRole With {.Descr = "", .Role = "-- Any --", .ID = 0})
            ' Each combo gets its own list object. A combo bound to a list shares that list's
            ' currency position, so one shared list would make changing one combo move the other.
            lst_roleSelector.AddRange(roles)
            lst_roleFilter.AddRange(roles)
            ' DisplayMember and ValueMember are set before DataSource, so the combo shows Role and
            ' returns ID as soon as it binds.
            ddRelatedToMemberRelationRole.DisplayMember = "Role"
            ddRelatedToMemberRelationRole.ValueMember = "ID"
            ddRelatedToMemberRelationRole.DataSource = lst_roleSelector
            ddIncludeProfileWithRelationRole.DisplayMember = "Role"
            ddIncludeProfileWithRelationRole.ValueMember = "ID"
            ddIncludeProfileWithRelationRole.DataSource = lst_roleFilter

            lblRelatedToMemberRelationRole.Visible = True
            ddRelatedToMemberRelationRole.Visible = True
            lblIncludeProfileWithRelationRole.Visible = True
            ddIncludeProfileWithRelationRole.Visible = True
            ddRelatedToMemberRelationRole.Enabled = True
            ddIncludeProfileWithRelationRole.Enabled = True
            ' Index 0 is the placeholder, so both combos start on value 0.
            ddRelatedToMemberRelationRole.SelectedIndex = 0
            ddIncludeProfileWithRelationRole.SelectedIndex = 0
        Else
            ' With no roles to choose, the labels are hidden and the combos are hidden and
            ' disabled.
            lblRelatedToMemberRelationRole.Visible = False
            ddRelatedToMemberRelationRole.Visible = False
            lblIncludeProfileWithRelationRole.Visible = False
            ddIncludeProfileWithRelationRole.Visible = False
            ddRelatedToMemberRelationRole.Enabled = False
            ddIncludeProfileWithRelationRole.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as SetupProfileRelationRolesAsync, but it loads relation types through
    ''' WC_RelationTypeManager and uses its own busy flag. Roles and types can therefore load at the
    ''' same time.
    ''' </summary>
    Private Sub SetupProfileRelationTypesAsync()

        If mbol_loadingRelationTypes Then Return
        mbol_loadingRelationTypes = True
        Task.Factory.StartNew(Sub()
                                  Dim lst_RelationTypes As List(Of WelviNo.WC_RelationType)
                                  Dim mgr As New BelreNo.WC_RelationTypeManager

                                  lst_RelationTypes = mgr.GetRelationTypes()

                                  If lst_RelationTypes IsNot Nothing AndAlso lst_RelationTypes.Any Then
                                      lst_RelationTypes =
                                          lst_RelationTypes.OrderBy(Function(x) x.RelationType).ToList
                                  End If

                                  Try
                                      Me.BeginInvoke(Sub() Me.SetupProfileRelationTypesFinish(lst_RelationTypes))
                                  Catch
                                      ' catch this exception if the form has been closed by the time the thread returns
                                  End Try
                              End Sub)

    End Sub

    ''' <summary>
    ''' Fills the relation-type selector and filter combos. Each combo shows RelationType and
    ''' returns RelationTypeId, and the placeholder ID 0 works as it does for roles. When no types
    ''' come back, both combos and their labels are hidden and disabled.
    ''' </summary>
    Private Sub SetupProfileRelationTypesFinish(relationTypes As List(Of WelviNo.WC_RelationType))

        If relationTypes IsNot Nothing AndAlso relationTypes.Any Then
            Dim lst_typeSelectors As New List(Of WelviNo.WC_RelationType)
            Dim lst_typeFilters As New List(Of WelviNo.WC_RelationType)

            lst_typeSelectors.Add(New WelviNo.WC_RelationType With {.RelationTypeId = 0, .RelationType = "-- Select --", .RelationDescr = ""})
            lst_typeFilters.Add(New WelviNo.WC_RelationType With {.RelationTypeId = 0, .RelationType = "-- Any --", .RelationDescr = ""})
            lst_typeSelectors.AddRange(relationTypes)
            lst_typeFilters.AddRange(relationTypes)
            ddRelatedToMemberRelationType.DisplayMember = "RelationType"
            ddRelatedToMemberRelationType.ValueMember = "RelationTypeId"
            ddRelatedToMemberRelationType.DataSource = lst_typeSelectors
            ddIncludeProfileWithRelationType.DisplayMember = "RelationType"
            ddIncludeProfileWithRelationType.ValueMember = "RelationTypeId"
            ddIncludeProfileWithRelationType.DataSource = lst_typeFilters

            lblRelatedToMemberRelationType.Visible = True
            ddRelatedToMemberRelationType.Visible = True
            lblIncludeProfileWithRelationType.Visible = True
            ddIncludeProfileWithRelationType.Visible = True
            ddRelatedToMemberRelationType.Enabled = True
            ddIncludeProfileWithRelationType.Enabled = True
            ddRelatedToMemberRelationType.SelectedIndex = 0
            ddIncludeProfileWithRelationType.SelectedIndex = 0
        Else
            lblRelatedToMemberRelationType.Visible = False
            ddRelatedToMemberRelationType.Visible = False
            lblIncludeProfileWithRelationType.Visible = False
            ddIncludeProfileWithRelationType.Visible = False
            ddRelatedToMemberRelationType.Enabled = False
            ddIncludeProfileWithRelationType.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Turns the checked profile types into an IN condition on Profile.ProfileTypeID. The text has
    ''' no leading WHERE or AND, so the caller must join it. With nothing checked it returns an
    ''' empty string.
    ''' </summary>
    Private Function GetProfileTypeWhereClause() As String

        Dim lstr_profileTypeWhere As String = ""
        Dim lst_profileTypeIDs As New List(Of Integer)
        Dim intCount As Integer = 0

        If chklstProfileTypes.CheckedItems.Count >= 1 Then
            ' The item is late-bound, so each checked item must expose an Id property; otherwise
            ' this fails at run time.
            For Each item In chklstProfileTypes.CheckedItems
                lst_profileTypeIDs.Add(item.Id)
            Next
        End If

        If lst_profileTypeIDs.Count > 0 Then
            lstr_profileTypeWhere = " Profile.ProfileTypeID in ( " & WC_ListHelper.ConvertListOfIntegerToCSV(lst_profileTypeIDs) & ")"
        End If

        Return lstr_profileTypeWhere
    End Function

    ''' <summary>
    ''' Builds the extra filter for HBA associations from the HBA selector's choices. It returns an
    ''' empty string when the association is not HBA or nothing is selected.
    ''' </summary>
    Private Function GetHbaWhere() As String

        Dim strHbaWhere As String = ""

        If WC_AssociationInfoManager.IsHba Then
            If mobj_HbaProfileSelector.HasSelections Then

                ' Starting with "(1=1" lets every optional condition begin with " And", whichever
                ' of them are present. With only membership types 2 and 5 chosen, the result reads
                ' as (1=1 And ...[MemberTypeCode] in ( 2,5 )), with the closing parenthesis added
                ' at the end.
                strHbaWhere = "(1=1"

                If mobj_HbaProfileSelector.SelectedMembershipTypeIds.Count > 0 Then
                    strHbaWhere = strHbaWhere &
                             " And VertHba_ProfileData.[MemberTypeCode] in ( " & WC_ListHelper.ConvertListOfIntegerToCSV(mobj_HbaProfileSelector.SelectedMembershipTypeIds) & ")"
                End If

                ' A profile matches when its primary, secondary or tertiary business activity code
                ' is in the selected list. The three tests are joined with OR inside their own
                ' parentheses, so they count as a single AND term.
                If mobj_HbaProfileSelector.SelectedBusinessActivitiyIds.Count > 0 Then
                    strHbaWhere = strHbaWhere & " And ("
                    strHbaWhere = strHbaWhere & " VertHba_ProfileData.[PrimaryBusActivityCode] in ( " & WC_ListHelper.ConvertListToCommaSeperatedString(mobj_HbaProfileSelector.SelectedBusinessActivitiyIds, True) & ")"
                    strHbaWhere = strHbaWhere & " OR "
                    strHbaWhere = strHbaWhere & " VertHba_ProfileData.[SecondaryBusActivityCode] in ( " & WC_ListHelper.ConvertListToCommaSeperatedString(mobj_HbaProfileSelector.SelectedBusinessActivitiyIds, True) & ")"
                    strHbaWhere = strHbaWhere & " OR "
                    strHbaWhere = strHbaWhere & " VertHba_ProfileData.[TertiaryBusActivityCode] in ( " & WC_ListHelper.ConvertListToCommaSeperatedString(mobj_HbaProfileSelector.SelectedBusinessActivitiyIds, True) & ")"
                    strHbaWhere = strHbaWhere & " )"
                End If
                If mobj_HbaProfileSelector.SelectedMembershipStatuses.Count > 0 Then
                    strHbaWhere = strHbaWhere &
                             " And VertHba_ProfileData.[MembershipStatusCode] in ( " & WC_ListHelper.ConvertListOfIntegerToCSV(mobj_HbaProfileSelector.SelectedMembershipStatuses) & ")"
                End If
                If mobj_HbaProfileSelector.SelectedDollarVolumeIds.Count > 0 Then
                    strHbaWhere = strHbaWhere &
                             " And VertHba_ProfileData.[DollarVolumeCode] in ( " & WC_ListHelper.ConvertListOfIntegerToCSV(mobj_HbaProfileSelector.SelectedDollarVolumeIds) & ")"
                End If
                If mobj_HbaProfileSelector.SelectedNumberOfUnitIds.Count > 0 Then
                    strHbaWhere = strHbaWhere &
                             " And VertHba_ProfileData.[NumberOfUnitsCode] in ( " & WC_ListHelper.ConvertListOfIntegerToCSV(mobj_HbaProfileSelector.SelectedNumberOfUnitIds) & ")"
                End If

                ' Closes the parenthesis opened by "(1=1". This runs only inside the HasSelections
                ' branch, so the parentheses always balance.
                strHbaWhere = strHbaWhere & ")"

            End If
        End If

        'Return
        GetHbaWhere = strHbaWhere

    End Function

    ''' <summary>
    ''' Clicking an entry in the include list removes it. Selection works as the delete action for
    ''' these lists.
    ''' </summary>
    Private Sub lstIncludeAffCode_SelectedIndexChanged(sender As Object, e As EventArgs)
        Me.lstIncludeAffCode.Items.Remove(Me.lstIncludeAffCode.SelectedItem)
    End Sub

    Private Sub lstExcludeAffCodes_SelectedIndexChanged(sender As Object, e As EventArgs)
        Me.lstExcludeAffCode.Items.Remove(Me.lstExcludeAffCode.SelectedItem)
    End Sub


    ''' <summary>
    ''' Clicking a category code removes it from the include list. The other code-list handlers here
    ''' follow the same pattern.
    ''' </summary>
    Private Sub lstIncludeCatCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstIncludeCatCode.SelectedIndexChanged
        Me.lstIncludeCatCode.Items.Remove(Me.lstIncludeCatCode.SelectedItem)
    End Sub

    Private Sub lstExcludeCatCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstExcludeCatCode.SelectedIndexChanged
        Me.lstExcludeCatCode.Items.Remove(Me.lstExcludeCatCode.SelectedItem)
    End Sub

    Private Sub lstIncludeSubCatCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstIncludeSubCatCode.SelectedIndexChanged
        Me.lstIncludeSubCatCode.Items.Remove(Me.lstIncludeSubCatCode.SelectedItem)
    End Sub

    Private Sub lstExcludeSubCatCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstExcludeSubCatCode.SelectedIndexChanged
        Me.lstExcludeSubCatCode.Items.Remove(Me.lstExcludeSubCatCode.SelectedItem)
    End Sub

    ''' <summary>
    ''' Builds the full profile SQL with no ID list and no row limit. It shows the SQL in a message
    ''' box, copies it to the clipboard and puts it in txtSQL.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Dim strSQL As String = GetProfileSQLText
        MessageBox.Show(strSQL)
        Clipboard.SetDataObject(strSQL)
        txtSQL.Text = strSQL
    End Sub


    ''' <summary>
    ''' Assembles the complete query: WITH block, then SELECT fields, FROM, WHERE, and ordering by
    ''' Profile.ASF. The optional ID list and row limit are passed on to the where clause and the
    ''' SELECT.
    ''' </summary>
    Private Function GetProfileSQLText(Optional aryProfileIDs As ArrayList = Nothing, Optional recordsToSelect As Int32? = Nothing) As String

        Dim strProfileFields As String
        strProfileFields = GetProfileFields()
        If recordsToSelect.HasValue Then
            ' Puts TOP n just after "SELECT DISTINCT ", which is 16 characters long. With n = 50,
            ' "SELECT DISTINCT Profile.X" becomes "SELECT DISTINCT TOP 50 Profile.X". This relies
            ' on the text from GetProfileFields containing that phrase.
            strProfileFields = strProfileFields.Insert((strProfileFields.ToUpper.IndexOf("SELECT DISTINCT ") + 16), $"TOP {recordsToSelect} ")
        End If

        Dim strSQL As String
        strSQL = strProfileFields & " From " & GetFromTableClause()
        ' The CTE block is placed before the SELECT, because in SQL a WITH clause must come before
        ' the statement that uses it. When no CTEs are needed it is an empty string and only a
        ' leading space is added.
        strSQL = GetCtes(aryProfileIDs) & " " & strSQL

        ' Both branches call GetWhereClause with the same value, since aryProfileIDs is Nothing in
        ' the Else branch.
        If Not aryProfileIDs Is Nothing Then
            strSQL = strSQL & GetWhereClause(aryProfileIDs)
        Else
            strSQL = strSQL & GetWhereClause(Nothing)
        End If

        strSQL = strSQL & " Order By Profile.ASF ASC"

        GetProfileSQLText = strSQL

    End Function

    ''' <summary>
    ''' Returns a single WITH clause holding one CTE for each optional grid column that needs
    ''' aggregated or ranked data, or an empty string when none is enabled. The CTE names must match
    ''' the aliases used in GetProfileFields and, presumably, the joins made by GetFromTableClause.
    ''' </summary>
    Private Function GetCtes(Optional aryProfileIDs As ArrayList = Nothing) As String
        Dim listCtes As List(Of String) = New List(Of String)()
        Dim profileFilterCte As String = ""
        Dim hasProfileFilter As Boolean = False

        ' ProfileFilterCte is added only when profileFilterCte holds text. It is added first
        ' because every later CTE then limits itself with IN (SELECT ProfileId FROM
        ' ProfileFilterCte), and a CTE can only refer to ones defined before it.
        If Not String.IsNullOrWhiteSpace(profileFilterCte) Then
            hasProfileFilter = True
            listCtes.Add($"ProfileFilterCte AS (SELECT ProfileId FROM Profile WHERE {profileFilterCte})")
        End If

        ' Related org name, primary role
        If mobj_ProfileSelectorGridSettings.ShowRelatedOrganization OrElse mobj_ProfileSelectorGridSettings.ShowRole Then
            ' Ranks each profile's primary-relation links to organizations by MainContact. RowNum
            ' 1 is the first row per profile. The self-join finds the reverse relation, so that
            ' Role is the one recorded on the reverse link. This CTE is built when either the
            ' related organization or the role column is shown, because both columns read from it.
            Dim relatedOrganizationCte As String = "RelatedOrganizationCte AS(" & "SELECT ProfileRelations.ProfileId, Profile.ReportName AS RelatedOrganization, " &
                "Row_number() OVER (Partition BY ProfileRelations.ProfileId ORDER BY ProfileRelations.MainContact) AS RowNum, ProfileRelationRole.Role" &
                " FROM ProfileRelations" &
                " INNER JOIN RelationType ON ProfileRelations.RelationTypeID = RelationType.RelationTypeId" &
                " INNER JOIN Profile ON ProfileRelations.RelProfileID = Profile.ProfileId" &
                " LEFT OUTER JOIN ProfileRelations AS ChildRelation ON " &
                "ProfileRelations.ProfileID = ChildRelation.RelProfileID " &
                "AND ProfileRelations.RelProfileID = ChildRelation.ProfileID " &
                "AND ProfileRelations.RelationTypeID = ChildRelation.InvRelationTypeID " &
                "AND ProfileRelations.InvRelationTypeID = ChildRelation.RelationTypeID" &
                " LEFT OUTER JOIN ProfileRelationRole ON ChildRelation.RoleID = ProfileRelationRole.ID" &
                $" WHERE RelationType.PrimaryRelation = 1 AND OrgInd = 1 {If(hasProfileFilter, "AND ProfileRelations.ProfileId IN (SELECT ProfileId FROM ProfileFilterCte)", "")})"

            listCtes.Add(relatedOrganizationCte)
        End If

        ' Non-dues billings
        If mobj_ProfileSelectorGridSettings.ShowNonDuesBillings Then
            ' Sums YearlyAmount per profile over active billings whose revenue item has DuesType
            ' 0.
            Dim nonDuesBillingCte As String = " NonDuesAnualCte AS (" &
                "SELECT SUM(Billing.YearlyAmount) AS NonDuesBillings, Billing.ProfileID" &
                " FROM Billing" &
                " INNER JOIN RevenueItems ON Billing.ItemNUm = RevenueItems.ItemNum" &
                " WHERE RevenueItems.DuesType = 0" &
                $" AND Billing.Inactive = 0 {If(hasProfileFilter, "AND Billing.ProfileID IN (SELECT ProfileId FROM ProfileFilterCte)", "")}" &
                " GROUP BY Billing.ProfileID" &
            ")"

            listCtes.Add(nonDuesBillingCte)
        End If

        ' Dues payments
        If mobj_ProfileSelectorGridSettings.ShowDuesDatePaid Then
            ' Takes the latest payment ApplyDate per profile among invoice lines whose revenue
            ' item has DuesType 1.
            Dim duesPaymentsCte As String = " LastDuesPaymentsCte AS (" &
                "SELECT MAX(InvoicePayments.ApplyDate) AS DuesDatePaid, Invoice.ProfileID" &
                " FROM InvoiceLineItem" &
                " INNER JOIN InvoicePayments ON InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineItemID" &
                " INNER JOIN RevenueItems ON InvoiceLineItem.ItemNum = RevenueItems.ItemNum" &
                " INNER JOIN Invoice ON InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum" &
                $" WHERE RevenueItems.DuesType = 1 {If(hasProfileFilter, "AND Invoice.ProfileID IN (SELECT ProfileId FROM ProfileFilterCte)", "")}" &
                " GROUP BY Invoice.ProfileID" &
            ")"

            listCtes.Add(duesPaymentsCte)
        End If

        ' Dues anchor month
        If mobj_ProfileSelectorGridSettings.ShowDuesAnchorMonth Then
            ' Turns the largest AnchorMonth number into a month name by adding that many months to
            ' SQL Server date -1, which is 1899-12-31. AnchorMonth 3 gives 1900-03-31, which is
            ' "March". AnchorMonth 2 gives 1900-02-28, which is "February".
            Dim duesAnchorMonthCte As String = " DuesAnchorMonthsCte AS (" &
                "SELECT DateName( month , DateAdd( month , MAX(Billing.AnchorMonth) , -1 ) ) AS DuesAnchorMonth, Billing.ProfileID" &
                " FROM Billing" &
                " INNER JOIN RevenueItems ON Billing.ItemNUm = RevenueItems.ItemNum" &
                " WHERE RevenueItems.DuesType = 1" &
                $" AND Billing.Inactive = 0 {If(hasProfileFilter, "AND Billing.ProfileID IN (SELECT ProfileId FROM ProfileFilterCte)", "")}" &
                " GROUP BY Billing.ProfileID" &
            ")"

            listCtes.Add(duesAnchorMonthCte)
        End If

        ' Sum of amount due
        If mobj_ProfileSelectorGridSettings.ShowSumofAmountDue Then
            ' Totals AdjustedAmountDue per profile from the calculated-fields view and rounds it
            ' to two decimals. This CTE has a WHERE clause only when the profile filter is used.
            Dim sumAmountDueCte As String = " AmountDueTotalsCte AS (" &
                "SELECT ROUND(SUM(AdjustedAmountDue),2) AS SumOfAmountDue, Invoice.ProfileID" &
                " FROM InvoiceLineItem_CalculatedFields_View" &
                " INNER JOIN InvoiceLineItem ON InvoiceLineItem_CalculatedFields_View.InvoiceLineItem_LineItemId = InvoiceLineItem.LineItemID" &
                " INNER JOIN Invoice ON InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum" &
                $" {If(hasProfileFilter, " WHERE Invoice.ProfileID IN (SELECT ProfileId FROM ProfileFilterCte)", "")}" &
                " GROUP BY Invoice.ProfileID" &
            ")"

            listCtes.Add(sumAmountDueCte)
        End If

        ' Last event attended
        If mobj_ProfileSelectorGridSettings.ShowLastEventAttended Then
            ' Numbers each profile's attended past events from newest to oldest. The row with
            ' RowNum 1 holds the last event attended.
            Dim attendedEventsCte As String = " AttendedEventsCte AS (" &
                "SELECT EventList.EventName AS LastEventAttended, EventAttendees.ProfileID, " &
                "ROW_NUMBER() OVER (PARTITION BY EventAttendees.ProfileID ORDER BY EventList.EventDate DESC) AS RowNum, EventAttendees.EventID" &
                " FROM EventAttendees" &
                " INNER JOIN EventList ON EventAttendees.EventID = EventList.EventId" &
                " WHERE EventAttendees.Attended = 1 " &
                $" {If(hasProfileFilter, " AND EventAttendees.ProfileID IN (SELECT ProfileId FROM ProfileFilterCte)", "")}" &
                " AND EventList.EventDate < GETDATE())"

            listCtes.Add(attendedEventsCte)
        End If

        ' Last event signed up for
        If mobj_ProfileSelectorGridSettings.ShowLastEventSignedUpfor Then
            ' Does the same ranking for sign-ups: RowNum 1 is the most recent event before now
            ' that the profile signed up for.
            Dim eventSignUpsCte As String = " EventSignUpsCte as (" &
                "SELECT EventList.EventName AS LastEventSignedUpFor, EventSignUps.ProfileID, EventSignUps.EventID, ROW_NUMBER() OVER " &
                "(PARTITION BY EventSignUps.ProfileID ORDER BY EventList.EventDate DESC) AS RowNum" &
                " FROM EventSignUps INNER JOIN EventList ON EventSignUps.EventID = EventList.EventId" &
                " WHERE " & $" (EventList.EventDate < getdate()) {If(hasProfileFilter, " AND EventSignUps.ProfileID IN (SELECT ProfileId FROM ProfileFilterCte)", "")})"

            listCtes.Add(eventSignUpsCte)
        End If

        ' Events past 12 months
        If mobj_ProfileSelectorGridSettings.ShowEventsPast12Months Then
            ' Adds two CTEs in one string. EventsPreAggregate merges attended and signed-up
            ' events, and UNION drops duplicate event and profile pairs, so attending an event you
            ' signed up for counts once. EventsAggregate then counts distinct events per profile.
            ' DATEDIFF counts month boundaries: an event dated the 31st of one January, checked on
            ' the 1st of the next January, gives 12 and is included. Future dates give negative
            ' values, so they also pass the test.
            Dim eventsPast12MonthsCte As String = " EventsPreAggregate as (" &
                "SELECT EventAttendees.EventId, EventAttendees.ProfileId" &
                " FROM EventAttendees" &
                " INNER JOIN EventList ON EventAttendees.EventID = EventList.EventId" &
                $" WHERE {If(hasProfileFilter, "EventAttendees.ProfileID IN (SELECT ProfileId FROM ProfileFilterCte) AND", "")} DATEDIFF(MM,EventList.EventDate, GETDATE()) <= 12" &
                " UNION SELECT EventSignUps.EventId, EventSignUps.ProfileId" &
                " FROM EventSignUps" &
                " INNER JOIN EventList ON EventSignUps.EventID = EventList.EventId " &
                $" WHERE {If(hasProfileFilter, "EventSignUps.ProfileID IN (SELECT ProfileId FROM ProfileFilterCte) AND", "")} DATEDIFF(MM,EventList.EventDate, GETDATE()) <= 12)," &
                " EventsAggregate AS ( " &
                "SELECT COUNT(DISTINCT EventId) AS EventsPast12Months, ProfileId FROM EventsPreAggregate GROUP BY ProfileId )"

            listCtes.Add(eventsPast12MonthsCte)
        End If

        ' Referrals past 12 months
        If mobj_ProfileSelectorGridSettings.ShowReferralsPast12Months Then
            ' Sums ReferralCount per profile for referral dates whose month difference from today
            ' is at most 12. It uses the same month-boundary counting as the events CTE.
            Dim referralsPast12MonthsCte As String = " ReffaralCountCte AS (" &
                "SELECT ProfileId, " &
                " SUM(ReferralCount) AS ReferralsPast12Months" &
                " FROM ReferralSummary" &
                " WHERE DATEDIFF(MM, ReferralSummary.ReferralDate, GETDATE()) <= 12" &
                $" {If(hasProfileFilter, " AND ReferralSummary.ProfileID IN (SELECT ProfileId FROM ProfileFilterCte)", "")}" &
                " GROUP BY ProfileID)"

            listCtes.Add(referralsPast12MonthsCte)
        End If

        ' Last login date
        If mobj_ProfileSelectorGridSettings.ShowLastLoginDate Then
            ' Takes the latest ReferralDate per profile among ReferralSummary rows of type 'ML',
            ' and exposes it as LastLoginDate.
            Dim lastLoginCte As String = " LastLoginCte AS (" &
                "SELECT ProfileId, MAX(ReferralDate) AS LastLoginDate" &
                " FROM ReferralSummary" &
                " WHERE ReferralType = 'ML'" &
                $" {If(hasProfileFilter, " AND ReferralSummary.ProfileID IN (SELECT ProfileId FROM ProfileFilterCte)", "")}" &
                " GROUP BY ProfileID)"

            listCtes.Add(lastLoginCte)
        End If

        ' Last contact
        If mobj_ProfileSelectorGridSettings.ShowLastContactDate OrElse mobj_ProfileSelectorGridSettings.ShowLastContactType Then
            ' Ranks each profile's contacts from newest to oldest, so that RowNum 1 gives both the
            ' last contact date and the last contact type. It is built when either column is
            ' shown.
            Dim contactCte As String = " ContactCte AS (" &
                "SELECT ProfileId, ContactDate AS LastContactDate, ContactType AS LastContactType, ROW_NUMBER() OVER (PARTITION BY ProfileId ORDER BY ContactDate DESC) AS RowNum" &
                " FROM Contact" &
                $" {If(hasProfileFilter, " WHERE Contact.ProfileID IN (SELECT ProfileId FROM ProfileFilterCte)", "")}" &
            ")"

            listCtes.Add(contactCte)
        End If

        ' Contacts past 12 months
        If mobj_ProfileSelectorGridSettings.ShowContactsPast12Months Then
            ' Counts each profile's contacts whose ContactDate is within 12 months by DATEDIFF.
            Dim contacts12Cte As String = " ContactSumCte AS (" &
                "SELECT COUNT(1) ContactsPast12Months, ProfileId" &
                " FROM Contact" &
                " WHERE DATEDIFF(MM, ContactDate, GETDATE())<=12" &
                $" {If(hasProfileFilter, " WHERE Contact.ProfileID IN (SELECT ProfileId FROM ProfileFilterCte)", "")}" &
                " GROUP BY ProfileID)"

            listCtes.Add(contacts12Cte)
        End If

        ' Combine all CTEs into a full statement
        If listCtes.Any() Then
            ' Each CTE text already includes its own name and parentheses, so joining them with
            ' commas after a single WITH makes a valid list.
            Return "WITH " & String.Join(", ", listCtes)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Starts from the shared profile selector column list, then appends one column for each
    ''' enabled grid setting, each with a leading comma. Columns taken from a CTE or view only work
    ''' if the matching CTE from GetCtes or the view is in the FROM text.
    ''' </summary>
    Private Function GetProfileFields() As String

        Dim cvs As New IG_CommonDataViews
        Dim strSQL As String
        strSQL = cvs.GetProfileSelectorFields

        ' The unit count appears only for apartment associations. ISNULL turns profiles with no
        ' units row into 0.
        If WC_AssociationInfoManager.IsApartmentAssociation Then
            If Me.mobj_ProfileSelectorGridSettings.ShowUnits Then
                strSQL = strSQL & ", ISNULL(Profile_VelvetixNumberOfUnits_View.NumberOfUnits, 0) AS NumberOfUnits"
            End If
        End If

        If Me.mobj_ProfileSelectorGridSettings.ShowProfileType Then
            strSQL = strSQL & ", ProfileType.Name AS ProfileTypeName"
        End If

        If mobj_ProfileSelectorGridSettings.ShowManagementCompany Then
            strSQL = strSQL & ", VertAptAssoc_Property_View.ManagementCompanyNames"
        End If

        If mobj_ProfileSelectorGridSettings.ShowOwner Then
            strSQL = strSQL & ", VertAptAssoc_Property_View.OwnerNames"
        End If

        ' Role and RelatedOrganization both come from RelatedOrganizationCte. GetCtes emits it
        ' when either setting is on, so either column can be shown alone.
        If mobj_ProfileSelectorGridSettings.ShowRole Then
            strSQL = strSQL & ", RelatedOrganizationCte.Role"
        End If

        If mobj_ProfileSelectorGridSettings.ShowListingLevel Then
            strSQL = strSQL & ", ListingType.ListingTypeID AS ListingLevel"
        End If

        If Me.mobj_ProfileSelectorGridSettings.ShowPrimaryCategory Then
            strSQL = strSQL & ", ListingCategory.Category AS PrimaryCategory"
        End If

        If Me.mobj_ProfileSelectorGridSettings.ShowDetailListingLevel Then
            strSQL = strSQL & ", ListingType.ListingType AS DetailListingLevel"
        End If

        If Me.mobj_ProfileSelectorGridSettings.ShowRelatedOrganization Then
            strSQL = strSQL & ", RelatedOrganizationCte.RelatedOrganization"
        End If

        If mobj_ProfileSelectorGridSettings.ShowNonDuesBillings Then
            strSQL = strSQL & ", NonDuesAnualCte.NonDuesBillings"
        End If

        If mobj_ProfileSelectorGridSettings.ShowDuesDatePaid Then
            strSQL = strSQL & ", LastDuesPaymentsCte.DuesDatePaid"
        End If

        If mobj_ProfileSelectorGridSettings.ShowDuesAnchorMonth Then
            strSQL = strSQL & ", DuesAnchorMonthsCte.DuesAnchorMonth"
        End If

        If mobj_ProfileSelectorGridSettings.ShowSumofAmountDue Then
            strSQL = strSQL & ", AmountDueTotalsCte.SumOfAmountDue"
        End If

        If Me.mobj_ProfileSelectorGridSettings.ShowLastEventAttended Then
            strSQL = strSQL & ", AttendedEventsCte.LastEventAttended"
        End If

        If Me.mobj_ProfileSelectorGridSettings.ShowLastEventSignedUpfor Then
            strSQL = strSQL & ", EventSignUpsCte.LastEventSignedUpFor"
        End If

        If Me.mobj_ProfileSelectorGridSettings.ShowEventsPast12Months Then
            strSQL = strSQL & ", EventsAggregate.EventsPast12Months"
        End If

        If Me.mobj_ProfileSelectorGridSettings.ShowReferralsPast12Months Then
            strSQL = strSQL & ", ReffaralCountCte.ReferralsPast12Months"
        End If

        If mobj_ProfileSelectorGridSettings.ShowLastLoginDate Then
            strSQL = strSQL & ", LastLoginCte.LastLoginDate"
        End If

        If Me.mobj_ProfileSelectorGridSettings.ShowLastContactDate Then
            strSQL = strSQL & ", ContactCte.LastContactDate"
        End If

        If Me.mobj_ProfileSelectorGridSettings.ShowLastContactType Then
            strSQL = strSQL & ", ContactCte.LastContactType"
        End If

        If Me.mobj_ProfileSelectorGridSettings.ShowContactsPast12Months Then
            strSQL = strSQL & ", ContactSumCte.ContactsPast12Months"
        End If

        GetProfileFields = strSQL

    End Function

    ''' <summary>
    ''' Adds the typed or selected affiliation to the include or exclude list, depending on which
    ''' radio button is checked. Duplicates are not checked, so the same code can be added more than
    ''' once.
    ''' </summary>
    Private Sub cmdAddAffCode_Click(sender As Object, e As EventArgs) Handles cmdAddAffCode.Click

        ' Trim is used only for the emptiness test. The untrimmed text is what gets added.
        If Trim(Me.ddAffCodes.Text) <> "" Then
            If rdoIncludeAffCode.Checked Then
                Me.lstIncludeAffCode.Items.Add(Me.ddAffCodes.Text)
            End If
            If Me.rdoExcludeAffCode.Checked Then
                Me.lstExcludeAffCode.Items.Add(Me.ddAffCodes.Text)
            End If
        Else
            MessageBox.Show("Please select an Affiliation to add", "Message", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Shows the full text of the item under the mouse as a tooltip, so entries too long for the
    ''' list width can still be read.
    ''' </summary>
    Private Sub lstIncludeAffCode_MouseMove(sender As Object, e As MouseEventArgs) Handles lstIncludeAffCode.MouseMove
        If Me.lstIncludeAffCode.Items.Count > 0 Then
            ' IndexFromPoint returns -1 when the pointer is not over an item, for example below
            ' the last entry.
            Dim index As Integer = Me.lstIncludeAffCode.IndexFromPoint(e.Location)
            If index <> -1 AndAlso index < Me.lstIncludeAffCode.Items.Count Then
                Dim text As String = Me.lstIncludeAffCode.Items(index).ToString()
                ' Setting the tooltip only when the text changes avoids resetting it on every
                ' mouse move while the pointer stays on one item.
                If Me.ToolTip1.GetToolTip(Me.lstIncludeAffCode) <> text Then
                    Me.ToolTip1.SetToolTip(Me.lstIncludeAffCode, text)
                End If
            Else
                ' Clearing the tooltip over empty space stops the last item's text from lingering.
                Me.ToolTip1.SetToolTip(Me.lstIncludeAffCode, "")
            End If
        End If
    End Sub

    Private Sub lstExcludeAffCode_MouseMove(sender As Object, e As MouseEventArgs) Handles lstExcludeAffCode.MouseMove

        If Me.lstExcludeAffCode.Items.Count > 0 Then
            Dim index As Integer = Me.lstExcludeAffCode.IndexFromPoint(e.Location)
            If index <> -1 AndAlso index < Me.lstExcludeAffCode.Items.Count Then
                Dim text As String = Me.lstExcludeAffCode.Items(index).ToString()
                If Me.ToolTip1.GetToolTip(Me.lstExcludeAffCode) <> text Then
                    Me.ToolTip1.SetToolTip(Me.lstExcludeAffCode, text)
                End If
            Else
                Me.ToolTip1.SetToolTip(Me.lstExcludeAffCode, "")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Owner-draws each drop-down item, despite the handler's name. When the highlighted item is
    ''' drawn, its full text is shown as a tooltip next to it.
    ''' </summary>
    Private Sub ddAffCodes_MouseMove(sender As Object, e As DrawItemEventArgs) Handles ddAffCodes.DrawItem
        If Me.ddAffCodes.Items.Count > 0 Then
            ' Index -1 comes when there is no item to draw, such as an empty edit area, so nothing
            ' is drawn.
            If e.Index < 0 Then Return
            Try
                Dim item As String = Me.ddAffCodes.Items(e.Index).ToString()

                e.DrawBackground()
                Using br As New SolidBrush(e.ForeColor)
                    e.Graphics.DrawString(item, e.Font, br, e.Bounds)
                End Using
                e.DrawFocusRectangle()
                ' Only the highlighted item gets a tooltip. It is placed at the bottom-right
                ' corner of that item's bounds.
                If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
                    If Me.ToolTip1.GetToolTip(Me.ddAffCodes) <> item Then
                        ' A tooltip opened with Show stays until it is hidden, which is why the
                        ' DropDownClosed handler below hides it.
                        Me.ToolTip1.Show(item, Me.ddAffCodes, e.Bounds.Right, e.Bounds.Bottom)
                    End If
                End If
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Hides the tooltip opened by the DrawItem handler, so it does not stay on screen after the
    ''' list closes.
    ''' </summary>
    Private Sub ddAffCodes_close() Handles ddAffCodes.DropDownClosed
        Me.ToolTip1.Hide(Me.ddAffCodes)
    End Sub

End Class
