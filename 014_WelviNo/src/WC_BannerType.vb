''' <summary>
''' Carries one banner type row: an Integer ID, a name and a description, which start at zero or an
''' empty string. Every property is marked WC_DataStructure(True). Each setter stores the value and
''' then passes a PropertyChangedEventArgs naming that property to the base class's
''' OnPropertyChanged.
''' </summary>
Public Class WC_BannerType
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mint_BannerTypeID As Integer = 0
    Private mstr_BannerType As String = ""
    Private mstr_Descr As String = ""
#End Region

#Region " Public Properties "
    <WC_DataStructure(True)>
    Public Property BannerTypeID() As Integer
        Get
            Return mint_BannerTypeID
        End Get
        Set(ByVal value As Integer)
            mint_BannerTypeID = value
            ' The name passed in PropertyChangedEventArgs is a string literal, so renaming the
            ' property means editing this string too. The call is made even when the new value
            ' equals the old one.
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BannerTypeID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BannerType() As String
        Get
            Return mstr_BannerType
        End Get
        Set(ByVal value As String)
            mstr_BannerType = value
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BannerType"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
        End Set
    End Property
#End Region

End Class
