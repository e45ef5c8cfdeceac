''' <summary>
''' One named listing entry with a flag telling a directory apart from other items; each setter
''' raises a change notification carrying the property's name.
''' </summary>
Public Class WC_FTPItem
    Inherits WC_DataStructureBase

    Private mobl_IsDirectory As Boolean = False
    Private mstr_ItemName As String = ""

    Public Property IsDirectory() As Boolean
        Get
            Return mobl_IsDirectory
        End Get
        Set(ByVal Value As Boolean)
            mobl_IsDirectory = Value
            MyBase.OnPropertyChanged("IsDirectory")
        End Set
    End Property

    Public Property ItemName() As String
        Get
            Return mstr_ItemName
        End Get
        Set(ByVal Value As String)
            mstr_ItemName = Value
            MyBase.OnPropertyChanged("ItemName")

        End Set
    End Property
End Class
