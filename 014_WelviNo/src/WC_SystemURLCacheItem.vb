''' <summary>
''' Records one generated URL for an object, together with a URL type, an ObjectID, a ProfileID, a
''' redirect URL and a creation time. Unlike most data classes here, it does not inherit
''' WC_DataStructureBase, and its setters raise no change events, though each property carries
''' WC_DataStructure(True).
''' </summary>
Public Class WC_SystemURLCacheItem
    ''' <summary>
    ''' Every member has an explicit integer, so adding a member cannot renumber the existing ones.
    ''' </summary>
    Public Enum SystemURLTypeEnum As Integer
        Undefined = 0
        ListingName = 1
        ListingCategoryName = 2
        ListingCategorySubcategoryName = 3
        ResultsCategory = 4
        ResultsCategorySubcategory = 5
        EventsDetail = 6
        EventsRegistration = 7
        Redirect = 8
        EventsRegistrationSummary = 9
        FormViewer = 10
    End Enum

    Private mint_SystemURLCacheID As Integer = 0
    <WC_DataStructure(True)> Public Property SystemURLCacheID() As Integer
        Get
            Return mint_SystemURLCacheID
        End Get
        Set(value As Integer)
            mint_SystemURLCacheID = value
        End Set
    End Property

    ''' <summary>
    ''' SystemURLType starts as Undefined until a caller chooses a member.
    ''' </summary>
    Private mobj_SystemURLType As SystemURLTypeEnum = SystemURLTypeEnum.Undefined
    <WC_DataStructure(True)> Public Property SystemURLType() As SystemURLTypeEnum
        Get
            Return mobj_SystemURLType
        End Get
        Set(value As SystemURLTypeEnum)
            mobj_SystemURLType = value
        End Set
    End Property

    Private mint_ObjectID As Integer = 0
    <WC_DataStructure(True)> Public Property ObjectID() As Integer
        Get
            Return mint_ObjectID
        End Get
        Set(value As Integer)
            mint_ObjectID = value
        End Set
    End Property

    Private mint_ProfileID As Integer = 0
    <WC_DataStructure(True)> Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    ''' <summary>
    ''' URL and RedirectURL default to empty strings and are stored exactly as given.
    ''' </summary>
    Private mstr_URL As String = ""
    <WC_DataStructure(True)> Public Property URL() As String
        Get
            Return mstr_URL
        End Get
        Set(value As String)
            mstr_URL = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to local DateTime.Now at construction rather than a fixed literal, so each new item
    ''' is stamped with the time it was built.
    ''' </summary>
    Private mdte_DateCreated As DateTime = DateTime.Now
    <WC_DataStructure(True)> Public Property DateCreated() As DateTime
        Get
            Return mdte_DateCreated
        End Get
        Set(value As DateTime)
            mdte_DateCreated = value
        End Set
    End Property

    ''Added Redirect URL
    Private mstr_RedirectURL As String = ""
    <WC_DataStructure(True)> Public Property RedirectURL() As String
        Get
            Return mstr_RedirectURL
        End Get
        Set(value As String)
            mstr_RedirectURL = value
        End Set
    End Property
End Class
