' Links a product license value to an integer revenue item number, both flagged for grid display
' through WC_DataStructure(True). Each setter stores the value and then raises change notification
' through the base class, so bound listeners see the new value.
Imports System.ComponentModel
Imports System.Reflection.MethodBase

Public Class WC_AppManager_ProductLicenseCorpRevenueItem
    Inherits WC_DataStructureBase

   
    Public Sub New()


    End Sub

#Region "DataBase Fields"


    ''' <summary>
    ''' Starts at WC_ProductName.None until a caller assigns a license.
    ''' </summary>
    Private mint_ProductLicenseNumber As WC_ProductLicense.WC_ProductName = WC_ProductLicense.WC_ProductName.None
    ''' <summary>
    ''' associated Product License number
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property ProductLicenseNumber() As WC_ProductLicense.WC_ProductName
        Get
            Return mint_ProductLicenseNumber
        End Get
        Set(ByVal value As WC_ProductLicense.WC_ProductName)
            ' Notification fires on every assignment, even when the value is unchanged.
            mint_ProductLicenseNumber = Value
            OnPropertyChanged(New PropertyChangedEventArgs("ProductLicenseNumber"))
        End Set
    End Property

    Private mint_CorpRevenueItemNum As Integer = 0
    ''' <summary>
    ''' associated Corp Revenue Item
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property CorpRevenueItemNum() As Integer
        Get
            Return mint_CorpRevenueItemNum
        End Get
        Set(ByVal value As Integer)
            mint_CorpRevenueItemNum = Value
            OnPropertyChanged(New PropertyChangedEventArgs("CorpRevenueItemNum"))
        End Set
    End Property

#End Region

End Class
