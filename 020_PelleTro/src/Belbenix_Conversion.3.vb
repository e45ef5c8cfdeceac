' Loads DataTables into SQL Server tables with SqlBulkCopy, through one Populate method per target
' table plus a generic PopulateTable for tables without one. Each Populate method opens the shared
' SqlConnection1 and starts its own transaction unless a caller passes one in. It then optionally
' empties the target with a Delete through SqlCommand1 and hands the rows to PerformSQLBulkCopy
' inside that transaction. Whoever begins a transaction commits it and closes the connection; a
' method given a transaction only writes within it, which lets PopulateProfileTable chain the
' Profile, ProfileAddress, ProfilePhone and AffPro loads as one unit.
Imports System.Data.SqlClient
Imports BelbenixDAL

Partial Public Class Belbenix_Conversion
    Inherits System.ComponentModel.Component

    'set up my variables
    ''' <summary>
    ''' Names here are stored trimmed and upper-case, because PopulateTable compares the trimmed,
    ''' upper-cased table name against them.
    ''' </summary>
    Private mary_TablesWithSpecificPopulationMethods As New ArrayList

#Region " Web Form Designer Generated Code "

    ''' <summary>
    ''' Points the designer-created SqlConnection1 at the given connection string and registers the
    ''' three table names that PopulateTable must refuse. Any failure, including one from
    ''' InitializeComponent, is rethrown as a new Exception whose message is the base exception's
    ''' full ToString text, so the original exception type is not kept.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()
        Try

            'This call is required by the Web Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call
            mstr_ConnectionString = ConnectionString
            SqlConnection1.ConnectionString = mstr_ConnectionString
            ' Entries are upper-case to match the trimmed, upper-cased name PopulateTable looks
            ' up; a mixed-case entry here would never match.
            mary_TablesWithSpecificPopulationMethods.Add("PROFILE")
            mary_TablesWithSpecificPopulationMethods.Add("ADDRESSTYPE")
            mary_TablesWithSpecificPopulationMethods.Add("PHONETYPE")

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Writes every row of DataTable to DestinationTableName in one SqlBulkCopy call. With
    ''' TransactionObject Nothing it opens SqlConnection1 if closed, then begins, commits and closes
    ''' its own transaction. Otherwise it writes inside the caller's transaction and leaves commit
    ''' and close to the caller.
    ''' </summary>
    Private Sub PerformSQLBulkCopy(ByVal DestinationTableName As String, ByVal DataTable As DataTable, ByVal TransactionObject As SqlTransaction, ByVal UseSourceIdentityValue As Boolean, Optional ByVal ColumnMappings As SqlBulkCopyColumnMapping = Nothing)
        Dim SqlBulkCopyOptionsValue As SqlBulkCopyOptions
        ' The two options exclude each other here: KeepIdentity inserts the source identity values
        ' as they are, while the other branch takes a bulk table lock and lets the server assign
        ' identity values, so a table lock is never requested together with KeepIdentity.
        If UseSourceIdentityValue Then
            SqlBulkCopyOptionsValue = SqlBulkCopyOptions.KeepIdentity
        Else
            SqlBulkCopyOptionsValue = SqlBulkCopyOptions.TableLock
        End If

        Dim BulkCopy As SqlClient.SqlBulkCopy = Nothing
        Try
            Dim TransactionObjectToUse As SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then
                    SqlConnection1.Open()
                End If

                TransactionObjectToUse = SqlConnection1.BeginTransaction
            Else
                TransactionObjectToUse = TransactionObject
                ' SqlConnection1 is replaced by the transaction's connection, because SqlBulkCopy
                ' needs the transaction to belong to the connection it is given; every later use
                ' of SqlConnection1 by this component then runs on the caller's connection.
                SqlConnection1 = TransactionObjectToUse.Connection
            End If

            BulkCopy = New SqlClient.SqlBulkCopy(SqlConnection1, SqlBulkCopyOptionsValue, TransactionObjectToUse)
            ' A timeout of 0 lets the copy run without a time limit; rows go to the server in
            ' batches of 5000, all still inside the one transaction.
            BulkCopy.BulkCopyTimeout = 0
            BulkCopy.BatchSize = 5000

            BulkCopy.DestinationTableName = DestinationTableName
            ' With no mapping, SqlBulkCopy matches columns by ordinal position, so the DataTable's
            ' column order must match the table. A supplied mapping becomes the only entry, and
            ' once any mapping exists only mapped columns are copied.
            BulkCopy.ColumnMappings.Clear()
            If ColumnMappings IsNot Nothing Then
                BulkCopy.ColumnMappings.Add(ColumnMappings)
            End If

            BulkCopy.WriteToServer(DataTable)
            If TransactionObject Is Nothing Then
                ' Committed only when the transaction was created here.
                TransactionObjectToUse.Commit()
                If SqlConnection1.State <> ConnectionState.Closed Then
                    SqlConnection1.Close()
                End If
            End If
        Catch ex As Exception
            ' Any error is rethrown with a fixed prefix and the base exception's full text, so
            ' callers lose the original exception type.
            Throw New Exception("Bulk Copy Execution Error" & vbCrLf & ex.GetBaseException.ToString)
        Finally
            ' The SqlBulkCopy is closed on success and on failure alike.
            If BulkCopy IsNot Nothing Then
                BulkCopy.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Generic loader for tables that have no dedicated method. It always begins its own
    ''' transaction on SqlConnection1, optionally empties the table, bulk copies DataTable within
    ''' that same transaction, then commits and closes. On failure it rolls back, and the error is
    ''' wrapped once by each catch, so the final message nests the base exception text twice.
    ''' </summary>
    Public Sub PopulateTable(ByVal TableName As String, ByVal DataTable As DataTable, ByVal ColumnMappings As SqlBulkCopyColumnMapping, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean)
        Try
            ' For example " profile " trims and upper-cases to PROFILE and is refused, while the
            ' message still shows the name as it was passed.
            If mary_TablesWithSpecificPopulationMethods.IndexOf(TableName.Trim.ToUpper) >= 0 Then
                Throw New Exception("Use the Populate" & TableName & "Table method to populate the " & TableName & " table")
            End If

            If SqlConnection1.State = ConnectionState.Closed Then
                SqlConnection1.Open()
            End If

            Dim Transaction As SqlTransaction = SqlConnection1.BeginTransaction

            Try
                If DeleteExistingRecords Then
                    ' Each dot-separated part is stripped of surrounding brackets and
                    ' re-bracketed, with any inner ] doubled: dbo.My]Table becomes
                    ' [dbo].[My]]Table], and [dbo].[Orders] stays [dbo].[Orders].
                    Dim QuotedTableName As String = String.Join(".", Array.ConvertAll(TableName.Trim.Split("."c), Function(NamePart As String) "[" & NamePart.Trim("["c, "]"c).Replace("]", "]]") & "]"))
                    SqlCommand1.Transaction = Transaction
                    SqlCommand1.CommandText = "Delete " & QuotedTableName
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                ' Only the Delete uses the quoted name; the bulk copy gets TableName as given.
                ' Passing Transaction keeps PerformSQLBulkCopy from committing, so the delete and
                ' the insert commit or roll back together.
                PerformSQLBulkCopy(TableName, DataTable, Transaction, UseSourceIdentityValue, ColumnMappings)

                Transaction.Commit()
                If SqlConnection1.State <> ConnectionState.Closed Then
                    SqlConnection1.Close()
                End If
            Catch ex As Exception
                Transaction.Rollback()
                Throw New Exception(ex.GetBaseException.ToString)
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Builds one ProfileAddress row, one ProfilePhone row and one or two AffPro rows per profile
    ''' in memory, and fills blank ReportName and ASF values on the caller's Profile rows. It then
    ''' writes Profile and the child tables in one transaction: its own, committed here, or the
    ''' caller's, which is left open.
    ''' </summary>
    Public Sub PopulateProfileTable(ByVal ProfileDataTable As dsProfile.ProfileDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim ProfileRow As dsProfile.ProfileRow
            ' Every ProfileID is checked before any work starts, so one row with a ProfileID below
            ' 1 rejects the whole table before anything is built or written.
            For Each ProfileRow In ProfileDataTable.Rows
                If ProfileRow.ProfileID < 1 Then
                    Throw New Exception("ProfileID must be greater than 0")
                End If
            Next

            Dim ProfileAddressDataTable As New dsProfileAddress.ProfileAddressDataTable
            Dim ProfilePhoneDataTable As New dsProfilePhone.ProfilePhoneDataTable
            Dim DsAffProDataTable As New DsAffPro.AffProDataTable
            ' DateChanged is read once for the batch, but both row builders below later overwrite
            ' DateCreated and DateChanged with a fresh DateTime.Now, so the stored values are
            ' per-row times.
            Dim DateChanged As Date = DateTime.Now
            ' Used as both StartDate and EndDate of every derived address; with day and month both
            ' 1, the string reads the same in either date order.
            Dim DateEndedStartedDefault As Date = "1/1/1900"
            ' Looked up on a separate connection before any transaction begins, so a missing
            ' Default address type fails the call before any table is changed.
            Dim DefaultAddressTypeID As Integer = GetDefaultAddressTypeID()
            For Each ProfileRow In ProfileDataTable.Rows
                'populate ProfileAddress table with existing address data from Profile table
                Dim NewProfileAddressRow As dsProfileAddress.ProfileAddressRow
                NewProfileAddressRow = ProfileAddressDataTable.NewProfileAddressRow
                NewProfileAddressRow.BeginEdit()
                NewProfileAddressRow.Address1 = ProfileRow.Address1
                NewProfileAddressRow.Address2 = ProfileRow.Address2
                ' Every derived address has the Default type and is marked ProfileDefault, and it
                ' copies the profile's own address columns.
                NewProfileAddressRow.AddressType = "Default"
                NewProfileAddressRow.AddressTypeID = DefaultAddressTypeID
                NewProfileAddressRow.City = ProfileRow.City
                NewProfileAddressRow.Country = ProfileRow.Country
                NewProfileAddressRow.County = ProfileRow.County
                NewProfileAddressRow.DateChanged = DateChanged
                NewProfileAddressRow.DateCreated = DateChanged
                NewProfileAddressRow.Descr = ""
                NewProfileAddressRow.EndDate = DateEndedStartedDefault
                NewProfileAddressRow.ProfileDefault = True
                NewProfileAddressRow.ProfileID = ProfileRow.ProfileID
                NewProfileAddressRow.StartDate = DateEndedStartedDefault
                NewProfileAddressRow.State = ProfileRow.State
                NewProfileAddressRow.Zip = ProfileRow.Zip
                NewProfileAddressRow.ZipExt = ProfileRow.ZipExt
                NewProfileAddressRow.DateCreated = DateTime.Now()
                NewProfileAddressRow.DateChanged = DateTime.Now()
                NewProfileAddressRow.EndEdit()
                ProfileAddressDataTable.Rows.Add(NewProfileAddressRow)

                'populate ProfilePhone table with data from profile table
                Dim NewProfilePhoneRow As dsProfilePhone.ProfilePhoneRow
                NewProfilePhoneRow = ProfilePhoneDataTable.NewProfilePhoneRow
                NewProfilePhoneRow.BeginEdit()
                NewProfilePhoneRow.DateChanged = DateChanged
                NewProfilePhoneRow.DateCreated = DateChanged
                NewProfilePhoneRow.Descr = ""

                ' Only one phone row is made per profile: the work number wins when it is not
                ' empty, otherwise the home number is used, even if that is empty too.
                If ProfileRow.WorkPhone <> "" Then
                    NewProfilePhoneRow.Phone = ProfileRow.WorkPhone
                Else
                    NewProfilePhoneRow.Phone = ProfileRow.HomePhone
                End If

                NewProfilePhoneRow.PhoneType = "Default"
                ' Replaces the empty Descr set a few lines above.
                NewProfilePhoneRow.Descr = "Default Phone Number"
                NewProfilePhoneRow.ProfileID = ProfileRow.ProfileID
                NewProfilePhoneRow.DateCreated = DateTime.Now()
                NewProfilePhoneRow.DateChanged = DateTime.Now()
                NewProfilePhoneRow.EndEdit()

                ProfilePhoneDataTable.Rows.Add(NewProfilePhoneRow)

                ' Every profile gets an All affiliation row, and profiles flagged Member get a
                ' second row with Member.
                Dim AffProRow As DsAffPro.AffProRow = DsAffProDataTable.NewAffProRow
                AffProRow.BeginEdit()
                AffProRow.AffCode = "All"
                AffProRow.ProfileID = ProfileRow.ProfileID
                AffProRow.EndEdit()
                DsAffProDataTable.Rows.Add(AffProRow)

                If ProfileRow.Member Then
                    Dim MemberAffProRow As DsAffPro.AffProRow = DsAffProDataTable.NewAffProRow
                    MemberAffProRow.BeginEdit()
                    MemberAffProRow.AffCode = "Member"
                    MemberAffProRow.ProfileID = ProfileRow.ProfileID
                    MemberAffProRow.EndEdit()
                    DsAffProDataTable.Rows.Add(MemberAffProRow)
                End If

                'populate profile.reportname column with data
                If ProfileRow.ReportName = "" Then
                    ' Only an empty ReportName is filled, and it is written back into the caller's
                    ' Profile row, so the bulk copy sends the derived value. Organisations use
                    ' OrgName. People join Prefix, FirstName, LastName and Suffix with spaces and
                    ' trim only the ends: an empty Prefix, Ann, Lee and an empty Suffix give Ann
                    ' Lee, but an empty middle part leaves a double space inside.
                    If ProfileRow.OrgInd Then
                        ProfileRow.ReportName = ProfileRow.OrgName
                    Else
                        ProfileRow.ReportName = (ProfileRow.Prefix & " " & ProfileRow.FirstName & " " & ProfileRow.LastName & " " & ProfileRow.Suffix).Trim
                    End If
                End If

                'populate profile.ASF column with data
                If ProfileRow.ASF = "" Then
                    ' Same rule for ASF: organisations use OrgName, and people get LastName,
                    ' comma, FirstName, so Lee and Ann give Lee, Ann, while an empty FirstName
                    ' leaves Lee, once the trailing space is trimmed.
                    If ProfileRow.OrgInd Then
                        ProfileRow.ASF = (ProfileRow.OrgName)
                    Else
                        ProfileRow.ASF = (ProfileRow.LastName & ", " & ProfileRow.FirstName).Trim
                    End If
                End If

            Next
            Dim Transaction As SqlTransaction
            ' The method begins its own transaction only when none was passed; the same
            ' Transaction object is then handed to every write below.
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then
                    SqlConnection1.Open()
                End If

                Transaction = SqlConnection1.BeginTransaction
            Else
                Transaction = TransactionObject
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = Transaction
                    ' The three tables are emptied in one batch inside the transaction, before any
                    ' rows are written.
                    SqlCommand1.CommandText = "Delete Profile"
                    SqlCommand1.CommandText &= ";Delete ProfileAddress"
                    SqlCommand1.CommandText &= ";Delete ProfilePhone"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If


                ' Profile is written first, then the child rows that carry its ProfileIDs.
                ' ProfileAddress and ProfilePhone get UseSourceIdentityValue False, so the server
                ' assigns their identity values. Every child call receives Transaction, so none of
                ' them commits or closes the connection, and ProfileAddress and ProfilePhone
                ' repeat their delete inside this transaction when DeleteExistingRecords is set.
                PerformSQLBulkCopy("Profile", ProfileDataTable, Transaction, UseSourceIdentityValue)
                PopulateProfileAddressTable(ProfileAddressDataTable, DeleteExistingRecords, False, Transaction)
                PopulateProfilePhoneTable(ProfilePhoneDataTable, DeleteExistingRecords, False, Transaction)
                PopulateAffProTable(DsAffProDataTable, False, False, Transaction)

                If TransactionObject Is Nothing Then
                    Transaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then
                        SqlConnection1.Close()
                    End If
                End If
            Catch ex As Exception
                ' Rollback also undoes a caller-supplied transaction, so any failure here discards
                ' everything the caller wrote in it, not just this method's work.
                If Transaction IsNot Nothing Then
                    Transaction.Rollback()
                End If

                Throw New Exception(ex.GetBaseException.ToString)
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the AddressTypeID of the first AddressType row named Default over a fresh connection.
    ''' The local SqlConnection1 and SqlCommand1 hide the component's members of the same names, so
    ''' this query runs outside any transaction in progress.
    ''' </summary>
    Private Function GetDefaultAddressTypeID() As Integer
        Try
            Dim SqlConnection1 As New SqlConnection(mstr_ConnectionString)
            Dim SqlCommand1 As New SqlCommand
            SqlCommand1.Connection = SqlConnection1
            SqlConnection1.Open()
            SqlCommand1.CommandText = "Select Top 1 AddressTypeID From AddressType Where AddressType = 'Default'"
            Dim DefaultAddressTypeID As Integer
            ' When no row matches, ExecuteScalar returns Nothing and CInt turns it into 0, which
            ' the check below rejects.
            DefaultAddressTypeID = CInt(SqlCommand1.ExecuteScalar)

            If DefaultAddressTypeID <= 0 Then
                Throw New Exception("A valid Default Address Type ID was not found")
            End If
            SqlConnection1.Close()

            Return DefaultAddressTypeID
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Follows the same steps as the other single-table loaders: its own transaction unless one is
    ''' passed, an optional Delete, the bulk copy, and commit and close only for a transaction it
    ''' began. The inner catch rethrows the base exception itself, and the outer catch then wraps
    ''' its text in a new Exception.
    ''' </summary>
    Public Sub PopulateAddressTypeTable(ByVal AddressTypeDataTable As dsAddressType.AddressTypeDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Transaction As SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then
                    SqlConnection1.Open()
                End If

                Transaction = SqlConnection1.BeginTransaction
            Else
                Transaction = TransactionObject
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = Transaction
                    SqlCommand1.CommandText = "Delete AddressType"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("AddressType", AddressTypeDataTable, Transaction, UseSourceIdentityValue)

                If TransactionObject Is Nothing Then
                    Transaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then
                        SqlConnection1.Close()
                    End If
                End If
            Catch ex As Exception
                ' Rolls back whichever transaction is in use, a caller's included.
                Transaction.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads PhoneType, one of the tables PopulateTable refuses, under the same transaction rules;
    ''' a passed transaction is used as is here, and PerformSQLBulkCopy takes its connection over
    ''' for SqlConnection1 at copy time.
    ''' </summary>
    Public Sub PopulatePhoneTypeTable(ByVal PhoneTypeDataTable As dsPhoneType.PhoneTypeDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Transaction As SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then
                    SqlConnection1.Open()
                End If

                Transaction = SqlConnection1.BeginTransaction
            Else
                Transaction = TransactionObject
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = Transaction
                    SqlCommand1.CommandText = "Delete PhoneType"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("PhoneType", PhoneTypeDataTable, Transaction, UseSourceIdentityValue)

                If TransactionObject Is Nothing Then
                    Transaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then
                        SqlConnection1.Close()
                    End If
                End If
            Catch ex As Exception
                Transaction.Rollback()
                Throw New Exception(ex.GetBaseException.ToString)
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads RelationType. When given a transaction, it also points SqlConnection1 at that
    ''' transaction's connection, so this component keeps using the caller's connection after the
    ''' call returns.
    ''' </summary>
    Public Sub PopulateRelationTypeTable(ByVal RelationTypeDataTable As dsRelationType.RelationTypeDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Transaction As SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then
                    SqlConnection1.Open()
                End If

                Transaction = SqlConnection1.BeginTransaction
            Else
                Transaction = TransactionObject
                SqlConnection1 = Transaction.Connection
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = Transaction
                    SqlCommand1.CommandText = "Delete RelationType"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("RelationType", RelationTypeDataTable, Transaction, UseSourceIdentityValue)

                If TransactionObject Is Nothing Then
                    Transaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then
                        SqlConnection1.Close()
                    End If
                End If
            Catch ex As Exception
                Transaction.Rollback()
                ' Rethrows the base exception itself rather than a wrapper; the outer catch then
                ' wraps its text.
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' PopulateProfileTable calls this with its own transaction and UseSourceIdentityValue False.
    ''' Called alone, it opens, commits and closes its own transaction.
    ''' </summary>
    Public Sub PopulateProfileAddressTable(ByVal ProfileAddressDataTable As dsProfileAddress.ProfileAddressDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Transaction As SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then
                    SqlConnection1.Open()
                End If

                Transaction = SqlConnection1.BeginTransaction
            Else
                Transaction = TransactionObject
                SqlConnection1 = Transaction.Connection
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = Transaction
                    SqlCommand1.CommandText = "Delete ProfileAddress"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("ProfileAddress", ProfileAddressDataTable, Transaction, UseSourceIdentityValue)

                If TransactionObject Is Nothing Then
                    Transaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then
                        SqlConnection1.Close()
                    End If
                End If
            Catch ex As Exception
                ' A failure rolls back the whole transaction, so when PopulateProfileTable
                ' supplied it, the Profile rows already written are undone too.
                Transaction.Rollback()
                Throw New Exception(ex.GetBaseException.ToString)
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' PopulateProfileTable calls this after ProfileAddress with its shared transaction. Called
    ''' alone, it follows the same rules as the other single-table loaders.
    ''' </summary>
    Public Sub PopulateProfilePhoneTable(ByVal ProfilePhoneDataTable As dsProfilePhone.ProfilePhoneDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Transaction As SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then
                    SqlConnection1.Open()
                End If

                Transaction = SqlConnection1.BeginTransaction
            Else
                Transaction = TransactionObject
                SqlConnection1 = Transaction.Connection
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = Transaction
                    SqlCommand1.CommandText = "Delete ProfilePhone"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("ProfilePhone", ProfilePhoneDataTable, Transaction, UseSourceIdentityValue)

                If TransactionObject Is Nothing Then
                    Transaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then
                        SqlConnection1.Close()
                    End If
                End If
            Catch ex As Exception
                Transaction.Rollback()
                Throw New Exception(ex.GetBaseException.ToString)
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads ProfileRelations, emptying it first when asked. A passed transaction also takes over
    ''' SqlConnection1, and commit and close are left to whoever began the transaction.
    ''' </summary>
    Public Sub PopulateProfileRelations(ByVal ProfileRelationsDataTable As dsProfileRelations.ProfileRelationsDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Transaction As SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then
                    SqlConnection1.Open()
                End If

                Transaction = SqlConnection1.BeginTransaction
            Else
                Transaction = TransactionObject
                SqlConnection1 = Transaction.Connection
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = Transaction
                    SqlCommand1.CommandText = "Delete ProfileRelations"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("ProfileRelations", ProfileRelationsDataTable, Transaction, UseSourceIdentityValue)

                If TransactionObject Is Nothing Then
                    Transaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then
                        SqlConnection1.Close()
                    End If
                End If
            Catch ex As Exception
                Transaction.Rollback()
                Throw New Exception(ex.GetBaseException.ToString)
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads Member under the same transaction rules. As in the AddressType and RelationType
    ''' loaders, the inner catch rethrows the base exception itself before the outer catch wraps it.
    ''' </summary>
    Public Sub PopulateMemberTable(ByVal MemberDataTable As dsMember.MemberDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Transaction As SqlTransaction
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then
                    SqlConnection1.Open()
                End If

                Transaction = SqlConnection1.BeginTransaction
            Else
                Transaction = TransactionObject
                SqlConnection1 = Transaction.Connection
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = Transaction
                    SqlCommand1.CommandText = "Delete Member"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If


                PerformSQLBulkCopy("Member", MemberDataTable, Transaction, UseSourceIdentityValue)

                ' Commit and close happen only when this method began the transaction; a caller's
                ' transaction stays open for further writes.
                If TransactionObject Is Nothing Then
                    Transaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then
                        SqlConnection1.Close()
                    End If
                End If
            Catch ex As Exception
                Transaction.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

End Class
