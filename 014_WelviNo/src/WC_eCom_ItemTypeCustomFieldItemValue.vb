''' <summary>
''' Holds one stored custom-field value for a particular item: its own ID, ItemID, ItemTypeID,
''' ItemTypeCustomFieldID and the value as text. Every property except CustomFieldName is marked
''' WC_DataStructure(True). Each setter stores its value and then calls OnPropertyChanged with the
''' property name.
''' </summary>
Public Class WC_eCom_ItemTypeCustomFieldItemValue
    Inherits WC_DataStructureBase


    Private mint_ItemTypeCustomFieldValueID As Integer = 0
    <WC_DataStructure(True)> _
      Public Property ItemTypeCustomFieldValueID() As Integer
        Get
            Return mint_ItemTypeCustomFieldValueID
        End Get
        Set(ByVal value As Integer)
            mint_ItemTypeCustomFieldValueID = value
            OnPropertyChanged("ItemTypeCustomFieldValueID")
        End Set
    End Property

    Private mint_ItemID As Integer = 0
    <WC_DataStructure(True)> _
      Public Property ItemID() As Integer
        Get
            Return mint_ItemID
        End Get
        Set(ByVal value As Integer)
            mint_ItemID = value
            OnPropertyChanged("ItemID")
        End Set
    End Property

    Private mint_ItemTypeID As Integer = 0
    <WC_DataStructure(True)> _
      Public Property ItemTypeID() As Integer
        Get
            Return mint_ItemTypeID
        End Get
        Set(ByVal value As Integer)
            mint_ItemTypeID = value
            OnPropertyChanged("ItemTypeID")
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

    ''' <summary>
    ''' Kept as a String whatever it holds. No conversion or validation happens in this class, so a
    ''' number such as 5 is stored as the text "5".
    ''' </summary>
    Private mstr_Value As String = ""
    <WC_DataStructure(True)> _
      Public Property Value() As String
        Get
            Return mstr_Value
        End Get
        Set(ByVal value As String)
            ' Inside this setter, value means the setter parameter, not the Value property,
            ' because VB's case-insensitive names let the parameter hide it.
            mstr_Value = value
            OnPropertyChanged("Value")
        End Set
    End Property

    Private mstr_CustomFieldName As String = ""
    ''' <summary>
    ''' The only property without the attribute. It is set independently of ItemTypeCustomFieldID,
    ''' so the name and that ID can disagree unless the caller keeps them aligned.
    ''' </summary>
    Public Property CustomFieldName() As String
        Get
            Return mstr_CustomFieldName
        End Get
        Set(ByVal value As String)
            mstr_CustomFieldName = value
            OnPropertyChanged("CustomFieldName")
        End Set
    End Property

End Class
