''' <summary>
''' Carries one flattened category row as change-notifying properties on the shared
''' WC_DataStructureBase: the category's own columns, its standard-category link, one subcategory's
''' columns, and a set of active-listing counts at both levels. Each setter writes its field and
''' then calls the inherited OnPropertyChanged with a new PropertyChangedEventArgs naming the
''' property, so listeners see every assignment in the order the caller makes them. Nothing here
''' computes or cross-checks values; the IDs, counts and expiry fields hold whatever was last
''' assigned. WC_CategorySubCategoryCombination is a lighter, non-notifying holder for a
''' category/subcategory pair and a count.
''' </summary>
Public Class WC_Category

    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Fields start at 0, an empty string, False or a fixed early date instead of Nothing. A
    ''' freshly created object can therefore be read or bound before anything is loaded, without
    ''' null checks on the strings.
    ''' </summary>
    Private mint_ListingCategory_CategoryID As Integer = 0
    Private mstr_ListingCategory_Category As String = ""
    ''' <summary>
    ''' Descr and Keywords are free text kept exactly as assigned, with no trimming, splitting or
    ''' length limit applied here.
    ''' </summary>
    Private mstr_ListingCategory_Descr As String = ""
    Private mstr_ListingCategory_Keywords As String = ""
    Private mstr_ListingCategory_SICCode As String = ""
    Private mstr_ListingCategory_NAICSCode As String = ""
    Private mstr_ListingCategory_OtherCode1 As String = ""
    Private mstr_ListingCategory_OtherCode2 As String = ""
    ''' <summary>
    ''' All date fields share the same default built from New Date(1900, 1, 1). Date is a value type
    ''' and cannot be Nothing, so any code that treats this default as "not set" must compare
    ''' against the same constructed value.
    ''' </summary>
    Private mdte_ListingCategory_DateCreated As Date = New Date(1900, 1, 1)
    Private mdte_ListingCategory_DateChanged As Date = New Date(1900, 1, 1)
    Private mstr_ListingCategory_ChangedBy As String = ""
    ''' <summary>
    ''' The redirect target is held as plain text and is not parsed or checked as a URL here.
    ''' </summary>
    Private mstr_ListingCategory_RedirectToURL As String = ""
    ''' <summary>
    ''' Expires and DateExpires are separate fields, and nothing in this class changes one when the
    ''' other is set. A True flag can sit beside the default date, and a real date beside False.
    ''' </summary>
    Private mbol_ListingCategory_Expires As Boolean = False
    Private mdte_ListingCategory_DateExpires As Date = New Date(1900, 1, 1)
    ''' <summary>
    ''' Count fields hold numbers supplied from outside. The class never derives them from listings,
    ''' so they are only as current as the last assignment.
    ''' </summary>
    Private mint_CategoryActiveListingCount As Integer = 0
    Private mint_ListingCategory_StandardCategoryID As Integer = 0
    ''' <summary>
    ''' The standard-category text sits alongside ListingCategory_StandardCategoryID but is not
    ''' looked up from it. Changing the ID leaves this name as it was.
    ''' </summary>
    Private mstr_StandardCategory_StandardCategory As String = ""

    Private mint_CategoryActiveMemberListingCount As Integer = 0

    ''' <summary>
    ''' The subcategory block mirrors the category block field for field. One instance can describe
    ''' a category alone, with the subcategory fields left at their defaults, or a category together
    ''' with one of its subcategories.
    ''' </summary>
    Private mint_ListingSubCategory_SubCategoryID As Integer = 0
    ''' <summary>
    ''' ListingSubCategory_CategoryID is independent of ListingCategory_CategoryID, and setting one
    ''' does not update the other. A caller combining the two must keep them equal itself.
    ''' </summary>
    Private mint_ListingSubCategory_CategoryID As Integer = 0
    Private mstr_ListingSubCategory_SubCategory As String = ""
    Private mstr_ListingSubCategory_Keywords As String = ""
    Private mstr_ListingSubCategory_Descr As String = ""
    Private mdte_ListingSubCategory_DateCreated As Date = New Date(1900, 1, 1)
    Private mdte_ListingSubCategory_DateChanged As Date = New Date(1900, 1, 1)
    Private mstr_ListingSubCategory_ChangedBy As String = ""
    Private mstr_ListingSubCategory_RedirectToURL As String = ""
    Private mbol_ListingSubCategory_Expires As Boolean = False
    Private mdte_ListingSubCategory_DateExpires As Date = New Date(1900, 1, 1)
    Private mint_SubCategoryActiveListingCount As Integer = 0
    Private mint_SubCategoryActiveMemberListingCount As Integer = 0

    ''' <summary>
    ''' The entity-numbered counts come in category/subcategory pairs for 1, 2 and 3. The class does
    ''' not require a subcategory count to be at most its category count, nor the per-entity counts
    ''' to add up to any total.
    ''' </summary>
    Private mint_CategoryActiveMemberListingEntityID1Count As Integer = 0
    Private mint_SubCategoryActiveMemberListingEntityID1Count As Integer = 0
    Private mint_CategoryActiveMemberListingEntityID2Count As Integer = 0
    Private mint_SubCategoryActiveMemberListingEntityID2Count As Integer = 0
    Private mint_CategoryActiveMemberListingEntityID3Count As Integer = 0
    Private mint_SubCategoryActiveMemberListingEntityID3Count As Integer = 0

    ''' <summary>
    ''' The web-listing counts follow the same category/subcategory and overall/member split as the
    ''' other counts and are equally unchecked.
    ''' </summary>
    Private mint_CategoryActiveWebListingCount As Integer = 0
    Private mint_CategoryActiveMemberWebListingCount As Integer = 0
    Private mint_SubCategoryActiveWebListingCount As Integer = 0
    Private mint_SubCategoryActiveMemberWebListingCount As Integer = 0

    ''' <summary>
    ''' Every public property in WC_Category carries WC_DataStructure(True). A property added
    ''' without it will not be marked the same way for whatever reads that attribute.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ListingCategory_CategoryID() As Integer
        Get
            Return mint_ListingCategory_CategoryID
        End Get
        Set(value As Integer)
            mint_ListingCategory_CategoryID = value
            ' The event is raised after the field is written, so a handler that reads the property
            ' sees the new value. It also fires when the assigned value equals the old one,
            ' because no comparison is made first.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingCategory_CategoryID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingCategory_Category() As String
        Get
            Return mstr_ListingCategory_Category
        End Get
        Set(value As String)
            mstr_ListingCategory_Category = value
            ' The name passed here is literal text, not derived from the property. Renaming a
            ' property without editing this string would make listeners keep receiving the old
            ' name.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingCategory_Category"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingCategory_Descr() As String
        Get
            Return mstr_ListingCategory_Descr
        End Get
        Set(value As String)
            mstr_ListingCategory_Descr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingCategory_Descr"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingCategory_Keywords() As String
        Get
            Return mstr_ListingCategory_Keywords
        End Get
        Set(value As String)
            mstr_ListingCategory_Keywords = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingCategory_Keywords"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingCategory_SICCode() As String
        Get
            Return mstr_ListingCategory_SICCode
        End Get
        Set(value As String)
            mstr_ListingCategory_SICCode = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingCategory_SICCode"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingCategory_NAICSCode() As String
        Get
            Return mstr_ListingCategory_NAICSCode
        End Get
        Set(value As String)
            mstr_ListingCategory_NAICSCode = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingCategory_NAICSCode"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingCategory_OtherCode1() As String
        Get
            Return mstr_ListingCategory_OtherCode1
        End Get
        Set(value As String)
            mstr_ListingCategory_OtherCode1 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingCategory_OtherCode1"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingCategory_OtherCode2() As String
        Get
            Return mstr_ListingCategory_OtherCode2
        End Get
        Set(value As String)
            mstr_ListingCategory_OtherCode2 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingCategory_OtherCode2"))
        End Set
    End Property
    ''' <summary>
    ''' Any Date is accepted, including values earlier than the default. No ordering between
    ''' DateCreated and DateChanged is enforced.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ListingCategory_DateCreated() As Date
        Get
            Return mdte_ListingCategory_DateCreated
        End Get
        Set(value As Date)
            mdte_ListingCategory_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingCategory_DateCreated"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingCategory_DateChanged() As Date
        Get
            Return mdte_ListingCategory_DateChanged
        End Get
        Set(value As Date)
            mdte_ListingCategory_DateChanged = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingCategory_DateChanged"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingCategory_ChangedBy() As String
        Get
            Return mstr_ListingCategory_ChangedBy
        End Get
        Set(value As String)
            mstr_ListingCategory_ChangedBy = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingCategory_ChangedBy"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingCategory_RedirectToURL() As String
        Get
            Return mstr_ListingCategory_RedirectToURL
        End Get
        Set(value As String)
            mstr_ListingCategory_RedirectToURL = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingCategory_RedirectToURL"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingCategory_Expires() As Boolean
        Get
            Return mbol_ListingCategory_Expires
        End Get
        Set(value As Boolean)
            mbol_ListingCategory_Expires = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingCategory_Expires"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingCategory_DateExpires() As Date
        Get
            Return mdte_ListingCategory_DateExpires
        End Get
        Set(value As Date)
            mdte_ListingCategory_DateExpires = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingCategory_DateExpires"))
        End Set
    End Property
    ''' <summary>
    ''' This is a plain Integer with no lower bound, so a negative value is stored and reported as
    ''' given.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property CategoryActiveListingCount() As Integer
        Get
            Return mint_CategoryActiveListingCount
        End Get
        Set(value As Integer)
            mint_CategoryActiveListingCount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategoryActiveListingCount"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingCategory_StandardCategoryID() As Integer
        Get
            Return mint_ListingCategory_StandardCategoryID
        End Get
        Set(value As Integer)
            mint_ListingCategory_StandardCategoryID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingCategory_StandardCategoryID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property StandardCategory_StandardCategory() As String
        Get
            Return mstr_StandardCategory_StandardCategory
        End Get
        Set(value As String)
            mstr_StandardCategory_StandardCategory = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("StandardCategory_StandardCategory"))
        End Set
    End Property
    ''' <summary>
    ''' Member counts are stored separately from the overall active counts. For example,
    ''' CategoryActiveListingCount can be set to 12 and this property to 5 or to 20, and the class
    ''' keeps both without relating them.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property CategoryActiveMemberListingCount() As Integer
        Get
            Return mint_CategoryActiveMemberListingCount
        End Get
        Set(value As Integer)
            mint_CategoryActiveMemberListingCount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategoryActiveMemberListingCount"))
        End Set
    End Property
    ''' <summary>
    ''' A fresh object reads 0 here until a subcategory is assigned; the class itself gives 0 no
    ''' other meaning.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ListingSubCategory_SubCategoryID() As Integer
        Get
            Return mint_ListingSubCategory_SubCategoryID
        End Get
        Set(value As Integer)
            mint_ListingSubCategory_SubCategoryID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_SubCategoryID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingSubCategory_CategoryID() As Integer
        Get
            Return mint_ListingSubCategory_CategoryID
        End Get
        Set(value As Integer)
            mint_ListingSubCategory_CategoryID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_CategoryID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingSubCategory_SubCategory() As String
        Get
            Return mstr_ListingSubCategory_SubCategory
        End Get
        Set(value As String)
            mstr_ListingSubCategory_SubCategory = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_SubCategory"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingSubCategory_Keywords() As String
        Get
            Return mstr_ListingSubCategory_Keywords
        End Get
        Set(value As String)
            mstr_ListingSubCategory_Keywords = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_Keywords"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingSubCategory_Descr() As String
        Get
            Return mstr_ListingSubCategory_Descr
        End Get
        Set(value As String)
            mstr_ListingSubCategory_Descr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_Descr"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingSubCategory_DateCreated() As Date
        Get
            Return mdte_ListingSubCategory_DateCreated
        End Get
        Set(value As Date)
            mdte_ListingSubCategory_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_DateCreated"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingSubCategory_DateChanged() As Date
        Get
            Return mdte_ListingSubCategory_DateChanged
        End Get
        Set(value As Date)
            mdte_ListingSubCategory_DateChanged = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_DateChanged"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingSubCategory_ChangedBy() As String
        Get
            Return mstr_ListingSubCategory_ChangedBy
        End Get
        Set(value As String)
            mstr_ListingSubCategory_ChangedBy = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_ChangedBy"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingSubCategory_RedirectToURL() As String
        Get
            Return mstr_ListingSubCategory_RedirectToURL
        End Get
        Set(value As String)
            mstr_ListingSubCategory_RedirectToURL = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_RedirectToURL"))
        End Set
    End Property
    ''' <summary>
    ''' The subcategory expiry flag mirrors the category one but is independent of it, so a
    ''' subcategory can be marked as expiring while its category is not.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ListingSubCategory_Expires() As Boolean
        Get
            Return mbol_ListingSubCategory_Expires
        End Get
        Set(value As Boolean)
            mbol_ListingSubCategory_Expires = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_Expires"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ListingSubCategory_DateExpires() As Date
        Get
            Return mdte_ListingSubCategory_DateExpires
        End Get
        Set(value As Date)
            mdte_ListingSubCategory_DateExpires = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingSubCategory_DateExpires"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SubCategoryActiveListingCount() As Integer
        Get
            Return mint_SubCategoryActiveListingCount
        End Get
        Set(value As Integer)
            mint_SubCategoryActiveListingCount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SubCategoryActiveListingCount"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SubCategoryActiveMemberListingCount() As Integer
        Get
            Return mint_SubCategoryActiveMemberListingCount
        End Get
        Set(value As Integer)
            mint_SubCategoryActiveMemberListingCount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SubCategoryActiveMemberListingCount"))
        End Set
    End Property

    ''' <summary>
    ''' Each entity-numbered property raises its own notification name, with the digit as part of
    ''' the string. A listener filtering on names must match text such as
    ''' "CategoryActiveMemberListingEntityID1Count" exactly.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property CategoryActiveMemberListingEntityID1Count() As Integer
        Get
            Return mint_CategoryActiveMemberListingEntityID1Count
        End Get
        Set(value As Integer)
            mint_CategoryActiveMemberListingEntityID1Count = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategoryActiveMemberListingEntityID1Count"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SubCategoryActiveMemberListingEntityID1Count() As Integer
        Get
            Return mint_SubCategoryActiveMemberListingEntityID1Count
        End Get
        Set(value As Integer)
            mint_SubCategoryActiveMemberListingEntityID1Count = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SubCategoryActiveMemberListingEntityID1Count"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CategoryActiveMemberListingEntityID2Count() As Integer
        Get
            Return mint_CategoryActiveMemberListingEntityID2Count
        End Get
        Set(value As Integer)
            mint_CategoryActiveMemberListingEntityID2Count = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategoryActiveMemberListingEntityID2Count"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SubCategoryActiveMemberListingEntityID2Count() As Integer
        Get
            Return mint_SubCategoryActiveMemberListingEntityID2Count
        End Get
        Set(value As Integer)
            mint_SubCategoryActiveMemberListingEntityID2Count = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SubCategoryActiveMemberListingEntityID2Count"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CategoryActiveMemberListingEntityID3Count() As Integer
        Get
            Return mint_CategoryActiveMemberListingEntityID3Count
        End Get
        Set(value As Integer)
            mint_CategoryActiveMemberListingEntityID3Count = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategoryActiveMemberListingEntityID3Count"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SubCategoryActiveMemberListingEntityID3Count() As Integer
        Get
            Return mint_SubCategoryActiveMemberListingEntityID3Count
        End Get
        Set(value As Integer)
            mint_SubCategoryActiveMemberListingEntityID3Count = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SubCategoryActiveMemberListingEntityID3Count"))
        End Set
    End Property

    ''' <summary>
    ''' Web counts notify under their own names, so a view showing both overall and web totals must
    ''' handle both names to stay current.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property CategoryActiveWebListingCount() As Integer
        Get
            Return mint_CategoryActiveWebListingCount
        End Get
        Set(value As Integer)
            mint_CategoryActiveWebListingCount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategoryActiveWebListingCount"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CategoryActiveMemberWebListingCount() As Integer
        Get
            Return mint_CategoryActiveMemberWebListingCount
        End Get
        Set(value As Integer)
            mint_CategoryActiveMemberWebListingCount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategoryActiveMemberWebListingCount"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SubCategoryActiveWebListingCount() As Integer
        Get
            Return mint_SubCategoryActiveWebListingCount
        End Get
        Set(value As Integer)
            mint_SubCategoryActiveWebListingCount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SubCategoryActiveWebListingCount"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SubCategoryActiveMemberWebListingCount() As Integer
        Get
            Return mint_SubCategoryActiveMemberWebListingCount
        End Get
        Set(value As Integer)
            mint_SubCategoryActiveMemberWebListingCount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SubCategoryActiveMemberWebListingCount"))
        End Set
    End Property
End Class

''' <summary>
''' Unlike WC_Category, this class neither inherits WC_DataStructureBase nor raises change
''' notifications, and its properties carry no WC_DataStructure attribute. Assignments are silent to
''' any listener.
''' </summary>
Public Class WC_CategorySubCategoryCombination
    ''' <summary>
    ''' With zero defaults, a new combination reads as category 0, subcategory 0 and Count 0 until
    ''' set. Nothing here stops two instances from holding the same pair.
    ''' </summary>
    Private mint_CategoryID As Integer = 0
    Private mint_SubCategoryID As Integer = 0
    Private mint_Count As Integer = 0

    Public Property CategoryID As Integer
        Get
            Return mint_CategoryID
        End Get
        Set(value As Integer)
            mint_CategoryID = value
        End Set
    End Property

    Public Property SubCategoryID As Integer
        Get
            Return mint_SubCategoryID
        End Get
        Set(value As Integer)
            mint_SubCategoryID = value
        End Set
    End Property

    ''' <summary>
    ''' Count is assigned from outside, not incremented by the class. A caller tallying pairs must
    ''' read, add and write it back itself; for example, 2 becomes 3 only after Count = Count + 1.
    ''' </summary>
    Public Property Count As Integer
        Get
            Return mint_Count
        End Get
        Set(value As Integer)
            mint_Count = value
        End Set
    End Property
End Class
