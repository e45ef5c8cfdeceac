''' <summary>
''' Links one custom field to one item type with a display position: its own ID,
''' ItemTypeCustomFieldID, ECOM_ItemTypeID and DisplayOrder. Those four are marked
''' WC_DataStructure(True) and notify after each store. Two object properties, ItemTypeCustomField
''' and ItemType, can hold the referenced records alongside those IDs.
''' </summary>
Public Class WC_eCom_ItemTypeItemTypeCustomField
    Inherits WC_DataStructureBase


    Private mint_ItemTypeItemTypeCustomFieldID As Integer = 0
    <WC_DataStructure(True)> _
     Public Property ItemTypeItemTypeCustomFieldID() As Integer
        Get
            Return mint_ItemTypeItemTypeCustomFieldID
        End Get
        Set(ByVal value As Integer)
            mint_ItemTypeItemTypeCustomFieldID = value
            OnPropertyChanged("ItemTypeItemTypeCustomFieldID")
        End Set
    End Property

    Private mint_ItemTypeCustomFieldID As Integer = 0
    <WC_DataStructure(True)> _
     Public Property ItemTypeCustomFieldID() As Integer
        Get
            Return mint_ItemTypeCustomFieldID
        End Get
        Set(ByVal value As Integer)
            mint_ItemTypeCustomFieldID = value
            OnPropertyChanged("ItemTypeCustomFieldID")
        End Set
    End Property

    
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

    ''' <summary>
    ''' Starts at 0. Nothing here enforces uniqueness or a range, so several links can share the
    ''' same order value.
    ''' </summary>
    Private mint_DisplayOrder As Integer = 0
    <WC_DataStructure(True)> _
      Public Property DisplayOrder() As Integer
        Get
            Return mint_DisplayOrder
        End Get
        Set(ByVal value As Integer)
            mint_DisplayOrder = value
            OnPropertyChanged("DisplayOrder")
        End Set
    End Property

    ''' <summary>
    ''' Nothing until a caller assigns it.
    ''' </summary>
    Private mobj_ItemTypeCustomField As WC_eCom_ItemTypeCustomField
    ''' <summary>
    ''' This setter raises no OnPropertyChanged and does not touch ItemTypeCustomFieldID. Keeping
    ''' the object and the ID consistent is left to the caller.
    ''' </summary>
    Public Property ItemTypeCustomField() As WC_eCom_ItemTypeCustomField
        Get
            Return mobj_ItemTypeCustomField
        End Get
        Set(ByVal value As WC_eCom_ItemTypeCustomField)
            mobj_ItemTypeCustomField = value
        End Set
    End Property

    Private mobj_ItemType As WC_eCom_ItemType
    ''' <summary>
    ''' As with ItemTypeCustomField, setting this leaves ECOM_ItemTypeID unchanged and raises no
    ''' notification.
    ''' </summary>
    Public Property ItemType() As WC_eCom_ItemType
        Get
            Return mobj_ItemType
        End Get
        Set(ByVal value As WC_eCom_ItemType)
            mobj_ItemType = value
        End Set
    End Property

End Class
