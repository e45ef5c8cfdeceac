' Extends the directory listing query with columns from VertAptAssoc_ProfileType_Individual, then
' fills designation and association lists on individual listings after rows are mapped.
' GenerateSqlStatementParts runs first and appends a join and paired inner/outer field names to
' the base class's lists, based on the search's Include flags. PostDataMapAction then works in
' memory: it loads each lookup table once and filters it for each listing by Individual_ID.
Imports WelviNo
Imports WelviNo.WC_ProfileType

Public Class WC_ListingExpantion_VertAptAssoc_Individual
    Inherits WC_ListingExpantionBase


    Public Overrides ReadOnly Property ProfileTypeId As VerticalProfileType
        Get
            Return WC_ProfileType.VerticalProfileType.IndividualRecords
        End Get
    End Property
    Public Overrides Sub GenerateSqlStatementParts(DirectorySearch As WC_DirectorySearch)
        ' Any of the four flags brings in the join and the ID column. This includes Designations
        ' and Associations, which add no columns here and are filled later by PostDataMapAction.
        If DirectorySearch.Include_VertAptAssoc_ProfileType_Individual_Nickname OrElse DirectorySearch.Include_VertAptAssoc_ProfileType_Individual_DateEnteredIndustry OrElse
           DirectorySearch.Include_VertAptAssoc_ProfileType_Individual_Designations OrElse DirectorySearch.Include_VertAptAssoc_ProfileType_Individual_Associations Then

            ' A LEFT OUTER JOIN keeps listings that have no individual row; their individual
            ' columns come back NULL.
            SqlStatementJoinClauses.Add("LEFT OUTER JOIN VertAptAssoc_ProfileType_Individual on Listing_View.Profile_ProfileID = VertAptAssoc_ProfileType_Individual.ProfileId")
            ' Each inner field is aliased so that the outer query can select it by the plain alias
            ' added on the next line; the two lists must stay in step.
            SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Individual.ID as VertAptAssoc_ProfileType_Individual_ID")
            SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Individual_ID")

            If DirectorySearch.Include_VertAptAssoc_ProfileType_Individual_Nickname Then
                SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Individual.NickName as VertAptAssoc_ProfileType_Individual_NickName")
                SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Individual_NickName")
            End If

            If DirectorySearch.Include_VertAptAssoc_ProfileType_Individual_DateEnteredIndustry Then
                SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Individual.DateEnteredIndustry as VertAptAssoc_ProfileType_Individual_DateEnteredIndustry")
                SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Individual_DateEnteredIndustry")
            End If

        End If

    End Sub

    Public Overrides Sub PostDataMapAction(DirectorySearch As WC_DirectorySearch, Listings As List(Of WC_Listing_Optimized))

        If DirectorySearch.Include_VertAptAssoc_ProfileType_Individual_Designations OrElse
           DirectorySearch.Include_VertAptAssoc_ProfileType_Individual_Associations Then

            ' This is a deferred LINQ query over Listings, so Any and both loops below re-filter
            ' the list. Only listings whose ProfileTypeId is IndividualRecords are touched.
            Dim Individuals = Listings.Where(Function(x) x.ProfileTypeId = VerticalProfileType.IndividualRecords)

            If Individuals.Any Then

                If DirectorySearch.Include_VertAptAssoc_ProfileType_Individual_Designations Then


                    Dim ProfileDesignationManager As New WC_VertAptAssoc_ProfileDesignationManager
                    Dim VertAptAssoc_ProfileType_Individual_DesignationManager As New WC_VertAptAssoc_ProfileType_Individual_DesignationManager

                    ' Both full tables are read once per call rather than once per listing, and
                    ' all matching is then done in memory.
                    Dim ProfileDesignations = ProfileDesignationManager.GetProfileDesignations
                    Dim IndividualProfileDesignations = VertAptAssoc_ProfileType_Individual_DesignationManager.GetIndividualDesignations

                    For Each Individual In Individuals

                        ' Listings with no VerticalAptartmentAssoc object are skipped and keep
                        ' whatever designation list they had.
                        If Individual.VerticalAptartmentAssoc IsNot Nothing Then

                            Dim DesignationLookups = IndividualProfileDesignations.Where(Function(x) x.IndividualID = Individual.VerticalAptartmentAssoc.Individual_ID).Select(Function(x) x.DesignationID).ToList

                            ' Output order follows ProfileDesignations, not the link rows, and
                            ' duplicate links cannot duplicate an entry. For example, links for
                            ' Individual_ID 7 to designations 5, 2 and 5 give the designations
                            ' with ID 2 and 5, in table order. An individual with no links gets an
                            ' empty list.
                            Individual.VerticalAptartmentAssoc.Individual_Designations = ProfileDesignations.Where(Function(x) DesignationLookups.Contains(x.ID)).ToList

                        End If

                    Next


                End If


                If DirectorySearch.Include_VertAptAssoc_ProfileType_Individual_Associations Then

                    Dim VertAptAssoc_OtherAssociationManager As New WC_VertAptAssoc_OtherAssociationManager
                    Dim VertAptAssoc_ProfileType_Individual_OtherAssociationManager As New WC_VertAptAssoc_ProfileType_Individual_OtherAssociationManager

                    Dim IndividualOtherAssociations = VertAptAssoc_ProfileType_Individual_OtherAssociationManager.GetIndividualOtherAssociations
                    Dim OtherAssociations = VertAptAssoc_OtherAssociationManager.GetOtherAssociations

                    For Each Individual In Individuals

                        If Individual.VerticalAptartmentAssoc IsNot Nothing Then

                            Dim AssociationLookup = IndividualOtherAssociations.Where(Function(x) x.IndividualID = Individual.VerticalAptartmentAssoc.Individual_ID).Select(Function(x) x.OtherAssociationID).ToList

                            ' Matching works the same way as for designations: links select
                            ' OtherAssociations by ID, and no links give an empty list.
                            Individual.VerticalAptartmentAssoc.Individual_Associations = OtherAssociations.Where(Function(x) AssociationLookup.Contains(x.ID)).ToList

                        End If

                    Next


                End If

            End If

        End If


    End Sub

End Class
