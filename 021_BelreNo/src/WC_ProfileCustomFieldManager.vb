' Reads and sets the AvailableOnWebsite flag of one CustomFields row, chosen by CustomFieldID,
' through shared methods that each create and dispose their own WC_Data.
Imports WelviNo


#Const CUSTOM_DATA_MANAGER_ENABLED = "false"
#If CUSTOM_DATA_MANAGER_ENABLED = "false" Then

Public Class WC_ProfileCustomFieldManager

#Region "Update available on website"

    Public Shared Sub UpdateAvailableOnWebsite(ByVal CustomFieldID As Integer, ByVal IsAvailable As Boolean, Optional ByVal TransactionConnection As Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As Data.SqlClient.SqlTransaction = Nothing)
        ' CInt(True) is -1 in Visual Basic, so it is mapped to 1 here; True is written as 1 and
        ' False as 0.
        Dim mIsAvailable As Integer = CInt(IsAvailable)
        If (mIsAvailable = -1) Then
            mIsAvailable = 1
        End If
        Try
            Dim SQL As String = "Update CustomFields SET AvailableOnWebsite = " & mIsAvailable & " where CustomFieldID = " & CustomFieldID 

            Dim objData As New WC_Data("")
            ' The optional connection and transaction let a caller run this update inside its own
            ' transaction; without them the update runs on its own.
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteUpdateCommand(SQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(SQL)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Get Is Available"

    Public Shared Function IsAvailableOnWebsite(ByVal CustomFieldID As Integer) As Boolean
        Dim returnValue As Boolean = False

        Dim objData As New WC_Data("")
        Try
            Dim SQL As String = "select AvailableOnWebsite from CustomFields where CustomFieldID = " & CustomFieldID

            objData.OpenDataReader(SQL, System.Data.CommandType.Text)
            ' The last row read sets the result, and if no row matches the method returns False.
            While objData.DataReader.Read
                returnValue = CStr(CBool(objData.DataReader("AvailableOnWebsite").ToString))
            End While
            objData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return returnValue
    End Function

#End Region


End Class

#End If
