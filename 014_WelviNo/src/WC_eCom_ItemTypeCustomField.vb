' Describes one custom field definition: an ID, a name and description, a data type string and
' three display or search flags, plus a DisplayName computed from Name and Descr. Stored
' properties follow the store-then-OnPropertyChanged pattern of WC_DataStructureBase and carry
' WC_DataStructure(True); DisplayName has neither.
Imports System.ComponentModel
Public Class WC_eCom_ItemTypeCustomField
    Inherits WC_DataStructureBase
    Private mint_ItemTypeCustomFieldID As Integer = 0
    Private mstr_Name As String = ""
    Private mstr_Descr As String = ""
    Private mstr_DataType As String = ""
    Private mbol_Searchable As Boolean = False
    Private mbol_ShowOnListPages As Boolean = False
    Private mbol_ShowOnDetailPage As Boolean = False

    Public ReadOnly Property DisplayName() As String
        Get
            ' Descr must not be Nothing when this is read, since Trim is called on it directly.
            ' For example, Name "Color" with Descr "Paint finish" gives "Color - Paint finish",
            ' while a Descr of "   " trims to empty and gives just "Color". The untrimmed Descr is
            ' appended, so its own spaces are kept.
            If Descr.Trim() <> "" Then
                Return Name & " - " & Descr
            Else
                Return Name
            End If
        End Get
    End Property

    <WC_DataStructure(True)>
    Public Property ItemTypeCustomFieldID() As Integer
        Get
            Return mint_ItemTypeCustomFieldID
        End Get
        Set(value As Integer)
            mint_ItemTypeCustomFieldID = value
            OnPropertyChanged("ItemTypeCustomFieldID")
        End Set
    End Property

    ''' <summary>
    ''' The Name and Descr setters notify only their own names, not DisplayName, even though
    ''' DisplayName depends on both.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(value As String)
            mstr_Name = value
            OnPropertyChanged("Name")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged("Descr")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DataType() As String
        Get
            Return mstr_DataType
        End Get
        Set(value As String)
            mstr_DataType = value
            OnPropertyChanged("DataType")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Searchable() As Boolean
        Get
            Return mbol_Searchable
        End Get
        Set(value As Boolean)
            mbol_Searchable = value
            OnPropertyChanged("Searchable")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ShowOnListPages() As Boolean
        Get
            Return mbol_ShowOnListPages
        End Get
        Set(value As Boolean)
            mbol_ShowOnListPages = value
            OnPropertyChanged("ShowOnListPages")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ShowOnDetailPage() As Boolean
        Get
            Return mbol_ShowOnDetailPage
        End Get
        Set(value As Boolean)
            mbol_ShowOnDetailPage = value
            OnPropertyChanged("ShowOnDetailPage")
        End Set
    End Property

End Class
