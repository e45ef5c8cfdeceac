' Extends the directory listing query with owner columns: a total unit count and VELVETIXId. It
' follows the same join, CTE and override pattern as the management-company extension, but uses
' the Owner tables and its own relation type value. PostDataMapAction does nothing.
Imports WelviNo
Imports WelviNo.WC_ProfileType

Public Class WC_ListingExpantion_VertAptAssoc_Owner
    Inherits WC_ListingExpantionBase


    Public Overrides ReadOnly Property ProfileTypeId As VerticalProfileType
        Get
            Return WC_ProfileType.VerticalProfileType.Owners
        End Get
    End Property
    Public Overrides Sub GenerateSqlStatementParts(DirectorySearch As WC_DirectorySearch)
        If DirectorySearch.Include_VertAptAssoc_ProfileType_Owner_TotalUnits OrElse
           DirectorySearch.Include_VertAptAssoc_ProfileType_Owner_VELVETIXId Then


            ' This join must come before the CTE join below, because that join compares against
            ' VertAptAssoc_ProfileType_Owner.ID.
            SqlStatementJoinClauses.Add("LEFT OUTER JOIN VertAptAssoc_ProfileType_Owner ON Listing_View.Profile_ProfileID = VertAptAssoc_ProfileType_Owner.ProfileId")

            If DirectorySearch.Include_VertAptAssoc_ProfileType_Owner_TotalUnits Then

                ' The RelationTypeid value that filters profilerelations rows to the
                ' owner-to-property links summed in the CTE.
                Const OwnerRelationProfileType As Integer = 9

                ' The CTE yields one summed row per owner. Owners with no matching related
                ' property produce no row because of the INNER joins.
                SqlStatementCTEs.Add("VertAptAssoc_ProfileType_Owner_RelatedProperty_NumberOfUnits as ( " &
                                     "SELECT " &
                                     "VertAptAssoc_ProfileType_Owner.ID AS Owner_ID, " &
                                     " VertAptAssoc_ProfileType_Owner.ProfileId AS VertAptAssoc_ProfileType_Owner_ProfileId, " &
                                     "SUM(VertAptAssoc_ProfileType_Property.NumberOfUnits) AS VertAptAssoc_ProfileType_Property_NumberOfUnits " &
                                     "FROM VertAptAssoc_ProfileType_Owner " &
                                     "INNER JOIN profilerelations on VertAptAssoc_ProfileType_Owner.ProfileId = profilerelations.ProfileId and profilerelations.RelationTypeid = " & OwnerRelationProfileType &
                                     " INNER JOIN VertAptAssoc_ProfileType_Property as VertAptAssoc_ProfileType_Property on profilerelations.relprofileid = VertAptAssoc_ProfileType_Property.profileid " &
                                     "GROUP BY VertAptAssoc_ProfileType_Owner.ID, VertAptAssoc_ProfileType_Owner.ProfileId )")

                SqlStatementJoinClauses.Add("LEFT OUTER JOIN VertAptAssoc_ProfileType_Owner_RelatedProperty_NumberOfUnits ON VertAptAssoc_ProfileType_Owner.ID = VertAptAssoc_ProfileType_Owner_RelatedProperty_NumberOfUnits.Owner_ID")

                ' An overridden owner (flag 1) reports its stored total. Any other owner reports
                ' the CTE sum, or 0 when the LEFT JOIN finds no CTE row.
                SqlStatementInnerQueryFields.Add("CASE WHEN VertAptAssoc_ProfileType_Owner.TotalUnitsInPortfolioOverridden = 1 THEN VertAptAssoc_ProfileType_Owner.TotalUnitsInPortfolio ELSE ISNULL(VertAptAssoc_ProfileType_Owner_RelatedProperty_NumberOfUnits.VertAptAssoc_ProfileType_Property_NumberOfUnits, 0) END AS VertAptAssoc_ProfileType_Owner_NumberOfUnits")
                SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Owner_NumberOfUnits")

            End If

            If DirectorySearch.Include_VertAptAssoc_ProfileType_Owner_VELVETIXId Then
                SqlStatementInnerQueryFields.Add("VertAptAssoc_ProfileType_Owner.VELVETIXId as VertAptAssoc_ProfileType_Owner_VELVETIXId")
                SqlStatementOuterQueryFields.Add("VertAptAssoc_ProfileType_Owner_VELVETIXId")
            End If

        End If


    End Sub

    ''' <summary>
    ''' No in-memory step for owners; their columns come entirely from the query.
    ''' </summary>
    Public Overrides Sub PostDataMapAction(DirectorySearch As WC_DirectorySearch, Listings As List(Of WC_Listing_Optimized))


    End Sub

End Class
