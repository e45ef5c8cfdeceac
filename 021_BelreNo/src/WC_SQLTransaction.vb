''' <summary>
''' Rolls back a failed transaction and reports the failure as a new Exception, adding extra
''' guidance for concurrency and web-request errors.
''' </summary>
Public Class WC_SQLTransaction

    Public Shared Sub RollBackTransaction(ByVal Tran As SqlClient.SqlTransaction, ByVal ExceptionThrown As Exception)
        Dim ErrorMessage As String = "The database transaction has been rolled back due to an error."
        Dim ErrorDetail As String = ""
        ' Matches the exact runtime type name, so subclasses of these types fall to Case Else. For
        ' a DBConcurrencyException the final message has the header, a blank line, the
        ' explanation, another blank line, then the original message.
        Select Case ExceptionThrown.GetType().ToString
            Case "System.Data.DBConcurrencyException"
                ErrorDetail &= vbCrLf & "A database concurrency error has occurred.  One of the records you are updating has been changed in the database since the last time you retrieved it.  This could have been done by another user or one of the system's offline updating functions."
                ErrorDetail &= vbCrLf & vbCrLf & CType(ExceptionThrown, DBConcurrencyException).Message
            Case "System.Net.WebException"
                ErrorDetail &= vbCrLf & "A web request exception has occurred.  This error is a possible indication of a problem with your" & _
                " network's ability to communicate with a web service (sometimes this is related to a proxy server).  If you see this message frequently, notfy your network administrator."
                ErrorDetail &= vbCrLf & vbCrLf & CType(ExceptionThrown, Net.WebException).Message
            Case Else
                ErrorDetail &= vbCrLf & ExceptionThrown.Message
        End Select
        ErrorMessage &= vbCrLf & ErrorDetail
        ' A failure during Rollback is swallowed so the message built above is still what gets
        ' raised.
        If Not Tran Is Nothing Then
            Try
                Tran.Rollback()
            Catch RollBackException As Exception
            End Try
        End If
        ' Always throws, so a caller's Catch that calls this never returns normally.
        Throw New Exception(ErrorMessage)
    End Sub

End Class
