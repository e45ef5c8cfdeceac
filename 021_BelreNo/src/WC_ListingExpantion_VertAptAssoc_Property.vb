' Extends listing searches with apartment-property attributes. GenerateSqlStatementParts runs only
' when at least one property include flag is set. It then adds a LEFT OUTER JOIN to the property
' table plus one aliased inner field per requested attribute, and appends the matching alias to
' the outer field list. Owners and management companies add no SQL. PostDataMapAction fetches them
' afterwards by loading profile relations for the mapped property listings. It then attaches the
' related organization listings to each listing's VerticalAptartmentAssoc.
Imports WelviNo
Imports WelviNo.WC_ProfileType
Public Class WC_ListingExpantion_VertAptAssoc_Property
    Inherits WC_ListingExpantionBase

    Public Overrides ReadOnly Property ProfileTypeId As VerticalProfileType
        Get
            Return VerticalProfileType.Properties
        End Get
    End Property

    Public Overrides Sub GenerateSqlStatementParts(DirectorySearch As WC_DirectorySearch)
        ' Owners and ManagementCompanies are part of this gate, so the property join and ID column
        ' are added even when only those two flags are set. Neither flag adds any other SQL.
        If DirectorySearch.Include_VertAptAssoc_ProfileType_Property_HousingType OrElse
            DirectorySearch.Include_VertAptAssoc_ProfileType_Property_PropertyType OrElse
            DirectorySearch.Include_VertAptAssoc_ProfileType_Property_YearBuilt OrElse
            DirectorySearch.Include_VertAptAssoc_ProfileType_Property_NumberOfUnits OrElse
            DirectorySearch.Include_VertAptAssoc_ProfileType_Property_NumberOfBuildings OrElse
            DirectorySearch.Include_VertAptAssoc_ProfileType_Property_DistrictNationalCongressional OrElse
            DirectorySearch.Include_VertAptAssoc_ProfileType_Property_DistrictStateHouse OrElse
            DirectorySearch.Include_VertAptAssoc_ProfileType_Property_DistrictStateSenate OrElse
            DirectorySearch.Include_VertAptAssoc_ProfileType_Property_HousingCategory OrElse
            DirectorySearch.Include_VertAptAssoc_ProfileType_Property_Owners OrElse
            DirectorySearch.Include_VertAptAssoc_ProfileType_Property_ManagementCompanies Then

            ' A LEFT OUTER JOIN keeps listings that have no property row. In that case every
            ' column taken from this table comes back NULL.
            Me.SqlStatementJoinClauses.Add("LEFT OUTER JOIN VertAptAssoc_ProfileType_Property ON Listing_View.Profile_ProfileID = VertAptAssoc_ProfileType_Property.ProfileId")

            ' Inner fields carry an alias, and the outer list repeats that alias exactly. Every
            ' field added below follows this pairing.
            Me.SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Property.ID as VertAptAssoc_ProfileType_Property_ID")
            Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_ID")

            If DirectorySearch.Include_VertAptAssoc_ProfileType_Property_HousingType Then
                ' The extra condition stops rows with HousingTypeId 1 from matching. For example,
                ' HousingTypeId = 1 finds no join row, so Name is NULL, and the ISNULL below turns
                ' it into ''.
                Me.SqlStatementJoinClauses.Add("LEFT OUTER JOIN VertAptAssoc_HousingType ON VertAptAssoc_ProfileType_Property.HousingTypeId = VertAptAssoc_HousingType.Id AND VertAptAssoc_ProfileType_Property.HousingTypeId <> 1")

                Me.SqlStatementInnerQueryFields.Add("ISNULL(VertAptAssoc_HousingType.Name, '') AS VertAptAssoc_ProfileType_Property_HousingType")
                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_HousingType")
            End If

            If DirectorySearch.Include_VertAptAssoc_ProfileType_Property_PropertyType Then
                ' This works like the housing type join: PropertyTypeId 1 finds no match, so the
                ' ISNULL below yields ''.
                Me.SqlStatementJoinClauses.Add("LEFT OUTER JOIN VertAptAssoc_PropertyType ON VertAptAssoc_ProfileType_Property.PropertyTypeId = VertAptAssoc_PropertyType.Id AND VertAptAssoc_ProfileType_Property.PropertyTypeId <> 1")

                Me.SqlStatementInnerQueryFields.Add("ISNULL(VertAptAssoc_PropertyType.Name, '') AS VertAptAssoc_ProfileType_Property_PropertyType")
                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_PropertyType")
            End If

            If DirectorySearch.Include_VertAptAssoc_ProfileType_Property_YearBuilt Then
                ' YearBuilt, unit and building counts, and the district fields are plain columns
                ' of the property table, so they need no extra join.
                Me.SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Property.YearBuilt AS VertAptAssoc_ProfileType_Property_YearBuilt")
                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_YearBuilt")
            End If

            If DirectorySearch.Include_VertAptAssoc_ProfileType_Property_NumberOfUnits Then
                Me.SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Property.NumberOfUnits AS VertAptAssoc_ProfileType_Property_NumberOfUnits")
                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_NumberOfUnits")
            End If

            If DirectorySearch.Include_VertAptAssoc_ProfileType_Property_NumberOfBuildings Then
                Me.SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Property.NumberOfBuildings AS VertAptAssoc_ProfileType_Property_NumberOfBuildings")
                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_NumberOfBuildings")
            End If

            ' One flag adds nine inner fields and nine outer aliases, listed in the same order.
            If DirectorySearch.Include_VertAptAssoc_ProfileType_Property_HousingCategory Then
                Me.SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Property.HousingCategoryAffordable AS VertAptAssoc_ProfileType_Property_HousingCategoryAffordable")
                Me.SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Property.HousingCategoryCorporate AS VertAptAssoc_ProfileType_Property_HousingCategoryCorporate")
                Me.SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Property.HousingCategoryStudent AS VertAptAssoc_ProfileType_Property_HousingCategoryStudent")
                Me.SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Property.HousingCategoryConventional AS VertAptAssoc_ProfileType_Property_HousingCategoryConventional")
                Me.SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Property.HousingCategoryMixedUse AS VertAptAssoc_ProfileType_Property_HousingCategoryMixedUse")
                Me.SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Property.HousingCategoryMilitary AS VertAptAssoc_ProfileType_Property_HousingCategoryMilitary")
                Me.SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Property.HousingCategoryTaxCredit AS VertAptAssoc_ProfileType_Property_HousingCategoryTaxCredit")
                Me.SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Property.HousingCategorySenior AS VertAptAssoc_ProfileType_Property_HousingCategorySenior")
                ' For example, HousingCategoryOther = 1 with OtherValue '' gives 'Other', while
                ' OtherValue 'Co-op' gives 'Co-op', and HousingCategoryOther = 0 gives ''. A NULL
                ' OtherValue does not equal '', so it passes through as NULL.
                Me.SqlStatementInnerQueryFields.Add("CASE WHEN VertAptAssoc_ProfileType_Property.HousingCategoryOther = 1 THEN CASE WHEN VertAptAssoc_ProfileType_Property.HousingCategoryOtherValue = '' THEN 'Other' ELSE VertAptAssoc_ProfileType_Property.HousingCategoryOtherValue END ELSE '' END AS VertAptAssoc_ProfileType_Property_HousingCategoryOther")

                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_HousingCategoryAffordable")
                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_HousingCategoryCorporate")
                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_HousingCategoryStudent")
                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_HousingCategoryConventional")
                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_HousingCategoryMixedUse")
                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_HousingCategoryMilitary")
                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_HousingCategoryTaxCredit")
                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_HousingCategorySenior")
                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_HousingCategoryOther")
            End If

            If DirectorySearch.Include_VertAptAssoc_ProfileType_Property_DistrictNationalCongressional Then
                Me.SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Property.DistrictNationalCongressional AS VertAptAssoc_ProfileType_Property_DistrictNationalCongressional")
                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_DistrictNationalCongressional")
            End If

            If DirectorySearch.Include_VertAptAssoc_ProfileType_Property_DistrictStateHouse Then
                Me.SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Property.DistrictStateHouse AS VertAptAssoc_ProfileType_Property_DistrictStateHouse")
                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_DistrictStateHouse")
            End If

            If DirectorySearch.Include_VertAptAssoc_ProfileType_Property_DistrictStateSenate Then
                Me.SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Property.DistrictStateSenate AS VertAptAssoc_ProfileType_Property_DistrictStateSenate")
                Me.SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Property_DistrictStateSenate")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs only for the Owners and ManagementCompanies flags. It sets lists on the listing objects
    ''' themselves and returns nothing.
    ''' </summary>
    Public Overrides Sub PostDataMapAction(DirectorySearch As WC_DirectorySearch, Listings As List(Of WC_Listing_Optimized))
        If (DirectorySearch.Include_VertAptAssoc_ProfileType_Property_Owners OrElse DirectorySearch.Include_VertAptAssoc_ProfileType_Property_ManagementCompanies) Then
            ' Where is deferred, so this filter is evaluated again each time it is enumerated by
            ' Any, Select and the loops below.
            Dim PropertyListings = Listings.Where(Function(x) x.ProfileTypeId = VerticalProfileType.Properties)
            If PropertyListings.Any Then

                ' A single call loads relations for every property profile ID, and both branches
                ' below share the result.
                Dim rowProfileRelations As List(Of WC_ProfileRelation) = New WC_ProfileRelationManager().GetProfileRelationsListByProfileID(PropertyListings.Select(Function(p) p.ProfileID).ToList)

                If DirectorySearch.Include_VertAptAssoc_ProfileType_Property_ManagementCompanies Then
                    Dim OrganizationLinkingListings As List(Of WC_RelatedOrganization_Optimized) = New List(Of WC_RelatedOrganization_Optimized)
                    ' Keeps only relations whose InvRelationTypeID is 11. Their RelProfileIDs are
                    ' the candidates for management companies.
                    Dim PropertyRelatedCompaniesProfileRelations As List(Of WC_ProfileRelation) = rowProfileRelations.Where(Function(rel) rel.InvRelationTypeID = 11).ToList

                    ' Fetches organization listings for the distinct candidate IDs and keeps only
                    ' those typed ManagementCompanies. If there are no relations, the list stays
                    ' empty.
                    If rowProfileRelations IsNot Nothing AndAlso rowProfileRelations.Any Then OrganizationLinkingListings = WC_Listing_OptimizedManager.GetOrganizationOptimizedListingsForProfileIDs(PropertyRelatedCompaniesProfileRelations.Select(Function(rel) rel.RelProfileID).Distinct.ToList).Where(Function(orgListing) orgListing.ProfileTypeId = WC_ProfileType.VerticalProfileType.ManagementCompanies).ToList

                    ' When nothing is found, the loop is skipped and every listing's
                    ' Property_ManagementCompanies is left as it was.
                    If OrganizationLinkingListings.Any Then
                        For Each PropertyListing In PropertyListings
                            ' Listings without a VerticalAptartmentAssoc object are skipped.
                            If PropertyListing.VerticalAptartmentAssoc IsNot Nothing Then
                                ' This gathers every relation of the listing, not only type 11,
                                ' and the type filter on the fetched organizations narrows the
                                ' result. For example, if profile 5 relates to 7 and 8, only
                                ' whichever of them is in OrganizationLinkingListings gets
                                ' attached.
                                Dim relatedProfileIDs = rowProfileRelations.Where(Function(x) x.ProfileID = PropertyListing.ProfileID).Select(Function(x) x.RelProfileID).Distinct.ToList
                                ' This replaces the listing's list rather than adding to it.
                                PropertyListing.VerticalAptartmentAssoc.Property_ManagementCompanies = OrganizationLinkingListings.Where(Function(x) relatedProfileIDs.Contains(x.ProfileID)).ToList
                            End If
                        Next
                    End If
                End If

                If DirectorySearch.Include_VertAptAssoc_ProfileType_Property_Owners Then
                    Dim OrganizationOwnerListings As List(Of WC_RelatedOrganization_Optimized) = New List(Of WC_RelatedOrganization_Optimized)
                    ' Relations with InvRelationTypeID 9 supply the candidate owner profile IDs.
                    Dim PropertyRelatedOwnersProfileRelations As List(Of WC_ProfileRelation) = rowProfileRelations.Where(Function(rel) rel.InvRelationTypeID = 9).ToList

                    ' Keeps only fetched organizations typed Owners. With no relations, the list
                    ' stays empty and the loop below is skipped.
                    If rowProfileRelations IsNot Nothing AndAlso rowProfileRelations.Any Then OrganizationOwnerListings = WC_Listing_OptimizedManager.GetOrganizationOptimizedListingsForProfileIDs(PropertyRelatedOwnersProfileRelations.Select(Function(rel) rel.RelProfileID).Distinct.ToList).Where(Function(orgListing) orgListing.ProfileTypeId = WC_ProfileType.VerticalProfileType.Owners).ToList

                    If OrganizationOwnerListings.Any Then
                        For Each PropertyListing In PropertyListings
                            If PropertyListing.VerticalAptartmentAssoc IsNot Nothing Then
                                ' As in the management branch, all of the listing's relations are
                                ' used here. Only IDs present in OrganizationOwnerListings end up
                                ' in Property_Owners.
                                Dim relatedProfileIDs = rowProfileRelations.Where(Function(x) x.ProfileID = PropertyListing.ProfileID).Select(Function(x) x.RelProfileID).Distinct.ToList
                                PropertyListing.VerticalAptartmentAssoc.Property_Owners = OrganizationOwnerListings.Where(Function(x) relatedProfileIDs.Contains(x.ProfileID)).ToList
                            End If
                        Next
                    End If
                End If

            End If
        End If
    End Sub
End Class
