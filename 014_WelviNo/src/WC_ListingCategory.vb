''' <summary>
''' Holds one listing category record as plain fields, each exposed through a property whose setter
''' stores the value and then raises the inherited OnPropertyChanged notification with the
''' property's own name. The constructor fills every field with a non-null default, so a fresh
''' instance can be read or bound before any value is loaded. No property trims or checks its value,
''' or ties it to another, so Expires and DateExpires, or the two dates and ChangedBy, agree only if
''' callers set them together. Every public property carries the same WC_DataStructure(True)
''' attribute.
''' </summary>
Public Class WC_ListingCategory
    Inherits WC_DataStructureBase

#Region "Constructor"
    ''' <summary>
    ''' Gives each field an explicit starting value: zero for the two integer IDs, empty strings for
    ''' all text, False for Expires and the 1/1/1900 literal for the three dates, so no string
    ''' property returns Nothing until a caller assigns it.
    ''' </summary>
    Public Sub New()
        mint_CategoryID = 0
        mstr_Category = ""
        mstr_Descr = ""
        mstr_Keywords = ""
        mstr_SICCode = ""
        mstr_NAICSCode = ""
        mstr_OtherCode1 = ""
        mstr_OtherCode2 = ""
        ' All three dates share this same default, so code that compares a date against 1/1/1900
        ' cannot tell an untouched instance from one that was explicitly given that date.
        mdte_DateCreated = #1/1/1900#
        mdte_DateChanged = #1/1/1900#
        mstr_ChangedBy = ""
        mstr_RedirectToURL = ""
        mbol_Expires = False
        mdte_DateExpires = #1/1/1900#
        mint_StandardCategoryID = 0
    End Sub
#End Region

#Region "CategoryID Property"
    ''' <summary>
    ''' Each backing field is written only by the constructor and by its own setter, so every change
    ''' after construction goes through a setter and raises a notification.
    ''' </summary>
    Private mint_CategoryID As Integer

    <WC_DataStructure(True)>
    Public Property CategoryID() As Integer
        Get
            Return mint_CategoryID
        End Get
        Set(ByVal value As Integer)
            mint_CategoryID = value
            ' The event is raised on every assignment, even when the new value equals the old one;
            ' the name string must match the property name exactly, because listeners receive it
            ' as PropertyName.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategoryID"))
        End Set
    End Property
#End Region

#Region "Category Property"
    Private mstr_Category As String

    <WC_DataStructure(True)>
    Public Property Category() As String
        Get
            Return mstr_Category
        End Get
        Set(ByVal value As String)
            ' There is no trimming or null check here: assigning Nothing stores Nothing and
            ' replaces the empty-string default from the constructor.
            mstr_Category = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Category"))
        End Set
    End Property
#End Region

#Region "Descr Property"
    Private mstr_Descr As String

    <WC_DataStructure(True)>
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
        End Set
    End Property
#End Region

#Region "Keywords Property"
    Private mstr_Keywords As String

    <WC_DataStructure(True)>
    Public Property Keywords() As String
        Get
            Return mstr_Keywords
        End Get
        Set(ByVal value As String)
            mstr_Keywords = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Keywords"))
        End Set
    End Property
#End Region

#Region "SICCode Property"
    Private mstr_SICCode As String

    <WC_DataStructure(True)>
    Public Property SICCode() As String
        Get
            Return mstr_SICCode
        End Get
        Set(ByVal value As String)
            mstr_SICCode = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SICCode"))
        End Set
    End Property
#End Region

#Region "NAICSCode Property"
    Private mstr_NAICSCode As String

    <WC_DataStructure(True)>
    Public Property NAICSCode() As String
        Get
            Return mstr_NAICSCode
        End Get
        Set(ByVal value As String)
            mstr_NAICSCode = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("NAICSCode"))
        End Set
    End Property
#End Region

#Region "OtherCode1 Property"
    Private mstr_OtherCode1 As String

    <WC_DataStructure(True)>
    Public Property OtherCode1() As String
        Get
            Return mstr_OtherCode1
        End Get
        Set(ByVal value As String)
            mstr_OtherCode1 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("OtherCode1"))
        End Set
    End Property
#End Region

#Region "OtherCode2 Property"
    Private mstr_OtherCode2 As String

    <WC_DataStructure(True)>
    Public Property OtherCode2() As String
        Get
            Return mstr_OtherCode2
        End Get
        Set(ByVal value As String)
            mstr_OtherCode2 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("OtherCode2"))
        End Set
    End Property
#End Region

#Region "DateCreated Property"
    Private mdte_DateCreated As DateTime

    <WC_DataStructure(True)>
    Public Property DateCreated() As DateTime
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal value As DateTime)
            ' DateCreated and DateChanged are independent fields; setting either one never updates
            ' the other or ChangedBy.
            mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property
#End Region

#Region "DateChanged Property"
    Private mdte_DateChanged As DateTime

    <WC_DataStructure(True)>
    Public Property DateChanged() As DateTime
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal value As DateTime)
            mdte_DateChanged = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property
#End Region

#Region "ChangedBy Property"
    Private mstr_ChangedBy As String

    <WC_DataStructure(True)>
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            mstr_ChangedBy = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ChangedBy"))
        End Set
    End Property
#End Region

#Region "RedirectToURL Property"
    Private mstr_RedirectToURL As String

    <WC_DataStructure(True)>
    Public Property RedirectToURL() As String
        Get
            Return mstr_RedirectToURL
        End Get
        Set(ByVal value As String)
            ' The value is stored exactly as given and is not checked for URL form.
            mstr_RedirectToURL = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("RedirectToURL"))
        End Set
    End Property
#End Region

#Region "Expires Property"
    Private mbol_Expires As Boolean

    <WC_DataStructure(True)>
    Public Property Expires() As Boolean
        Get
            Return mbol_Expires
        End Get
        Set(ByVal value As Boolean)
            ' Setting Expires leaves DateExpires untouched, and setting DateExpires does not
            ' switch Expires on.
            mbol_Expires = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Expires"))
        End Set
    End Property
#End Region

#Region "DateExpires Property"
    Private mdte_DateExpires As DateTime

    <WC_DataStructure(True)>
    Public Property DateExpires() As DateTime
        Get
            Return mdte_DateExpires
        End Get
        Set(ByVal value As DateTime)
            mdte_DateExpires = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateExpires"))
        End Set
    End Property
#End Region

#Region "StandardCategoryID Property"
    Private mint_StandardCategoryID As Integer

    <WC_DataStructure(True)>
    Public Property StandardCategoryID() As Integer
        Get
            Return mint_StandardCategoryID
        End Get
        Set(ByVal value As Integer)
            ' StandardCategoryID is a separate integer from CategoryID, also defaulting to 0; the
            ' class keeps no link between the two values.
            mint_StandardCategoryID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("StandardCategoryID"))
        End Set
    End Property
#End Region

End Class
