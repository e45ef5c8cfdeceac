''' <summary>
''' Pairs a search-result action with a URL; SearchResultActionType starts as None and RedirectURL
''' as an empty string, so an object nobody has set reads as no action and no redirect target.
''' </summary>
Public Class WC_DirectorySearchResultAction
    Inherits WC_DataStructureBase


#Region "Enumerations"

    Public Enum SearchResultActionTypeEnum
        None
        RedirectToCategoryPage
        RedirectToSingleListingPage
        NoResultsFound
    End Enum

#End Region 'Enumerations

#Region "Properties"

    Public Property SearchResultActionType As SearchResultActionTypeEnum = SearchResultActionTypeEnum.None

    Public Property RedirectURL As String = ""

#End Region 'Properties

End Class ' WC_DirectorySearchResultAction
