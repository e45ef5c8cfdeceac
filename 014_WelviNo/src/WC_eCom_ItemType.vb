''' <summary>
''' Describes one item type: its ID, name, description, creation and change dates, a ChangedBy
''' string and a list of WC_eCom_ItemTypeCustomField entries. The scalar properties carry
''' WC_DataStructure(True) and notify through OnPropertyChanged after storing. CustomFields has no
''' attribute and notifies only when the whole list is replaced.
''' </summary>
Public Class WC_eCom_ItemType
    Inherits WC_DataStructureBase

    Private mint_ECOM_ItemTypeID As Integer = 0
    <WC_DataStructure(True)> _
   Public Property ECOM_ItemTypeID() As Integer
        Get
            Return mint_ECOM_ItemTypeID
        End Get
        Set(ByVal value As Integer)
            mint_ECOM_ItemTypeID = value
            OnPropertyChanged("ECOM_ItemTypeID")
        End Set
    End Property

    Private mstr_ECOM_ItemType As String = ""
    <WC_DataStructure(True)> _
    Public Property ECOM_ItemType() As String
        Get
            Return mstr_ECOM_ItemType
        End Get
        Set(ByVal value As String)
            mstr_ECOM_ItemType = value
            OnPropertyChanged("ECOM_ItemType")
        End Set
    End Property

    Private mstr_ECOM_ItemTypeDesc As String = ""
    <WC_DataStructure(True)> _
    Public Property ECOM_ItemTypeDesc() As String
        Get
            Return mstr_ECOM_ItemTypeDesc
        End Get
        Set(ByVal value As String)
            mstr_ECOM_ItemTypeDesc = value
            OnPropertyChanged("ECOM_ItemTypeDesc")
        End Set
    End Property

    ''' <summary>
    ''' Both date fields start at a fixed literal date instead of the default Date value. A record
    ''' whose dates were never assigned therefore reports that literal.
    ''' </summary>
    Private mdte_DateCreated As Date = #1/1/1900#
    <WC_DataStructure(True)> _
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            OnPropertyChanged("DateCreated")
        End Set
    End Property

    Private mdte_DateChanged As Date = #1/1/1900#
    <WC_DataStructure(True)> _
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged("DateChanged")
        End Set
    End Property

    Private mstr_ChangedBy As String = ""
    <WC_DataStructure(True)> _
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            mstr_ChangedBy = value
            OnPropertyChanged("ChangedBy")
        End Set
    End Property

    ''' <summary>
    ''' The list is created along with the instance, so a new item type starts with zero custom
    ''' fields rather than Nothing. It can become Nothing only if a caller assigns Nothing.
    ''' </summary>
    Private mlst_CustomFields As New List(Of WC_eCom_ItemTypeCustomField)
    ''' <summary>
    ''' The getter hands out the live list, so Add or Remove on it changes this record directly.
    ''' OnPropertyChanged fires only from the setter, so those changes raise no notification.
    ''' </summary>
    Public Property CustomFields() As List(Of WC_eCom_ItemTypeCustomField)
        Get
            Return mlst_CustomFields
        End Get
        Set(ByVal value As List(Of WC_eCom_ItemTypeCustomField))
            mlst_CustomFields = value
            OnPropertyChanged("CustomFields")
        End Set
    End Property

End Class
