Imports System.Text

Partial Public Class frmProfilesBrowser
    Inherits WC_WindowsForm

    Private Function GetAffProWhereClause() As String
        'Takes Criteria from the lstIncludeAffCode and lstExcludeAffCode listboxes and makes a where clause for it.

        Dim strWhereClause As String = "" 'Total Affiliate Where Clause to return, carrys the string to the criteria grid.
        Dim strCurrentAffCode As String 'Temp holder for current code to be added to Where Clause.
        Dim strIncludeAffCodeString As String = "" 'Where Clause for include listbox only.
        Dim strExcludeAffCodeString As String = "" 'Where Clause for exclude listbox only.
        Dim strIncludeOps As String = "" 'Keeps track of whether to add OR / AND to the query.
        Dim strExcludeOps As String = "" 'Keeps track of whether to add OR / AND to the query.

        'gets the operands for the includes and the excludes.
        If Me.chkAffCodeIncludeOr.Checked Then
            strIncludeOps = " Or "
        Else
            strIncludeOps = " And "
        End If
        If Me.chkAffCodeExcludeOr.Checked Then
            strExcludeOps = " Or "
        Else
            strExcludeOps = " And "
        End If


        Dim mbol_activeOnly As Boolean = False

        If Me.chkActiveCommitteeOnly.Checked Then
            mbol_activeOnly = True
        End If

        'binds the selected indexes from the lstIncludeAffCode.
        Dim intTempVar As Integer = 0
        If Not lstIncludeAffCode.Items.Count < 1 Then
            For Each strCurrentAffCode In lstIncludeAffCode.Items
                If intTempVar = 0 Then
                    If Not mbol_activeOnly Then
                        strIncludeAffCodeString &= " ((Select Count(AffCode) From AffPro Where Profile.ProfileID = Affpro.ProfileID AND AffCode = '" & Replace(strCurrentAffCode, "'", "''") & "') <> 0) "
                    Else
                        strIncludeAffCodeString &= "((Select Count(AffCode) From Committee Inner Join CommitteeMember on Committee.CommitteeID = CommitteeMember.CommitteeID Where Profile.ProfileID = CommitteeMember.ProfileID AND CommitteeMember.Active = 1 AND AffCode = '" & Replace(strCurrentAffCode, "'", "''") & "') <> 0) "
                    End If
                Else
                    If Not mbol_activeOnly Then
                        strIncludeAffCodeString &= strIncludeOps & " ((Select Count(AffCode) From AffPro Where Profile.ProfileID = Affpro.ProfileID AND AffCode = '" & Replace(strCurrentAffCode, "'", "''") & "') <> 0) "
                    Else
                        strIncludeAffCodeString &= strIncludeOps & " ((Select Count(AffCode) From Committee Inner Join CommitteeMember on Committee.CommitteeID = CommitteeMember.CommitteeID Where Profile.ProfileID = CommitteeMember.ProfileID AND CommitteeMember.Active = 1 AND AffCode = '" & Replace(strCurrentAffCode, "'", "''") & "') <> 0) "
                    End If
                End If
                intTempVar += 1
            Next
        End If

        'binds the selected indexes from the lstExcludeAffCode.
        intTempVar = 0
        If Not lstExcludeAffCode.Items.Count < 1 Then
            For Each strCurrentAffCode In lstExcludeAffCode.Items
                If intTempVar = 0 Then
                    If Not mbol_activeOnly Then
                        strExcludeAffCodeString &= " ((Select Count(AffCode) From AffPro Where Profile.ProfileID = Affpro.ProfileID AND AffCode = '" & Replace(strCurrentAffCode, "'", "''") & "') <> 0) "
                    Else
                        strExcludeAffCodeString &= " ((Select Count(AffCode) From Committee Inner Join CommitteeMember on Committee.CommitteeID = CommitteeMember.CommitteeID Where Profile.ProfileID = CommitteeMember.ProfileID AND CommitteeMember.Active = 1 AND AffCode = '" & Replace(strCurrentAffCode, "'", "''") & "') <> 0) "
                    End If
                Else
                    If Not mbol_activeOnly Then
                        strExcludeAffCodeString &= strExcludeOps & " ((Select Count(AffCode) From AffPro Where Profile.ProfileID = Affpro.ProfileID AND AffCode = '" & Replace(strCurrentAffCode, "'", "''") & "') <> 0) "
                    Else
                        strExcludeAffCodeString &= strExcludeOps & " ((Select Count(AffCode) From Committee Inner Join CommitteeMember on Committee.CommitteeID = CommitteeMember.CommitteeID Where Profile.ProfileID = CommitteeMember.ProfileID AND CommitteeMember.Active = 1 AND AffCode = '" & Replace(strCurrentAffCode, "'", "''") & "') <> 0) "
                    End If
                End If
                intTempVar += 1
            Next
        End If

        'Changes the logic of how the include/exclude is handled based on existing input.
        If Trim(strIncludeAffCodeString) <> "" And strExcludeAffCodeString <> "" Then
            strWhereClause = "((" & strIncludeAffCodeString & ")" & " AND " & "NOT (" & strExcludeAffCodeString & "))"
        ElseIf Trim(strIncludeAffCodeString) <> "" And strExcludeAffCodeString = "" Then
            strWhereClause = "(" & strIncludeAffCodeString & ")"
        ElseIf Trim(strIncludeAffCodeString) = "" And strExcludeAffCodeString <> "" Then
            strWhereClause = "NOT (" & strExcludeAffCodeString & ")"
        Else
            strWhereClause = ""
        End If

        Return strWhereClause
    End Function


    Private Function GetCategoryWhereClause() As String
        'Takes Criteria from the lstIncludeCatCode and lstExcludeCatCode listboxes and makes a where clause for it.

        Dim strWhereClause As String = "" 'Total Category Where Clause to return, carrys the string to the criteria grid.
        Dim strCurrentCatCode As String 'Temp holder for current code to be added to Where Clause.
        Dim strIncludeCatCodeString As String = "" 'Where Clause for include listbox only.
        Dim strExcludeCatCodeString As String = "" 'Where Clause for exclude listbox only.


        'binds the selected indexes from the lstIncludeCatCode.
        Dim intTempVar As Integer = 0
        If Not lstIncludeCatCode.Items.Count < 1 Then
            For Each strCurrentCatCode In lstIncludeCatCode.Items
                If intTempVar = 0 Then
                    strIncludeCatCodeString &= " ((Select Count(Listing.CategoryID) From  Listing Inner Join ListingCategory ON Listing.CategoryID = ListingCategory.CategoryID Where Listing.ProfileID = Profile.ProfileID AND ltrim(rtrim(ListingCategory.Category)) = '" & Replace(strCurrentCatCode, "'", "''") & "') <> 0) "
                Else
                    strIncludeCatCodeString &= " OR ((Select Count(Listing.CategoryID) From  Listing Inner Join ListingCategory ON Listing.CategoryID = ListingCategory.CategoryID Where Listing.ProfileID = Profile.ProfileID AND ltrim(rtrim(ListingCategory.Category)) = '" & Replace(strCurrentCatCode, "'", "''") & "') <> 0) "

                End If
                intTempVar += 1
            Next
        End If

        'binds the selected indexes from the lstExcludeCatCode.
        intTempVar = 0
        If Not lstExcludeCatCode.Items.Count < 1 Then
            For Each strCurrentCatCode In lstExcludeCatCode.Items
                If intTempVar = 0 Then

                    strExcludeCatCodeString &= " ((Select Count(Listing.CategoryID) From  Listing Inner Join ListingCategory ON Listing.CategoryID = ListingCategory.CategoryID Where Listing.ProfileID = Profile.ProfileID AND ltrim(rtrim(ListingCategory.Category)) = '" & Replace(strCurrentCatCode, "'", "''") & "') = 0) "
                Else

                    strExcludeCatCodeString &= " AND ((Select Count(Listing.CategoryID) From  Listing Inner Join ListingCategory ON Listing.CategoryID = ListingCategory.CategoryID Where Listing.ProfileID = Profile.ProfileID AND ltrim(rtrim(ListingCategory.Category)) = '" & Replace(strCurrentCatCode, "'", "''") & "') = 0) "

                End If
                intTempVar += 1
            Next
        End If
        'Changes the logic of how the include/exclude is handled based on existing input.
        If Trim(strIncludeCatCodeString) <> "" And strExcludeCatCodeString <> "" Then
            strWhereClause = "((" & strIncludeCatCodeString & ")" & " AND " & "(" & strExcludeCatCodeString & "))"
        ElseIf Trim(strIncludeCatCodeString) <> "" And strExcludeCatCodeString = "" Then
            strWhereClause = "(" & strIncludeCatCodeString & ")"
        ElseIf Trim(strIncludeCatCodeString) = "" And strExcludeCatCodeString <> "" Then
            strWhereClause = "(" & strExcludeCatCodeString & ")"
        Else
            strWhereClause = ""
        End If
        Return strWhereClause
    End Function

    Private Function GetSubCategoryWhereClause() As String
        'Takes Criteria from the lstIncludeSubCatCode and lstExcludeSubCatCode listboxes and makes a where clause for it.

        Dim strWhereClause As String = "" 'Total Sub Category Where Clause to return, carrys the string to the criteria grid.
        Dim strCurrentCatCode As String 'Temp holder for current code to be added to Where Clause.
        Dim strIncludeCatCodeString As String = "" 'Where Clause for include listbox only.
        Dim strExcludeCatCodeString As String = "" 'Where Clause for exclude listbox only.


        'binds the selected indexes from the lstIncludeSubCatCode.
        Dim intTempVar As Integer = 0

        If Not lstIncludeSubCatCode.Items.Count < 1 Then
            For Each strCurrentCatCode In lstIncludeSubCatCode.Items
                If intTempVar = 0 Then
                    strIncludeCatCodeString &= " ((Select Count(Listing.SubCategoryID) From  Listing Inner Join ListingSubCategory ON Listing.SubCategoryID = ListingSubCategory.SubCategoryID Where Listing.ProfileID = Profile.ProfileID AND ltrim(rtrim(ListingSubCategory.SubCategory)) = '" & Replace(strCurrentCatCode, "'", "''") & "') <> 0) "
                Else
                    strIncludeCatCodeString &= " OR ((Select Count(Listing.SubCategoryID) From  Listing Inner Join ListingSubCategory ON Listing.SubCategoryID = ListingSubCategory.SubCategoryID Where Listing.ProfileID = Profile.ProfileID AND ltrim(rtrim(ListingSubCategory.SubCategory)) = '" & Replace(strCurrentCatCode, "'", "''") & "') <> 0) "

                End If
                intTempVar += 1
            Next
        End If

        'binds the selected indexes from the lstExcludeSubCatCode.
        intTempVar = 0
        If Not lstExcludeSubCatCode.Items.Count < 1 Then
            For Each strCurrentCatCode In lstExcludeSubCatCode.Items
                If intTempVar = 0 Then

                    strExcludeCatCodeString &= " ((Select Count(Listing.SubCategoryID) From  Listing Inner Join ListingSubCategory ON Listing.SubCategoryID = ListingSubCategory.SubCategoryID Where Listing.ProfileID = Profile.ProfileID AND ltrim(rtrim(ListingSubCategory.SubCategory)) = '" & Replace(strCurrentCatCode, "'", "''") & "') = 0) "
                Else

                    strExcludeCatCodeString &= " AND ((Select Count(Listing.SubCategoryID) From  Listing Inner Join ListingSubCategory ON Listing.SubCategoryID = ListingSubCategory.SubCategoryID Where Listing.ProfileID = Profile.ProfileID AND ltrim(rtrim(ListingSubCategory.SubCategory)) = '" & Replace(strCurrentCatCode, "'", "''") & "') = 0) "

                End If
                intTempVar += 1
            Next
        End If

        'Changes the logic of how the include/exclude is handled based on existing input.
        If Trim(strIncludeCatCodeString) <> "" And strExcludeCatCodeString <> "" Then
            strWhereClause = "((" & strIncludeCatCodeString & ")" & " AND " & "(" & strExcludeCatCodeString & "))"
        ElseIf Trim(strIncludeCatCodeString) <> "" And strExcludeCatCodeString = "" Then
            strWhereClause = "(" & strIncludeCatCodeString & ")"
        ElseIf Trim(strIncludeCatCodeString) = "" And strExcludeCatCodeString <> "" Then
            strWhereClause = "(" & strExcludeCatCodeString & ")"
        Else
            strWhereClause = ""
        End If
        Return strWhereClause
    End Function


    Private Function GetBillingWhereClause() As String
        Try
            Dim strWhereClause As String = ""
            Dim strAnchorMonth As String = ""
            Dim strAnchorDay As String = ""
            Dim strBillingCycle As String = ""
            Dim strSoldBy As String = ""
            Dim strItemNum As String = ""
            Dim strAmountPerCycle As String = ""
            Dim strYearlyAmount As String = ""
            Dim strIsARB As String = ""

            'Since there are actually a few different variables we're keeping track of we will assign then manually.

            'billing cycle is a varchar, comes from the ddBillingCycle combo.
            'Billing.BillingCycle = cycle 

            Dim intIterations As Integer = 0

            'Anchor Month is an integer, it selects the first two characters of ddAnchorMonth's content.
            If Trim(ddAnchorMonth.Text) <> "" Then
                strAnchorMonth = " AND Billing.AnchorMonth = " & CInt(Trim(Strings.Left(ddAnchorMonth.Text, 2))).ToString()
            End If

            'Billing.AnchorMonth = x

            'The cycle is a varchar, comes from the ddBillingCycle combo.
            If Trim(ddBillingCycle.Text) <> "" Then
                strBillingCycle = " AND Billing.BillingCycle = '" & Replace(ddBillingCycle.Text, "'", "''") & "'"
            End If

            'Billing.BillingCycle = 'cycle'

            'AnchorDay is an integer, comes from the ddAnchorDay combo.
            If Trim(ddAnchorDay.Text) <> "" Then
                strAnchorDay = " AND Billing.AnchorDay = " & CInt(ddAnchorDay.Text).ToString()
            End If

            'Billing.AnchorDay = x

            If Trim(ddSoldBy.Text) <> "" Then
                strSoldBy = " AND Billing.SoldBy = " & ddSoldBy.SelectedValue.ToString
            End If

            If Trim(ddRevenueItem.Text) <> "" Then
                strItemNum = " AND Billing.ItemNum = " & ddRevenueItem.SelectedValue.ToString
            End If

            If chkARB.Checked Then
                strIsARB = " AND Billing.ARBID > 0 "
            End If

            If Trim(txtAmountPerCycle.Text) <> "" Then
                strAmountPerCycle = " AND ( Billing.AmountPerCycle " & ddAmtPerCycleOperator.Text & " " & CDec(txtAmountPerCycle.Text).ToString() & " AND Billing.AmountPerCycle " & ddAmtPerCycleOperator2.Text & " " & CDec(txtAmountPerCycle2.Text).ToString() & ")"
            End If

            If Trim(txtYearlyAmount.Text) <> "" Then
                strYearlyAmount = " AND ( Billing.YearlyAmount " & ddYearlyAmtOperator.Text & " " & CDec(txtYearlyAmount.Text).ToString() & " AND Billing.YearlyAmount " & ddYearlyAmtOperator2.Text & " " & CDec(txtYearlyAmount2.Text).ToString() & ")"
            End If

            strWhereClause = strWhereClause & strAnchorMonth & strBillingCycle & strAnchorDay & strSoldBy & strItemNum & strAmountPerCycle & strYearlyAmount & strIsARB

            If strWhereClause.Trim() <> "" Then
                Dim includeOrExcludeInactiveBillings As String = " AND (Billing.Inactive = 0)"
                If chkInactiveBilling.Checked Then
                    includeOrExcludeInactiveBillings = " AND (Billing.Inactive = 0 OR Billing.Inactive = 1)"
                End If

                strWhereClause &= includeOrExcludeInactiveBillings
            End If

            If strWhereClause.Trim() <> "" Then
                'does a variable cleanup, so the where clause isn't so disgusting.
                If Strings.Left(Trim(strWhereClause), 3).ToUpper() = "AND" Then
                    strWhereClause = Mid(Trim(strWhereClause), 4)
                End If
                mbol_IncludeBillingTable = True
            End If

            Return strWhereClause
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Private Function GetMemberActivityWhereClause() As String
        'Takes Criteria from the lstIncludeMemberActivity and lstExcludeMemberActivity listboxes and makes a where clause for it.

        Dim strWhereClause As String = "" 'Total MemeberActivity Where Clause to return, carrys the string to the criteria grid.
        Dim strCurrentMemberActivityCode As String 'Temp holder for current code to be added to Where Clause.
        Dim strIncludeMemberActivityString As String = "" 'Where Clause for include listbox only.
        Dim strExcludeMemberActivityString As String = "" 'Where Clause for exclude listbox only.
        Dim strIncludeOps As String = "" 'Keeps track of whether to add OR / AND to the query.
        Dim strExcludeOps As String = "" 'Keeps track of whether to add OR / AND to the query.
        Dim StartDate As String
        Dim EndDate As String
        Dim MemberActivityDateSelectString As String

        StartDate = "'" & dteMemberActivityStartDate.Value.ToShortDateString & "'"
        EndDate = "'" & dteMemberActivityEndDate.Value.AddDays(1).ToShortDateString & "'"

        MemberActivityDateSelectString = " MemberActivity.ActivityDate >= " & StartDate & " AND MemberActivity.ActivityDate < " & EndDate

        'gets the operands for the includes and the excludes.
        If Me.chkMemberActivityIncludeOr.Checked Then
            strIncludeOps = " Or "
        Else
            strIncludeOps = " And "
        End If
        If Me.chkMemberActivityExcludeOr.Checked Then
            strExcludeOps = " Or "
        Else
            strExcludeOps = " And "
        End If

        'binds the selected indexes from the lstIncludeMemberActivity.
        Dim intTempVar As Integer = 0
        If Not lstIncludeMemberActivity.Items.Count < 1 Then
            For Each strCurrentMemberActivityCode In lstIncludeMemberActivity.Items
                If intTempVar = 0 Then
                    strIncludeMemberActivityString &= " ((Select Count(*) From MemberActivity Inner Join MemberActivityType On MemberActivity.ActivityTypeID = MemberActivityType.ActivityTypeID Where Profile.ProfileID = MemberActivity.ProfileID AND " & MemberActivityDateSelectString & " AND MemberActivityType.ActivityType = '" & Replace(strCurrentMemberActivityCode, "'", "''") & "') <> 0) "
                Else
                    strIncludeMemberActivityString &= strIncludeOps & " ((Select Count(*) From MemberActivity Inner Join MemberActivityType On MemberActivity.ActivityTypeID = MemberActivityType.ActivityTypeID Where Profile.ProfileID = MemberActivity.ProfileID " & " AND " & MemberActivityDateSelectString & " AND MemberActivityType.ActivityType = '" & Replace(strCurrentMemberActivityCode, "'", "''") & "') <> 0) "
                End If
                intTempVar += 1
            Next
        End If

        'binds the selected indexes from the lstExcludeMemberActivity.
        intTempVar = 0
        If Not lstExcludeMemberActivity.Items.Count < 1 Then
            For Each strCurrentMemberActivityCode In lstExcludeMemberActivity.Items
                If intTempVar = 0 Then
                    strExcludeMemberActivityString &= " ((Select Count(*) From MemberActivity Inner Join MemberActivityType On MemberActivity.ActivityTypeID = MemberActivityType.ActivityTypeID Where Profile.ProfileID = MemberActivity.ProfileID " & " AND " & MemberActivityDateSelectString & " AND MemberActivityType.ActivityType = '" & Replace(strCurrentMemberActivityCode, "'", "''") & "') = 0) "
                Else
                    strExcludeMemberActivityString &= strExcludeOps & " ((Select Count(*) From MemberActivity Inner Join MemberActivityType On MemberActivity.ActivityTypeID = MemberActivityType.ActivityTypeID Where Profile.ProfileID = MemberActivity.ProfileID " & " AND " & MemberActivityDateSelectString & " AND MemberActivityType.ActivityType = '" & Replace(strCurrentMemberActivityCode, "'", "''") & "') = 0) "
                End If
                intTempVar += 1
            Next
        End If
        'Changes the logic of how the include/exclude is handled based on existing input.
        If Trim(strIncludeMemberActivityString) <> "" And strExcludeMemberActivityString <> "" Then
            strWhereClause = "((" & strIncludeMemberActivityString & ")" & " AND " & "(" & strExcludeMemberActivityString & "))"
        ElseIf Trim(strIncludeMemberActivityString) <> "" And strExcludeMemberActivityString = "" Then
            strWhereClause = "(" & strIncludeMemberActivityString & ")"
        ElseIf Trim(strIncludeMemberActivityString) = "" And strExcludeMemberActivityString <> "" Then
            strWhereClause = "(" & strExcludeMemberActivityString & ")"
        Else
            strWhereClause = ""
        End If
        Return strWhereClause
    End Function

    Private Function GetCapWizWhereClause() As String
        Dim strWhereClause As String = "" 'Maintains a running string with all the rows's where clauses.
        Try
            Dim strCurrentClause As String = "" 'A single row's where clause.
            If Not dgCapWizCriteria Is Nothing Then 'Only add criteria if we have rows in the grid.

                For Each dtrCapWizCriteria As Xceed.Grid.DataRow In dgCapWizCriteria.DataRows 'Go through each row in the grid.
                    Dim strItemA As String
                    Dim strTempOperator As String
                    Dim strItemBOperand As String = "'" 'Some operators require wildcards, some have more than one operator.  This will take care of it.
                    Dim strItemBOperandEnd As String = "'"
                    Dim strItemB As String
                    Dim strTempOperatorCase As String = dtrCapWizCriteria.Cells(1).Value.ToString()

                    'set the temp operator based on what's in the grid.
                    Select Case strTempOperatorCase
                        Case "Equals"
                            strTempOperator = " = "

                        Case "Greater Than Or Equal"
                            strTempOperator = " >= "

                        Case "Less Than Or Equal"
                            strTempOperator = " <= "

                        Case "Starts With"
                            strTempOperator = " LIKE "
                            strItemBOperand = "'"
                            strItemBOperandEnd = "%'"
                            'This enclosed % will let us know that the user wants items to start with the given value.

                        Case "Contains"
                            strTempOperator = " LIKE "
                            strItemBOperand = "'%"
                            strItemBOperandEnd = "%'"
                            'This overshadowed % will let us know that the user wants items to contain the given value.

                        Case "Does Not Contain"
                            strTempOperator = " NOT LIKE "
                            strItemBOperand = "'%"
                            strItemBOperandEnd = "%'"
                            'This overshadowed % will let us know that the user wants items that do not contain the given value.

                        Case "Not Equal To"
                            strTempOperator = " <> "
                            strItemBOperand = "'"
                            strItemBOperandEnd = "'"

                        Case Else
                            Throw New Exception("CapWiz operator not recognized.")
                    End Select

                    'Set the other variables up. 
                    strItemA = dtrCapWizCriteria.Cells(0).Value.ToString()
                    strItemB = dtrCapWizCriteria.Cells(2).Value.ToString()

                    Dim objFieldValidator As New IG_SQLValidator()
                    If Not (objFieldValidator.IsValidSQL(strItemA)) Then
                        Throw New Exception("CapWiz field is invalid.  The character " & objFieldValidator.InvalidCharacter & " is not allowed.")
                    End If

                    If mbol_UseCivicData Then
                        strCurrentClause = " (Profile.ProfileID in (Select CivicProfiles.ProfileID From CivicProfileReps Inner Join CivicProfiles on CivicProfileReps.Id = CivicProfiles.CivicProfileRepId Where " & strItemA & strTempOperator & strItemBOperand & strItemB.Replace("'", "''") & strItemBOperandEnd & ")) "

                    Else
                        Select Case strItemA.ToLower
                            Case "federal_district", "state_district_upper", "state_district_lower"
                                strCurrentClause = " (Profile.ProfileID in (Select CapWiz_Profiles.ProfileID From CapWiz_Profiles Where " & strItemA & strTempOperator & strItemBOperand & strItemB.Replace("'", "''") & strItemBOperandEnd & ")) "
                            Case Else
                                strCurrentClause = " (Profile.ProfileID in (Select CapWiz_ProfileReps.ProfileID From CapWiz_ProfileReps Where " & strItemA & strTempOperator & strItemBOperand & strItemB.Replace("'", "''") & strItemBOperandEnd & ")) "
                        End Select

                    End If

                    If dtrCapWizCriteria.Index = dgCapWizCriteria.DataRows.Count - 1 Then
                        'Do nothing, the last one.
                    Else
                        Dim strLinkOperator As String = dtrCapWizCriteria.Cells(3).Value.ToString().Trim()
                        Select Case strLinkOperator.ToUpperInvariant()
                            Case "AND", "OR"
                                strCurrentClause &= " " & strLinkOperator
                            Case Else
                                Throw New Exception("CapWiz And/Or not recognized.")
                        End Select
                    End If

                    'add the current clause to the total where clause.
                    strWhereClause = strWhereClause & strCurrentClause
                Next

                If strWhereClause.Trim() <> "" Then
                    strWhereClause = "(" & strWhereClause & ")"
                End If
            End If

        Catch ex As Exception
            Throw (ex)
        End Try
        Return strWhereClause
    End Function

    Private Function GetVoterVoiceWhereClause() As String
        If (_voterVoiceForm Is Nothing) Then
            Return ""
        End If

        Dim criteriaList = _voterVoiceForm.GetSearchParms()

        If (criteriaList Is Nothing) OrElse (Not criteriaList.Any()) Then
            Return ""
        End If

        Dim strWhereClause = New StringBuilder()
        Dim previousAndOr As String = ""
        For Each thisCriteria In criteriaList
            Dim fieldName = thisCriteria.Item("FieldName")
            Dim theOperator = thisCriteria.Item("Operator")
            Dim valueToCompareAgainst = thisCriteria.Item("CompareToValue")
            Dim andOr = thisCriteria.Item("AndOr")

            Dim sqlToAdd As String = ""


            Dim fieldNameFromTable As String = "OfficeUniqueId"
            Dim sqlOperator As String = "="
            Dim linkOperator As String = "AND"

            Dim trueValueToCompareAgainst = If(valueToCompareAgainst Is Nothing, "", valueToCompareAgainst).Replace("'", "''")

            Select Case fieldName
                Case "Office"
                    fieldNameFromTable = "OfficeUniqueId"
                    Exit Select

                Case "Official"
                    fieldNameFromTable = "OfficialUniqueId"
                    Exit Select

            End Select

            Select Case theOperator
                Case "Equals"
                    sqlOperator = "="
                    Exit Select

                Case "Not Equal To"
                    sqlOperator = "<>"
                    Exit Select

            End Select

            Select Case previousAndOr
                Case "AND"
                    linkOperator = "AND"
                    Exit Select

                Case "OR"
                    linkOperator = "OR"
                    Exit Select

            End Select

            sqlToAdd = $"(Profile.ProfileID IN (SELECT ProfileId FROM VoterVoiceProfile (NOLOCK) WHERE {fieldNameFromTable} {sqlOperator} '{trueValueToCompareAgainst}'))"

            If (strWhereClause.Length > 0) Then
                'connect this one to the previous one...
                strWhereClause.Append(" ")
                strWhereClause.Append(linkOperator)
            End If

            strWhereClause.Append(sqlToAdd)
            previousAndOr = andOr
        Next

        Return $"( {strWhereClause.ToString()} )"
    End Function

    Private Function GetAdvancedWhereClause() As String
        Dim strWhereClause As String = ""
        Try
            Dim strTempSQL As String = txtAdvancedSQL.Text.Trim()
            Dim objValidator As IG_SQLValidator

            If strTempSQL.Trim() <> "" Then

                'Don't allow characters that the validator rejects.
                objValidator = New IG_SQLValidator()
                If Not (objValidator.IsValidSQL(strTempSQL)) Then
                    Throw New Exception("The advanced SQl is invalid.  The character " & objValidator.InvalidCharacter & " is not allowed.")
                End If
                strWhereClause = "(" & strTempSQL & ")"
            End If

        Catch ex As Exception
            Throw (ex)
        End Try
        Return strWhereClause
    End Function

    Private Sub cmdRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        Dim intVar As Integer
        For intVar = 0 To dgProfileCriteria.DataRows.Count - 1
            Dim dtr As Xceed.Grid.DataRow
            dtr = dgProfileCriteria.DataRows(intVar)
            If dtr.IsSelected Then
                dtr.Remove()
                Exit For
            End If
        Next

    End Sub

End Class
