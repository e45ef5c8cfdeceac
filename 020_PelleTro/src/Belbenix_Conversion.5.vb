' Loads typed DataSet tables into the SQL Server tables of the same name, with one public method
' per target table and nearly identical code in each. Each method either opens the shared
' SqlConnection1 and begins its own transaction, or joins a transaction the caller passes in. It
' then optionally deletes every existing row of the target table through the shared SqlCommand1,
' and hands the rows to PerformSQLBulkCopy under that same transaction. A method commits and
' closes the connection only when it began the transaction itself, so a caller can group several
' Populate calls into one all-or-nothing load and commit at the end. Failures in the delete or
' copy roll the transaction back and reach the caller as a plain Exception carrying the innermost
' exception's text.
Imports WelviNo

Partial Public Class Belbenix_Conversion
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Replaces or appends the rows of ProfileCustomFields from the given typed data table.
    ''' DeleteExistingRecords chooses between a full replace and an append, and
    ''' UseSourceIdentityValue is passed to PerformSQLBulkCopy unchanged. TransactionObject decides
    ''' who owns the transaction: with Nothing, this call begins, commits and closes; a supplied
    ''' transaction is only used, never committed here.
    ''' </summary>
    Public Sub PopulateProfileCustomFieldsTable(ByVal ProfileCustomFieldsDataTable As dsProfileCustomFields.ProfileCustomFieldsDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            ' A SqlConnection allows only one pending local transaction, so calling this while
            ' another transaction is still open on SqlConnection1 makes BeginTransaction throw.
            ' That exception is outside the inner Try, so no rollback is attempted and the outer
            ' handler wraps it.
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                ' The caller's transaction is used as is, and the shared SqlConnection1 field is
                ' pointed at that transaction's connection. The field keeps this value after the
                ' method returns, so later calls on this component work on the caller's
                ' connection.
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    ' SqlClient refuses to run a command on a connection with a pending local
                    ' transaction unless the command carries that transaction. Enlisting
                    ' SqlCommand1 here also makes the delete commit or roll back together with the
                    ' bulk copy that follows.
                    SqlCommand1.Transaction = SqlTran

                    ' There is no WHERE clause, so every row is removed regardless of what the
                    ' data table holds. For example, a 500-row table loaded with 300 new rows ends
                    ' with 300 rows, not 800.
                    SqlCommand1.CommandText = "Delete ProfileCustomFields"

                    ' Sixty seconds applies to the delete alone. A table whose delete runs longer
                    ' raises a timeout, which takes the rollback path below.
                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("ProfileCustomFields", ProfileCustomFieldsDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                ' Only the owner of the transaction commits. With a caller-supplied transaction
                ' the new rows stay uncommitted until the caller commits, and the connection is
                ' left open for the caller's next step.
                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    ' The connection is closed after commit even if it was already open before
                    ' this call began.
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                ' The rollback also applies to a caller-supplied transaction and undoes whatever
                ' earlier calls wrote through it. For example, if the Committee load succeeds and
                ' the CommitteeMember load then fails on the same transaction, neither table keeps
                ' its new rows. Only the innermost exception is rethrown.
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            ' Everything leaving the method is a new plain Exception whose message is the ToString
            ' text of the innermost exception, including its type name, message and stack trace.
            ' Callers therefore cannot catch SqlException by type from these methods.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces or appends Committee rows. When given a caller-supplied transaction, it can share
    ''' one unit of work with the CommitteeMember and CommitteeMeeting loads, and the caller decides
    ''' whether all of them commit together.
    ''' </summary>
    Public Sub PopulateCommitteeTable(ByVal CommitteeDataTable As DsCommittee.CommitteeDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    ' Empties the whole Committee table inside the transaction. Until commit, the
                    ' removed rows are still restorable by rollback.
                    SqlCommand1.CommandText = "Delete Committee"

                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("Committee", CommitteeDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads CommitteeMember rows with the same ownership rule as the other methods here: this call
    ''' commits only when TransactionObject is Nothing.
    ''' </summary>
    Public Sub PopulateCommitteeMemberTable(ByVal CommitteeMemberDataTable As DsCommitteeMember.CommitteeMemberDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete CommitteeMember"

                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("CommitteeMember", CommitteeMemberDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                ' With DeleteExistingRecords True and a failing bulk copy, the rollback above both
                ' restores the deleted CommitteeMember rows and discards any rows already copied.
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads CommitteeMeeting rows. With DeleteExistingRecords False, the rows are added to
    ''' whatever the table already holds, so two runs with the same 40 rows leave 80 new rows unless
    ''' the database rejects them.
    ''' </summary>
    Public Sub PopulateCommitteeMeetingTable(ByVal CommitteeMeetingDataTable As dsCommitteeMeeting.CommitteeMeetingDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete CommitteeMeeting"

                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("CommitteeMeeting", CommitteeMeetingDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                ' The transaction reference held by a caller stays valid after this block, because
                ' nothing here commits or disposes a supplied transaction.
                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the Users table. The delete and the copy share SqlTran, so the emptied table is never
    ''' committed on its own and other sessions never see an empty committed Users table between the
    ''' two steps.
    ''' </summary>
    Public Sub PopulateUsersTable(ByVal UsersDataTable As DsUsers.UsersDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                ' From this point on, SqlConnection1 refers to the caller's connection, including
                ' for later calls that pass no transaction.
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete Users"

                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("Users", UsersDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads MemberType rows. SqlCommand1, its CommandText, its Transaction and the connection
    ''' field are shared instance state, so calls on one instance have to run one at a time.
    ''' </summary>
    Public Sub PopulateMemberTypeTable(ByVal MemberTypeDataTable As dsMemberType.MemberTypeDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                ' The connection is opened only from the Closed state; in any other state it goes
                ' straight to BeginTransaction.
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete MemberType"

                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("MemberType", MemberTypeDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads Accounts rows from the dsAccounts1 typed table, using the same delete-then-bulk-copy
    ''' sequence and the same transaction ownership rule as the methods above.
    ''' </summary>
    Public Sub PopulateAccountsTable(ByVal AccountsDataTable As dsAccounts1.AccountsDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete Accounts"

                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("Accounts", AccountsDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    ' Closing here ends the shared connection, so the next call without a
                    ' transaction reopens it at the check for Closed near its start.
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads ProfileNotes rows. When DeleteExistingRecords is False, SqlCommand1 is not touched at
    ''' all, and the copy alone runs under SqlTran.
    ''' </summary>
    Public Sub PopulateProfileNotesTable(ByVal ProfileNotesDataTable As dsProfileNotes.ProfileNotesDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete ProfileNotes"

                    ' The timeout is set on the shared command every time, so this delete gets 60
                    ' seconds whatever an earlier call left in CommandTimeout.
                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("ProfileNotes", ProfileNotesDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads EventList rows. The order of the two steps matters: deleting after the copy would
    ''' remove the freshly copied rows as well.
    ''' </summary>
    Public Sub PopulateEventListTable(ByVal EventListDataTable As dsEventList.EventListDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete EventList"

                    SqlCommand1.CommandTimeout = 60

                    ' The number of deleted rows that ExecuteNonQuery returns is ignored. An empty
                    ' target table is not an error, and the copy still proceeds.
                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("EventList", EventListDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads EventSponsors rows by the same sequence: join or begin the transaction, optionally
    ''' delete all rows, bulk copy, then commit only if this call began the transaction.
    ''' </summary>
    Public Sub PopulateEventSponsorsTable(ByVal EventSponsorsDataTable As dsEventSponsors.EventSponsorsDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                ' Reassigning the field here does not close or dispose the connection it
                ' previously held.
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete EventSponsors"

                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("EventSponsors", EventSponsorsDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads EventSignUps rows. SqlCommand1.Transaction still refers to SqlTran after the method
    ''' returns; each method that deletes sets it again before use.
    ''' </summary>
    Public Sub PopulateEventSignUpsTable(ByVal EventSignUpsDataTable As dsEventSignUps.EventSignUpsDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete EventSignUps"

                    SqlCommand1.CommandTimeout = 60

                    ' The delete runs before any rows are copied. If it times out, the data
                    ' table's rows are never sent and the rollback leaves the table as it was.
                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("EventSignUps", EventSignUpsDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads EventAttendees rows. A caller batching several event tables passes the same
    ''' transaction to each and commits once after the last call.
    ''' </summary>
    Public Sub PopulateEventAttendeesTable(ByVal EventAttendeesDataTable As dsEventAttendees.EventAttendeesDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete EventAttendees"

                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("EventAttendees", EventAttendeesDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                ' After this rollback, a caller-supplied transaction is finished, so that caller's
                ' further use of it for other tables fails.
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads EventPrice rows. The data table is handed to PerformSQLBulkCopy as is; nothing here
    ''' filters, validates or counts its rows first.
    ''' </summary>
    Public Sub PopulateEventPriceTable(ByVal EventPriceDataTable As dsEventPrice.EventPriceDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete EventPrice"

                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("EventPrice", EventPriceDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads EventTypes rows. Because the delete applies to all rows, a partial data table with
    ''' DeleteExistingRecords True leaves only the rows it contains.
    ''' </summary>
    Public Sub PopulateEventTypesTable(ByVal EventTypesDataTable As dsEventTypes.EventTypesDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete EventTypes"

                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("EventTypes", EventTypesDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads ReferralSummary rows. It matches the other methods except for the guard on its
    ''' rollback.
    ''' </summary>
    Public Sub PopulateReferralSummaryTable(ByVal ReferralSummaryDataTable As dsReferralSummary.ReferralSummaryDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete ReferralSummary"

                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("ReferralSummary", ReferralSummaryDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                If SqlTran.Connection.State <> ConnectionState.Closed Then SqlTran.Rollback()
                ' Unlike the other methods, this one attempts the rollback only while the
                ' transaction's connection is not closed. When that connection is closed, the
                ' exception is rethrown without calling Rollback.
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads Coupon rows. The target table name passed to the delete and to PerformSQLBulkCopy is
    ''' fixed here, not taken from the data table.
    ''' </summary>
    Public Sub PopulateCouponTable(ByVal CouponDataTable As dsCoupon.CouponDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete Coupon"

                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("Coupon", CouponDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads WebInput rows. If the caller passes a transaction begun on a different connection,
    ''' SqlConnection1 switches to that connection for this call and every later one.
    ''' </summary>
    Public Sub PopulateWebInputTable(ByVal WebInputDataTable As dsWebInput.WebInputDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete WebInput"

                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("WebInput", WebInputDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads PaymentTypes rows. Replace mode here means the table holds exactly the data table's
    ''' rows once the commit succeeds.
    ''' </summary>
    Public Sub PopulatePaymentTypesTable(ByVal PaymentTypesDataTable As dsPaymentTypes.PaymentTypesDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete PaymentTypes"

                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("PaymentTypes", PaymentTypesDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads Tasks rows. The inner handler rolls back and the outer handler wraps, so any exception
    ''' reaches the caller only after the rollback has been attempted.
    ''' </summary>
    Public Sub PopulateTasksTable(ByVal TasksDataTable As dsTasks.TasksDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete Tasks"

                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("Tasks", TasksDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads MemberActivityType rows, following the same transaction ownership rule: it commits and
    ''' closes only when TransactionObject is Nothing, and leaves a supplied transaction open for
    ''' the caller.
    ''' </summary>
    Public Sub PopulateMemberActivityTypeTable(ByVal MemberActivityTypeDataTable As dsMemberActivityType.MemberActivityTypeDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                'BEGIN TRANSACTION
                SqlTran = SqlConnection1.BeginTransaction
            Else
                SqlTran = TransactionObject
                SqlConnection1 = SqlTran.Connection
            End If

            Try
                'close existing records from table so they can be updated 
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = SqlTran

                    SqlCommand1.CommandText = "Delete MemberActivityType"

                    SqlCommand1.CommandTimeout = 60

                    SqlCommand1.ExecuteNonQuery()
                End If

                'bulk copy DataSet WS_...Table into SWWS table
                PerformSQLBulkCopy("MemberActivityType", MemberActivityTypeDataTable, SqlTran, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    'COMMIT TRANSACTION
                    SqlTran.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                'ROLLBACK TRANSACTION
                SqlTran.Rollback()
                ' GetBaseException follows InnerException links down to the deepest one, so for a
                ' SqlException with no inner exception, the SqlException itself is rethrown.
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
End Class
