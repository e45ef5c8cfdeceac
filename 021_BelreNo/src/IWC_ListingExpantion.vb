' Contract for an extension keyed by a VerticalProfileType: GenerateSqlStatementParts takes a
' directory search, and the five string-list properties expose SQL fragments. PostDataMapAction
' receives that search plus a WC_Listing_Optimized list.
Imports System.DirectoryServices
Public Interface IWC_ListingExpantion
    ReadOnly Property ProfileTypeId() As WelviNo.WC_ProfileType.VerticalProfileType
    ReadOnly Property SqlStatementCTEs() As List(Of String)
    ReadOnly Property SqlStatementInnerQueryFields() As List(Of String)
    ReadOnly Property SqlStatementOuterQueryFields() As List(Of String)
    ReadOnly Property SqlStatementJoinClauses() As List(Of String)
    ReadOnly Property SqlStatementWhereClause() As List(Of String)

    Sub GenerateSqlStatementParts(ByVal DirectorySearch As WelviNo.WC_DirectorySearch)
    Sub PostDataMapAction(ByVal DirectorySearch As WelviNo.WC_DirectorySearch, ByVal Listings As List(Of WelviNo.WC_Listing_Optimized))


End Interface
