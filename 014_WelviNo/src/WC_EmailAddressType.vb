''' <summary>
''' Holds one email address type record: an integer ID plus Name and Description text, each property
''' marked WC_DataStructure(True). Every setter writes the backing field first and then calls the
''' base class's OnPropertyChanged with the property name. Because of that order, a handler that
''' reads the property during the notification already sees the new value.
''' </summary>
Public Class WC_EmailAddressType
    Inherits WC_DataStructureBase
    Private mint_EmailAddressTypeID As Integer = 0

    Private mstr_Name As String = ""
    Private mstr_Description As String = ""

    <WC_DataStructure(True)> _
    Public Property EmailAddressTypeID() As Integer
        Get
            Return mint_EmailAddressTypeID
        End Get
        Set(ByVal value As Integer)
            mint_EmailAddressTypeID = value
            OnPropertyChanged("EmailAddressTypeID")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal value As String)
            mstr_Name = value
            OnPropertyChanged("Name")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Description() As String
        Get
            Return mstr_Description
        End Get
        Set(ByVal value As String)
            mstr_Description = value
            OnPropertyChanged("Description")
        End Set
    End Property

End Class
