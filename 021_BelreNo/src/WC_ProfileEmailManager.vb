Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' A profile's e-mail addresses (ProfileEmailAddress table), each of an EmailAddressType; one of
''' them may be the primary address.
''' </summary>
Public Class WC_ProfileEmailManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' The e-mail address type given to an address entered without one: the first type defined
    ''' (lowest EmailAddressTypeID), 0 when none is defined.
    ''' </summary>
    Public Shared ReadOnly Property DefaultProfileEmailTypeID As Integer
        Get
            Dim obj As Object = WC_ManagerDataAccess.ExecuteScalar(Nothing, "SELECT MIN(EmailAddressTypeID) FROM EmailAddressType", Nothing)
            Return If(obj Is Nothing, 0, CInt(obj))
        End Get
    End Property

    ''' <summary>
    ''' The profile's addresses with their type's name and description, the primary one first.
    ''' </summary>
    Public Function GetProfileEmailList(ByVal ProfileID As Integer, ByVal PrimaryOnly As Boolean) As List(Of WC_ProfileEmail)
        Dim strSQL As String = "SELECT ProfileEmailAddress.*, EmailAddressType.Name, EmailAddressType.Description FROM ProfileEmailAddress LEFT OUTER JOIN EmailAddressType ON EmailAddressType.EmailAddressTypeID = ProfileEmailAddress.EmailAddressTypeID WHERE ProfileEmailAddress.ProfileID = @ProfileID"
        If PrimaryOnly Then strSQL &= " AND ProfileEmailAddress.IsPrimary <> 0"
        strSQL &= " ORDER BY ProfileEmailAddress.IsPrimary DESC, ProfileEmailAddress.EmailAddress"
        Return WC_ManagerDataAccess.GetList(Of WC_ProfileEmail)(Me, strSQL, {WC_ManagerDataAccess.P("@ProfileID", ProfileID)})
    End Function

    ''' <summary>
    ''' Saves the address: a new one (ID 0) is inserted. Making it primary takes the primary mark
    ''' from the profile's other addresses.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_ProfileEmail)
        Dim bolPrimary As Boolean = obj.IsPrimary <> 0
        Dim prms As New List(Of SqlParameter) From {
            WC_ManagerDataAccess.P("@ProfileID", obj.ProfileID),
            WC_ManagerDataAccess.P("@EmailAddress", If(obj.EmailAddress, "").Trim),
            WC_ManagerDataAccess.P("@EmailAddressTypeID", obj.EmailAddressTypeID),
            WC_ManagerDataAccess.P("@IsPrimary", bolPrimary),
            WC_ManagerDataAccess.P("@ID", obj.ProfileEmailAddressID)}
        If bolPrimary Then
            WC_ManagerDataAccess.ExecuteNonQuery(Me, "UPDATE ProfileEmailAddress SET IsPrimary = 0 WHERE ProfileID = @ProfileID AND ProfileEmailAddressID <> @ID", {WC_ManagerDataAccess.P("@ProfileID", obj.ProfileID), WC_ManagerDataAccess.P("@ID", obj.ProfileEmailAddressID)})
        End If
        If obj.ProfileEmailAddressID <= 0 Then
            obj.ProfileEmailAddressID = WC_ManagerDataAccess.ExecuteInsert(Me, "INSERT INTO ProfileEmailAddress (ProfileID, EmailAddress, EmailAddressTypeID, IsPrimary) VALUES (@ProfileID, @EmailAddress, @EmailAddressTypeID, @IsPrimary)", prms.Take(4).ToList)
        Else
            WC_ManagerDataAccess.ExecuteNonQuery(Me, "UPDATE ProfileEmailAddress SET ProfileID = @ProfileID, EmailAddress = @EmailAddress, EmailAddressTypeID = @EmailAddressTypeID, IsPrimary = @IsPrimary WHERE ProfileEmailAddressID = @ID", prms)
        End If
    End Sub

    Public Sub Delete(ByVal obj As WC_ProfileEmail)
        WC_ManagerDataAccess.DeleteByKey(Me, "ProfileEmailAddress", "ProfileEmailAddressID", obj.ProfileEmailAddressID)
    End Sub

    ''' <summary>
    ''' Makes Email the profile's primary address: an address of the profile that already reads
    ''' so is marked primary, else the current primary address is changed to it, else it is added
    ''' as a primary address of the default type. Runs inside the given transaction when there is
    ''' one.
    ''' </summary>
    Public Shared Sub UpdateOrInsertEmailAsPrimaryEmail(ByVal Email As String, ByVal ProfileID As Integer, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        Dim strEmail As String = If(Email, "").Trim
        If strEmail = "" OrElse ProfileID <= 0 Then Exit Sub
        Dim strSQL As String =
            "IF EXISTS (SELECT 1 FROM ProfileEmailAddress WHERE ProfileID = @ProfileID AND EmailAddress = @Email) " &
            "BEGIN UPDATE ProfileEmailAddress SET IsPrimary = CASE WHEN EmailAddress = @Email THEN 1 ELSE 0 END WHERE ProfileID = @ProfileID END " &
            "ELSE IF EXISTS (SELECT 1 FROM ProfileEmailAddress WHERE ProfileID = @ProfileID AND IsPrimary <> 0) " &
            "BEGIN UPDATE ProfileEmailAddress SET EmailAddress = @Email WHERE ProfileEmailAddressID = (SELECT TOP 1 ProfileEmailAddressID FROM ProfileEmailAddress WHERE ProfileID = @ProfileID AND IsPrimary <> 0 ORDER BY ProfileEmailAddressID) END " &
            "ELSE BEGIN INSERT INTO ProfileEmailAddress (ProfileID, EmailAddress, EmailAddressTypeID, IsPrimary) VALUES (@ProfileID, @Email, @TypeID, 1) END"
        Dim intTypeID As Integer = CInt(If(WC_ManagerDataAccess.ExecuteScalar(Nothing, "SELECT MIN(EmailAddressTypeID) FROM EmailAddressType", Nothing, TransactionConnection, TransactionObject), 0))
        WC_ManagerDataAccess.ExecuteNonQuery(Nothing, strSQL, {WC_ManagerDataAccess.P("@ProfileID", ProfileID), WC_ManagerDataAccess.P("@Email", strEmail), WC_ManagerDataAccess.P("@TypeID", intTypeID)}, TransactionConnection, TransactionObject)
    End Sub

End Class
