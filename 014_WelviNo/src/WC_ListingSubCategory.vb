''' <summary>
''' Holds one listing subcategory record, carrying its own SubCategoryID alongside an integer
''' CategoryID, as fields behind properties whose setters store the value and then raise the
''' inherited change notification named after the property. The constructor gives every field a
''' non-null default. Nothing here loads, saves or validates the values, and CategoryID is kept only
''' as a number, with no reference to a category object.
''' </summary>
Public Class WC_ListingSubCategory
    Inherits WC_DataStructureBase

#Region "Constructor"
    ''' <summary>
    ''' Sets zero for both IDs, empty strings for the text fields, False for Expires and 1/1/1900
    ''' for all three dates; unlike the category class, there are no code fields and no
    ''' StandardCategoryID.
    ''' </summary>
    Public Sub New()
        mint_SubCategoryID = 0
        mint_CategoryID = 0
        mstr_SubCategory = ""
        mstr_Keywords = ""
        mstr_Descr = ""
        mdte_DateCreated = #1/1/1900#
        mdte_DateChanged = #1/1/1900#
        mstr_ChangedBy = ""
        mstr_RedirectToURL = ""
        mbol_Expires = False
        mdte_DateExpires = #1/1/1900#
    End Sub
#End Region

#Region "SubCategoryID Property"
    ''' <summary>
    ''' SubCategoryID and CategoryID both start at 0, so an instance that is never filled has both
    ''' keys at 0, and nothing here rejects that.
    ''' </summary>
    Private mint_SubCategoryID As Integer
    <WC_DataStructure(True)>
    Public Property SubCategoryID() As Integer
        Get
            Return mint_SubCategoryID
        End Get
        Set(value As Integer)
            mint_SubCategoryID = value
            ' The notification fires on every assignment, even of an unchanged value, and the
            ' literal name must stay identical to the property name for listeners that match on
            ' PropertyName.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SubCategoryID"))
        End Set
    End Property
#End Region

#Region "CategoryID Property"
    Private mint_CategoryID As Integer
    <WC_DataStructure(True)>
    Public Property CategoryID() As Integer
        Get
            Return mint_CategoryID
        End Get
        Set(value As Integer)
            ' CategoryID is stored as given; the setter does not check that it refers to an
            ' existing category or that it differs from 0.
            mint_CategoryID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategoryID"))
        End Set
    End Property
#End Region

#Region "SubCategory Property"
    Private mstr_SubCategory As String
    <WC_DataStructure(True)>
    Public Property SubCategory() As String
        Get
            Return mstr_SubCategory
        End Get
        Set(value As String)
            ' Assigning Nothing stores Nothing and replaces the empty-string default set in the
            ' constructor.
            mstr_SubCategory = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SubCategory"))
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
        Set(value As String)
            mstr_Keywords = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Keywords"))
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
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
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
        Set(value As DateTime)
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
        Set(value As DateTime)
            ' Setting DateChanged does not touch ChangedBy or DateCreated, so callers must update
            ' those fields together.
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
        Set(value As String)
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
        Set(value As String)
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
        Set(value As Boolean)
            ' Expires and DateExpires are set independently; neither setter changes the other.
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
        Set(value As DateTime)
            mdte_DateExpires = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateExpires"))
        End Set
    End Property
#End Region

End Class
