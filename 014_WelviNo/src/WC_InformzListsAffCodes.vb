''' <summary>
''' Pairs an integer Id, defaulting to 0, with an AffCode string, defaulting to empty. Both
''' properties carry WC_DataStructure(True), and each setter stores its value and then passes the
''' property name to the inherited OnPropertyChanged.
''' </summary>
Public Class WC_InformzListsAffCodes
    Inherits WC_DataStructureBase

#Region " Private Member Variables "

    Private mint_Id As Integer = 0
    Private mstr_AffCode As String = ""

#End Region

#Region " Public Properties "
    <WC_DataStructure(True)>
    Public Property Id As Integer
        Get
            Return mint_Id
        End Get
        Set(value As Integer)
            mint_Id = value
            OnPropertyChanged("Id")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AffCode As String
        Get
            Return mstr_AffCode
        End Get
        Set(value As String)
            mstr_AffCode = value
            OnPropertyChanged("AffCode")
        End Set
    End Property


#End Region

End Class
