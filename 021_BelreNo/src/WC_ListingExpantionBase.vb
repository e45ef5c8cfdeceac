' Collects SQL fragments for one listing expansion and exposes them as five string lists: common
' table expressions, inner query fields, join clauses, outer query fields and where clauses.
' Subclasses fill these lists in GenerateSqlStatementParts and adjust the mapped listings in
' PostDataMapAction. Each property returns the field's own List instance, so whatever a caller
' appends or reads goes straight to the list the instance holds.
Imports WelviNo
Imports WelviNo.WC_ProfileType
Public MustInherit Class WC_ListingExpantionBase
    Implements IWC_ListingExpantion

    ''' <summary>
    ''' Each subclass returns the vertical profile type that its expansion serves.
    ''' </summary>
    Public MustOverride ReadOnly Property ProfileTypeId As VerticalProfileType Implements IWC_ListingExpantion.ProfileTypeId
    ''' <summary>
    ''' Implementations append fragments to the lists below based on the search's include flags.
    ''' </summary>
    Public MustOverride Sub GenerateSqlStatementParts(DirectorySearch As WC_DirectorySearch) Implements IWC_ListingExpantion.GenerateSqlStatementParts
    ''' <summary>
    ''' Receives the listings as already-mapped objects, so any change to them is visible to the
    ''' caller that passed them.
    ''' </summary>
    Public MustOverride Sub PostDataMapAction(DirectorySearch As WC_DirectorySearch, Listings As List(Of WC_Listing_Optimized)) Implements IWC_ListingExpantion.PostDataMapAction

    Private _ProfileTypeId As VerticalProfileType = VerticalProfileType.None
    ''' <summary>
    ''' Each list is created at construction, so the properties never return Nothing. Nothing in
    ''' this class clears the lists, so entries build up for as long as the instance lives.
    ''' </summary>
    Private _SqlStatementCTEs As New List(Of String)
    Private _SqlStatementInnerQueryFields As New List(Of String)
    Private _SqlStatementJoinClauses As New List(Of String)
    Private _SqlStatementOuterQueryFields As New List(Of String)
    Private _SqlStatementWhereClause As New List(Of String)

    Public ReadOnly Property SqlStatementCTEs As List(Of String) Implements IWC_ListingExpantion.SqlStatementCTEs
        Get
            Return Me._SqlStatementCTEs
        End Get
    End Property
    Public ReadOnly Property SqlStatementInnerQueryFields As List(Of String) Implements IWC_ListingExpantion.SqlStatementInnerQueryFields
        Get
            Return Me._SqlStatementInnerQueryFields
        End Get
    End Property
    Public ReadOnly Property SqlStatementJoinClauses As List(Of String) Implements IWC_ListingExpantion.SqlStatementJoinClauses
        Get
            Return Me._SqlStatementJoinClauses
        End Get
    End Property
    Public ReadOnly Property SqlStatementOuterQueryFields As List(Of String) Implements IWC_ListingExpantion.SqlStatementOuterQueryFields
        Get
            Return Me._SqlStatementOuterQueryFields
        End Get
    End Property
    Public ReadOnly Property SqlStatementWhereClause As List(Of String) Implements IWC_ListingExpantion.SqlStatementWhereClause
        Get
            Return Me._SqlStatementWhereClause
        End Get
    End Property
End Class
