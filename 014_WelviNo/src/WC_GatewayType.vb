' Describes one payment gateway type by ID, name, number and inactive flag. Each value is kept in
' a private field whose setter raises a change notification through the inherited
' OnPropertyChanged. All four properties carry the WC_DataStructure attribute with True.
Imports System.ComponentModel
Public Class WC_GatewayType
    Inherits WC_DataStructureBase
    'Gateway Class

    Private mint_GatewayTypeID As Integer = 0
    Private mstr_GatewayTypeName As String = ""
    Private mint_GatewayTypeNumber As Integer = 0
    ''' <summary>
    ''' A new gateway type starts active, because this flag is False until it is set.
    ''' </summary>
    Private mbol_Inactive As Boolean = False

#Region "Properties"

    <WC_DataStructure(True)>
    Public Property GatewayTypeID As Integer
        Get
            Return mint_GatewayTypeID
        End Get
        Set(ByVal value As Integer)
            mint_GatewayTypeID = value
            ' The notification string must match the property name exactly; renaming a property
            ' without updating it leaves bindings unrefreshed.
            OnPropertyChanged(New PropertyChangedEventArgs("GatewayTypeID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property GatewayTypeName As String
        Get
            Return mstr_GatewayTypeName
        End Get
        Set(ByVal value As String)
            mstr_GatewayTypeName = value
            OnPropertyChanged(New PropertyChangedEventArgs("GatewayTypeName"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property GatewayTypeNumber As Integer
        Get
            Return mint_GatewayTypeNumber
        End Get
        Set(ByVal value As Integer)
            mint_GatewayTypeNumber = value
            OnPropertyChanged(New PropertyChangedEventArgs("GatewayTypeNumber"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Inactive As Boolean
        Get
            Return mbol_Inactive
        End Get
        Set(ByVal value As Boolean)
            mbol_Inactive = value
            OnPropertyChanged(New PropertyChangedEventArgs("Inactive"))
        End Set
    End Property

#End Region 'Properties

End Class
