''' <summary>
''' Holds one shipping type: ShippingTypeID, ShippingType, Descr and an integer ItemNum, all marked
''' WC_DataStructure(True). Each setter stores its value and then calls OnPropertyChanged with the
''' property name, so listeners see the updated value.
''' </summary>
Public Class WC_eCom_ShippingType
    Inherits WC_DataStructureBase

    Private mint_ShippingTypeID As Integer = 0
    <WC_DataStructure(True)> _
     Public Property ShippingTypeID() As Integer
        Get
            Return mint_ShippingTypeID
        End Get
        Set(ByVal value As Integer)
            mint_ShippingTypeID = value
            OnPropertyChanged("ShippingTypeID")
        End Set
    End Property

    Private mstr_ShippingType As String = ""
    <WC_DataStructure(True)> _
    Public Property ShippingType() As String
        Get
            Return mstr_ShippingType
        End Get
        Set(ByVal value As String)
            mstr_ShippingType = value
            OnPropertyChanged("ShippingType")
        End Set
    End Property

    Private mstr_Descr As String = ""
    <WC_DataStructure(True)> _
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            OnPropertyChanged("Descr")
        End Set
    End Property


    ''' <summary>
    ''' An integer that defaults to 0 and is stored as given, with no range check, so zero and
    ''' negative values are kept.
    ''' </summary>
    Private mint_ItemNum As Integer = 0
    <WC_DataStructure(True)> _
     Public Property ItemNum() As Integer
        Get
            Return mint_ItemNum
        End Get
        Set(ByVal value As Integer)
            mint_ItemNum = value
            OnPropertyChanged("ItemNum")
        End Set
    End Property

End Class
