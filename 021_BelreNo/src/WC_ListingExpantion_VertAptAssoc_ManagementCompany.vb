' Extends the directory listing query with management-company columns: a total unit count and the
' VELVETIXId value. The unit total comes from a CTE that sums NumberOfUnits over related property
' profiles, unless the company's stored total is marked as overridden. No post-mapping work is
' done for this profile type.
Imports WelviNo
Imports WelviNo.WC_ProfileType

Public Class WC_ListingExpantion_VertAptAssoc_ManagementCompany
    Inherits WC_ListingExpantionBase


    Public Overrides ReadOnly Property ProfileTypeId As VerticalProfileType
        Get
            Return WC_ProfileType.VerticalProfileType.ManagementCompanies
        End Get
    End Property
    Public Overrides Sub GenerateSqlStatementParts(DirectorySearch As WC_DirectorySearch)

        If DirectorySearch.Include_VertAptAssoc_ProfileType_ManagementCompany_TotalUnits OrElse
           DirectorySearch.Include_VertAptAssoc_ProfileType_ManagementCompany_VELVETIXId Then

            ' This join is added before the CTE join below, which refers to this table's ID.
            SqlStatementJoinClauses.Add("LEFT OUTER JOIN VertAptAssoc_ProfileType_ManagementCompany ON Listing_View.Profile_ProfileID = VertAptAssoc_ProfileType_ManagementCompany.ProfileId")

            If DirectorySearch.Include_VertAptAssoc_ProfileType_ManagementCompany_TotalUnits Then

                ' The RelationTypeid value that the CTE uses to pick which profilerelations rows
                ' link a company to its properties.
                Const ManagementCompanyRelationProfileType As Integer = 11
                ' The CTE yields one row per company and sums the units of every property related
                ' through that relation type. Because its joins are INNER, a company with no such
                ' related property has no CTE row at all.
                SqlStatementCTEs.Add("VertAptAssoc_ProfileType_ManagementCompany_RelatedProperty_NumberOfUnits as ( " &
                                     "SELECT " &
                                     "VertAptAssoc_ProfileType_ManagementCompany.ID AS ManagementCompany_ID, " &
                                     " VertAptAssoc_ProfileType_ManagementCompany.ProfileId AS VertAptAssoc_ProfileType_ManagementCompany_ProfileId, " &
                                     "SUM(VertAptAssoc_ProfileType_Property.NumberOfUnits) AS VertAptAssoc_ProfileType_Property_NumberOfUnits " &
                                     "FROM VertAptAssoc_ProfileType_ManagementCompany " &
                                     "INNER JOIN profilerelations on VertAptAssoc_ProfileType_ManagementCompany.profileid = profilerelations.profileid and profilerelations.RelationTypeid = " & ManagementCompanyRelationProfileType &
                                     " INNER JOIN VertAptAssoc_ProfileType_Property as VertAptAssoc_ProfileType_Property on profilerelations.relprofileid = VertAptAssoc_ProfileType_Property.profileid " &
                                     "GROUP BY VertAptAssoc_ProfileType_ManagementCompany.ID, VertAptAssoc_ProfileType_ManagementCompany.ProfileId )")

                ' The join is on the company row ID, which matches the ManagementCompany_ID
                ' grouping key in the CTE.
                SqlStatementJoinClauses.Add("LEFT OUTER JOIN VertAptAssoc_ProfileType_ManagementCompany_RelatedProperty_NumberOfUnits ON VertAptAssoc_ProfileType_ManagementCompany.ID = VertAptAssoc_ProfileType_ManagementCompany_RelatedProperty_NumberOfUnits.ManagementCompany_ID")

                ' If the override flag is 1, the stored TotalUnitsInPortfolio is used. Otherwise
                ' the CTE sum is used, or 0 when the company has no CTE row. For example, related
                ' properties of 120 and 80 units give 200, and an overridden total of 500 gives
                ' 500.
                SqlStatementInnerQueryFields.Add("CASE WHEN VertAptAssoc_ProfileType_ManagementCompany.TotalUnitsInPortfolioOverridden = 1 THEN VertAptAssoc_ProfileType_ManagementCompany.TotalUnitsInPortfolio ELSE ISNULL(VertAptAssoc_ProfileType_ManagementCompany_RelatedProperty_NumberOfUnits.VertAptAssoc_ProfileType_Property_NumberOfUnits, 0) END AS VertAptAssoc_ProfileType_ManagementCompany_NumberOfUnits")
                SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_ManagementCompany_NumberOfUnits")

            End If

            If DirectorySearch.Include_VertAptAssoc_ProfileType_ManagementCompany_VELVETIXId Then
                SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_ManagementCompany.VELVETIXId as VertAptAssoc_ProfileType_ManagementCompany_VELVETIXId")
                SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_ManagementCompany_VELVETIXId")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Left empty, so listings of this type are returned exactly as mapped.
    ''' </summary>
    Public Overrides Sub PostDataMapAction(DirectorySearch As WC_DirectorySearch, Listings As List(Of WC_Listing_Optimized))


    End Sub


End Class
