Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' The addresses of profiles (ProfileAddress table), each of an address type; and the copying of
''' addresses to profiles that inherit theirs from another profile.
''' </summary>
Public Class WC_ProfileAddressManager
    Inherits WC_DataManagerBase

    Private Shared ReadOnly mstr_Columns As String() = {"ProfileID", "AddressTypeID", "AddressType", "Address1", "Address2", "City", "State", "Zip", "ZipExt", "County", "Country", "ProfileDefault", "StartDate", "EndDate", "Descr", "DateCreated", "DateChanged"}

    Public Sub Insert(ByVal obj As WC_ProfileAddress, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        WC_ManagerDataAccess.StampCreated(obj)
        obj.ID = WC_ManagerDataAccess.InsertObject(Me, "ProfileAddress", obj, mstr_Columns, TransactionConnection, TransactionObject)
    End Sub

    ''' <summary>
    ''' The profiles' default billing addresses (address type "Billing" marked as the profile's
    ''' default).
    ''' </summary>
    Public Function GetProfileBillingDefaultAddressesForProfile(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_ProfileAddress)
        If ProfileIDs Is Nothing OrElse ProfileIDs.Count = 0 Then Return New List(Of WC_ProfileAddress)
        Dim prms As New List(Of SqlParameter)
        Dim strSQL As String = "SELECT * FROM ProfileAddress WHERE ProfileID IN (" & WC_ManagerDataAccess.InList(ProfileIDs, "ID", prms) & ") AND AddressType = 'Billing' AND ProfileDefault = 1 ORDER BY ProfileID, ID"
        Return WC_ManagerDataAccess.GetList(Of WC_ProfileAddress)(Me, strSQL, prms)
    End Function

    ''' <summary>
    ''' Copies the address of each profile that others inherit theirs from (Profile.InheritAddressFrom)
    ''' onto those profiles.
    ''' </summary>
    Public Shared Sub UpdateAddressInherency()
        Dim strSQL As String = "UPDATE p SET p.Address1 = src.Address1, p.Address2 = src.Address2, p.City = src.City, p.State = src.State, p.Zip = src.Zip, p.ZipExt = src.ZipExt, p.County = src.County, p.Country = src.Country " &
                               "FROM Profile p INNER JOIN Profile src ON src.ProfileID = p.InheritAddressFrom " &
                               "WHERE p.InheritAddressFrom > 0 AND p.InheritAddressFrom <> p.ProfileID"
        WC_ManagerDataAccess.ExecuteNonQuery(Nothing, strSQL, Nothing)
    End Sub

End Class
