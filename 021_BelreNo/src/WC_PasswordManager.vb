Public Class WC_PasswordManager
    Inherits WC_DataManagerBase
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Sets the stored password of one profile to an empty string. An id with no matching row
    ''' updates nothing.
    ''' </summary>
    Public Sub ClearProfilePassword(ProfileId As Integer)

        Try

            ' The id is an Integer, so its text is only digits with an optional minus sign.
            Dim xstr_Sql As String = "Update Profile Set Password = '' Where ProfileId = " & ProfileId.ToString

            Dim xobj_Data As WC_Data = InitializeDataAccessLayer()
            If (TransactionConnection Is Nothing = False) Then
                'Even if the command executed is not within the Class Transaction Manager, pass the Connection and Transaction object so that this row is not locked(synchronization)
                xobj_Data.ExecuteUpdateCommand(xstr_Sql, TransactionConnection, TransactionObject)
            Else
                xobj_Data.ExecuteUpdateCommand(xstr_Sql, Nothing, Nothing)
            End If
            xobj_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try


    End Sub
    ''' <summary>
    ''' Same as ClearProfilePassword, but for the Users table and its Pass column.
    ''' </summary>
    Public Sub ClearUserPassword(UserNum As Integer)
        Try

            Dim xstr_Sql As String = "Update Users Set Pass = '' Where UserNum = " & UserNum.ToString

            Dim xobj_Data As WC_Data = InitializeDataAccessLayer()
            If (TransactionConnection Is Nothing = False) Then
                'Even if the command executed is not within the Class Transaction Manager, pass the Connection and Transaction object so that this row is not locked(synchronization)
                xobj_Data.ExecuteUpdateCommand(xstr_Sql, TransactionConnection, TransactionObject)
            Else
                xobj_Data.ExecuteUpdateCommand(xstr_Sql, Nothing, Nothing)
            End If
            xobj_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
