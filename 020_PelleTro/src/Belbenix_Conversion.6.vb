' Loads typed DataTables into SQL Server tables of the same name, and provides small helpers for
' dates, nulls, month names and splitting person names. Every Populate method follows one shape:
' it gets a transaction (its own on SqlConnection1, or the caller's), optionally empties the
' target table through SqlCommand1, passes the rows to PerformSQLBulkCopy, then commits and closes
' only if it began the transaction itself. These methods share SqlConnection1 and SqlCommand1 as
' instance state, so calls on one instance must not overlap. ParseFullName writes its results into
' the mstr_ fields and then copies them into a Hashtable, using IsPrefix and IsSuffix to classify
' the first and last tokens.
Imports Microsoft.VisualBasic
Imports Ionic.Zip

Partial Public Class Belbenix_Conversion
    Inherits System.ComponentModel.Component

#Region " General Methods"
    ''' <summary>
    ''' Replaces or appends NAICS rows. When TransactionObject is Nothing, the method owns the
    ''' transaction and the connection's open and close. When a transaction is passed in, the caller
    ''' owns commit and close, so several Populate calls can be committed or rolled back together.
    ''' UseSourceIdentityValue is passed unchanged to PerformSQLBulkCopy.
    ''' </summary>
    Public Sub PopulateNAICSTable(NAICSDataTable As dsNAICS.NAICSDataTable, DeleteExistingRecords As Boolean, UseSourceIdentityValue As Boolean, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        ' The outer Try catches failures from Open or BeginTransaction, which happen before
        ' myTrans exists, and anything rethrown by the inner block. It turns them into a plain
        ' Exception whose message is the base exception's full ToString text, stack trace
        ' included.
        Try
            Dim myTrans As SqlClient.SqlTransaction

            If TransactionObject Is Nothing Then
                ' Opening only when Closed lets the method run on a connection that earlier work
                ' left open.
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                myTrans = SqlConnection1.BeginTransaction
            Else
                myTrans = TransactionObject
                ' SqlConnection1 is overwritten with the caller's connection and keeps that value
                ' after return, so later calls without a transaction open and use that same
                ' connection.
                SqlConnection1 = myTrans.Connection
            End If

            ' The inner Try lets a failure after the transaction starts roll it back.
            Try
                If DeleteExistingRecords Then
                    ' The command must be enlisted, because SqlClient refuses to execute a command
                    ' on a connection with a pending local transaction unless the command's
                    ' Transaction property is set.
                    SqlCommand1.Transaction = myTrans
                    SqlCommand1.CommandText = "Delete NAICS"
                    ' Sixty seconds; the value stays on the shared SqlCommand1 for any later
                    ' command that does not set its own.
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                ' Nothing is passed as the last argument here, the same as in every other Populate
                ' method in this class.
                PerformSQLBulkCopy("NAICS", NAICSDataTable, myTrans, UseSourceIdentityValue, Nothing)

                ' Commit and Close run only for a transaction this method began; a caller-supplied
                ' transaction stays open for the caller to finish.
                If TransactionObject Is Nothing Then
                    myTrans.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch exTran As Exception
                ' Rollback runs even when the transaction came from the caller, so one failing
                ' table undoes everything the caller had already done in that transaction. If
                ' Rollback itself throws, that exception goes to the outer Catch instead.
                myTrans.Rollback()
                ' Only the innermost exception is rethrown, dropping any wrapper exceptions before
                ' the outer Catch wraps it once more.
                Throw exTran.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as PopulateNAICSTable, targeting WebContent; Delete WebContent runs only when
    ''' DeleteExistingRecords is True.
    ''' </summary>
    Public Sub PopulateWebContentTable(WebContentDataTable As dsWebContent.WebContentDataTable, DeleteExistingRecords As Boolean, UseSourceIdentityValue As Boolean, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim myTrans As SqlClient.SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                myTrans = SqlConnection1.BeginTransaction
            Else
                myTrans = TransactionObject
                SqlConnection1 = myTrans.Connection
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = myTrans
                    SqlCommand1.CommandText = "Delete WebContent"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("WebContent", WebContentDataTable, myTrans, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    myTrans.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch exTran As Exception
                myTrans.Rollback()
                Throw exTran.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as PopulateNAICSTable, targeting WebContentType.
    ''' </summary>
    Public Sub PopulateWebContentTypeTable(WebContentTypeDataTable As DsWebContentType.WebContentTypeDataTable, DeleteExistingRecords As Boolean, UseSourceIdentityValue As Boolean, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim myTrans As SqlClient.SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                myTrans = SqlConnection1.BeginTransaction
            Else
                myTrans = TransactionObject
                SqlConnection1 = myTrans.Connection
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = myTrans
                    SqlCommand1.CommandText = "Delete WebContentType"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("WebContentType", WebContentTypeDataTable, myTrans, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    myTrans.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch exTran As Exception
                myTrans.Rollback()
                Throw exTran.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as PopulateNAICSTable, except that SalesOpportunity is emptied with Truncate Table
    ''' instead of Delete.
    ''' </summary>
    Public Sub PopulateSalesOpportunityTable(SalesOpportunityDataTable As dsSalesOpportunity.SalesOpportunityDataTable, DeleteExistingRecords As Boolean, UseSourceIdentityValue As Boolean, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim myTrans As SqlClient.SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                myTrans = SqlConnection1.BeginTransaction
            Else
                myTrans = TransactionObject
                SqlConnection1 = myTrans.Connection
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = myTrans
                    ' In SQL Server, Truncate Table also resets the table's identity seed, and
                    ' because it runs inside myTrans it is still undone by Rollback.
                    SqlCommand1.CommandText = "Truncate Table SalesOpportunity"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("SalesOpportunity", SalesOpportunityDataTable, myTrans, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    myTrans.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch exTran As Exception
                myTrans.Rollback()
                Throw exTran.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as PopulateNAICSTable, targeting Project.
    ''' </summary>
    Public Sub PopulateProjectTable(ProjectDataTable As dsProject.ProjectDataTable, DeleteExistingRecords As Boolean, UseSourceIdentityValue As Boolean, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim myTrans As SqlClient.SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                myTrans = SqlConnection1.BeginTransaction
            Else
                myTrans = TransactionObject
                SqlConnection1 = myTrans.Connection
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = myTrans
                    SqlCommand1.CommandText = "Delete Project"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("Project", ProjectDataTable, myTrans, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    myTrans.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch exTran As Exception
                myTrans.Rollback()
                Throw exTran.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as PopulateNAICSTable, targeting WebMenu.
    ''' </summary>
    Public Sub PopulateWebMenuTable(WebMenuDataTable As dsWebMenu.WebMenuDataTable, DeleteExistingRecords As Boolean, UseSourceIdentityValue As Boolean, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim myTrans As SqlClient.SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                myTrans = SqlConnection1.BeginTransaction
            Else
                myTrans = TransactionObject
                SqlConnection1 = myTrans.Connection
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = myTrans
                    SqlCommand1.CommandText = "Delete WebMenu"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("WebMenu", WebMenuDataTable, myTrans, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    myTrans.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch exTran As Exception
                myTrans.Rollback()
                Throw exTran.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as PopulateNAICSTable, targeting EventSignUpsHT.
    ''' </summary>
    Public Sub PopulateEventSignUpsHTTable(EventSignUpsHTDataTable As dsEventSignUpsHT.EventSignUpsHTDataTable, DeleteExistingRecords As Boolean, UseSourceIdentityValue As Boolean, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim myTrans As SqlClient.SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                myTrans = SqlConnection1.BeginTransaction
            Else
                myTrans = TransactionObject
                SqlConnection1 = myTrans.Connection
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = myTrans
                    SqlCommand1.CommandText = "Delete EventSignUpsHT"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("EventSignUpsHT", EventSignUpsHTDataTable, myTrans, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    myTrans.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch exTran As Exception
                myTrans.Rollback()
                Throw exTran.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as PopulateNAICSTable, targeting EventAttendeesHT.
    ''' </summary>
    Public Sub PopulateEventAttendeesHTTable(EventAttendeesHTDataTable As dsEventAttendeesHT.EventAttendeesHTDataTable, DeleteExistingRecords As Boolean, UseSourceIdentityValue As Boolean, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim myTrans As SqlClient.SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                myTrans = SqlConnection1.BeginTransaction
            Else
                myTrans = TransactionObject
                SqlConnection1 = myTrans.Connection
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = myTrans
                    SqlCommand1.CommandText = "Delete EventAttendeesHT"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("EventAttendeesHT", EventAttendeesHTDataTable, myTrans, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    myTrans.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch exTran As Exception
                myTrans.Rollback()
                Throw exTran.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as PopulateNAICSTable, targeting AssociationInfo.
    ''' </summary>
    Public Sub PopulateAssociationInfoTable(AssociationInfoDataTable As dsAssociationInfo.AssociationInfoDataTable, DeleteExistingRecords As Boolean, UseSourceIdentityValue As Boolean, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim myTrans As SqlClient.SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                myTrans = SqlConnection1.BeginTransaction
            Else
                myTrans = TransactionObject
                SqlConnection1 = myTrans.Connection
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = myTrans
                    SqlCommand1.CommandText = "Delete AssociationInfo"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("AssociationInfo", AssociationInfoDataTable, myTrans, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    myTrans.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch exTran As Exception
                myTrans.Rollback()
                Throw exTran.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as the methods above, with two differences: the connection is opened and closed
    ''' without checking its state, and no CommandTimeout is set, so the delete uses whatever value
    ''' SqlCommand1 last held, for example 60 after any of the earlier methods ran.
    ''' </summary>
    Public Sub PopulateVertAptAssoc_ProfileType_PropertyTable(VertAptAssoc_ProfileType_PropertyDataTable As dsVertProperty.VertAptAssoc_ProfileType_PropertyDataTable, DeleteExistingRecords As Boolean, UseSourceIdentityValue As Boolean, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim myTrans As SqlClient.SqlTransaction

            If TransactionObject Is Nothing Then
                ' The connection must be Closed on entry, because calling Open on an already open
                ' SqlConnection throws InvalidOperationException, which reaches the outer Catch
                ' before any transaction exists.
                SqlConnection1.Open()
                myTrans = SqlConnection1.BeginTransaction
            Else
                myTrans = TransactionObject
                SqlConnection1 = myTrans.Connection
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = myTrans
                    SqlCommand1.CommandText = "Delete VertAptAssoc_ProfileType_Property"
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("VertAptAssoc_ProfileType_Property", VertAptAssoc_ProfileType_PropertyDataTable, myTrans, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    myTrans.Commit()
                    SqlConnection1.Close()
                End If

            Catch exTran As Exception
                myTrans.Rollback()
                Throw exTran.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Same flow and the same unconditional Open and Close as
    ''' PopulateVertAptAssoc_ProfileType_PropertyTable, targeting
    ''' VertAptAssoc_ProfileType_ManagementCompany.
    ''' </summary>
    Public Sub PopulateVertAptAssoc_ProfileType_ManagementCompanyTable(VertAptAssoc_ProfileType_ManagementCompanyDataTable As dsVertManagementCo.VertAptAssoc_ProfileType_ManagementCompanyDataTable, DeleteExistingRecords As Boolean, UseSourceIdentityValue As Boolean, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim myTrans As SqlClient.SqlTransaction

            If TransactionObject Is Nothing Then
                SqlConnection1.Open()
                myTrans = SqlConnection1.BeginTransaction
            Else
                myTrans = TransactionObject
                SqlConnection1 = myTrans.Connection
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = myTrans
                    SqlCommand1.CommandText = "Delete VertAptAssoc_ProfileType_ManagementCompany"
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("VertAptAssoc_ProfileType_ManagementCompany", VertAptAssoc_ProfileType_ManagementCompanyDataTable, myTrans, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    myTrans.Commit()
                    SqlConnection1.Close()
                End If

            Catch exTran As Exception
                myTrans.Rollback()
                Throw exTran.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Same flow and the same unconditional Open and Close as
    ''' PopulateVertAptAssoc_ProfileType_PropertyTable, targeting VertAptAssoc_ProfileType_Owner.
    ''' </summary>
    Public Sub PopulateVertAptAssoc_ProfileType_OwnerTable(VertAptAssoc_ProfileType_OwnerDataTable As dsVertOwner2.VertAptAssoc_ProfileType_OwnerDataTable, DeleteExistingRecords As Boolean, UseSourceIdentityValue As Boolean, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try

            Dim myTrans As SqlClient.SqlTransaction

            If TransactionObject Is Nothing Then
                SqlConnection1.Open()
                myTrans = SqlConnection1.BeginTransaction
            Else
                myTrans = TransactionObject
                SqlConnection1 = myTrans.Connection
            End If

            Try
                If DeleteExistingRecords Then
                    SqlCommand1.Transaction = myTrans
                    SqlCommand1.CommandText = "Delete VertAptAssoc_ProfileType_Owner"
                    SqlCommand1.ExecuteNonQuery()
                End If

                PerformSQLBulkCopy("VertAptAssoc_ProfileType_Owner", VertAptAssoc_ProfileType_OwnerDataTable, myTrans, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    myTrans.Commit()
                    SqlConnection1.Close()
                End If

            Catch exTran As Exception
                myTrans.Rollback()
                Throw exTran.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub


#End Region

#Region " Common Functions"
    ''' <summary>
    ''' Returns True only for a value that is not DBNull, that IsDate accepts, whose Len is at least
    ''' 6, and that falls between 1 Jan 1753 and 31 Dec 9999, which is the SQL Server datetime
    ''' range. For example, the string 5/1/23 passes, 1/2/3 fails the length test, and 1/1/1700
    ''' fails the range test.
    ''' </summary>
    Function IsValidDate(ByVal passDate As Object) As Boolean

        Dim passBoolean As Boolean = False

        If Not IsDBNull(passDate) Then
            ' VB's And does not short-circuit, so Len is evaluated even when IsDate returns False.
            If IsDate(passDate) And Len(passDate) >= 6 Then
                If CDate(passDate) >= CDate("01/01/1753") And CDate(passDate) <= CDate("12/31/9999") Then
                    passBoolean = True
                End If
            End If
        End If
        Return passBoolean
    End Function
    ''' <summary>
    ''' Returns the parsed date when it passes the same tests as IsValidDate. It returns
    ''' dteDefaultDate only when the value parses as a date of at least six characters but lies
    ''' outside 1753 to 9999. DBNull, non-dates and short values fall through to the current date
    ''' and time, not the default. Example: DBNull gives Date.Now, 1/1/1700 gives dteDefaultDate,
    ''' and 3/15/2020 gives that date.
    ''' </summary>
    Function CheckDate(ByVal passDate As Object, ByVal dteDefaultDate As Date) As Date

        Dim dteReturnDate As Date = Date.Now()

        If Not IsDBNull(passDate) Then
            If IsDate(passDate) And Len(passDate) >= 6 Then
                If CDate(passDate) >= CDate("01/01/1753") And CDate(passDate) <= CDate("12/31/9999") Then
                    dteReturnDate = CDate(passDate)
                Else
                    dteReturnDate = dteDefaultDate
                End If
            End If
        End If
        Return dteReturnDate
    End Function
    ''' <summary>
    ''' Substitutes RetVal only for DBNull.Value; Nothing and empty strings are returned unchanged.
    ''' </summary>
    Function IFNull(ByVal Passvalue As Object, ByVal RetVal As Object) As Object
        If IsDBNull(Passvalue) Then
            Return RetVal
        Else
            Return Passvalue
        End If
    End Function
    ''' <summary>
    ''' Maps a month name to 1 through 12 by its first three letters, ignoring case, so September,
    ''' sep and Sept all give 9. Strings of two characters or fewer, and unrecognised prefixes, give
    ''' the starting value 1.
    ''' </summary>
    Function GetMonthNum(ByVal strMonth As String) As Integer

        Try
            Dim intNumber As New Integer
            intNumber = 1
            ' The length test counts surrounding spaces, but Substring runs after Trim. An input
            ' such as "  ja" passes this test yet trims to two characters, so Substring throws,
            ' and the Catch rethrows it as a plain Exception.
            If Len(strMonth) > 2 Then
                Select Case strMonth.ToUpper.Trim.Substring(0, 3).ToUpper
                    Case "JAN"
                        intNumber = 1
                    Case "FEB"
                        intNumber = 2
                    Case "MAR"
                        intNumber = 3
                    Case "APR"
                        intNumber = 4
                    Case "MAY"
                        intNumber = 5
                    Case "JUN"
                        intNumber = 6
                    Case "JUL"
                        intNumber = 7
                    Case "AUG"
                        intNumber = 8
                    Case "SEP"
                        intNumber = 9
                    Case "OCT"
                        intNumber = 10
                    Case "NOV"
                        intNumber = 11
                    Case "DEC"
                        intNumber = 12
                End Select
            End If

            Return intNumber
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Function

#End Region

#Region " Parse FUllName "

    ''' <summary>
    ''' Splits a full name into prefix, first, middle, last and suffix by counting space-separated
    ''' tokens. Each part is stored in the matching mstr_ field and also returned in a Hashtable
    ''' keyed by the field names, together with mstr_ReportName and mstr_ASF. The fields are reset
    ''' first, so no value from a previous call survives. A strFullName of Nothing throws
    ''' NullReferenceException at Trim.
    ''' </summary>
    Public Function ParseFullName(ByVal strFullName As String) As System.Collections.Hashtable

        Dim returnHashTable As New System.Collections.Hashtable

        mstr_FName = ""
        mstr_LName = ""
        mstr_MI = ""
        mstr_Prefix = ""
        mstr_Suffix = ""
        mstr_ReportName = ""
        mstr_ASF = ""

        ' if a commma is passed in as part of one of the cells of the name, we remove it
        Dim strSeparator() As Char = " ".ToCharArray()
        Dim sngASize As Integer
        Dim SearchFirstName() As String

        ' remove the comma and then split out the full name with the space separator
        Dim tempstrFullName = strFullName.Trim.Replace(",", "")
        ' Splitting on a single space keeps empty tokens, so consecutive spaces raise the count.
        ' John  Smith with two spaces becomes three parts (John, empty, Smith) and is handled by
        ' Case 3. Empty input yields one empty token.
        SearchFirstName = tempstrFullName.Split(strSeparator)

        'find out how many names are in the set and if we have a prefix and suffix
        sngASize = SearchFirstName.Length()

        ' check to see if the first value could be a prefix by testing it against mr, mrs, ms, Dr., Pastor, etc.
        Select Case sngASize

            ' A single token is treated as the last name; empty input therefore leaves every part
            ' empty.
            Case 1
                mstr_LName = SearchFirstName(0).Trim
            Case 2
                mstr_FName = SearchFirstName(0).Trim
                mstr_LName = SearchFirstName(1).Trim
            Case 3
                ' there are three parts - make sure of %Prefix/First/MI/Last
                If IsPrefix(SearchFirstName(0).Trim) Then
                    ' With three tokens a leading prefix takes priority over any suffix test, so
                    ' Dr Smith Jr gives prefix Dr, first name Smith and last name Jr.
                    mstr_Prefix = SearchFirstName(0).Trim
                    mstr_FName = SearchFirstName(1).Trim
                    mstr_LName = SearchFirstName(2).Trim
                Else
                    ' Without a prefix, a recognised suffix in third place gives
                    ' First/Last/Suffix. Otherwise the middle token becomes the middle initial, as
                    ' in John Q Public.
                    If IsSuffix(SearchFirstName(2).Trim) Then
                        'last name might be a suffix, such as Jones III
                        mstr_FName = SearchFirstName(0).Trim
                        mstr_LName = SearchFirstName(1).Trim
                        mstr_Suffix = SearchFirstName(2).Trim
                    Else
                        mstr_FName = SearchFirstName(0).Trim
                        mstr_MI = SearchFirstName(1).Trim
                        mstr_LName = SearchFirstName(2).Trim

                    End If
                End If
            Case 4
                ' there are four parts
                If IsPrefix(SearchFirstName(0).Trim) Then

                    ' could be first is they have a suffix, otherwise have middle initial for last name
                    If IsSuffix(SearchFirstName(3).Trim) Then
                        'last name might be a suffix, such as Jones III
                        mstr_Prefix = SearchFirstName(0).Trim
                        mstr_FName = SearchFirstName(1).Trim
                        mstr_LName = SearchFirstName(2).Trim
                        mstr_Suffix = SearchFirstName(3).Trim
                    Else
                        mstr_Prefix = SearchFirstName(0).Trim
                        mstr_FName = SearchFirstName(1).Trim
                        mstr_MI = SearchFirstName(2).Trim
                        mstr_LName = SearchFirstName(3).Trim
                    End If
                Else
                    ' Without a prefix, four tokens are always read as First/MI/Last/Suffix; the
                    ' fourth token is not checked with IsSuffix here.
                    mstr_FName = SearchFirstName(0).Trim
                    mstr_MI = SearchFirstName(1).Trim
                    mstr_LName = SearchFirstName(2).Trim
                    mstr_Suffix = SearchFirstName(3).Trim
                End If

            ' Five tokens are assigned by position with no prefix or suffix test, as in Dr John Q
            ' Public Jr.
            Case 5
                mstr_Prefix = SearchFirstName(0).Trim
                mstr_FName = SearchFirstName(1).Trim
                mstr_MI = SearchFirstName(2).Trim
                mstr_LName = SearchFirstName(3).Trim
                mstr_Suffix = SearchFirstName(4).Trim

            Case 6
                mstr_Prefix = SearchFirstName(0).Trim
                mstr_FName = SearchFirstName(1).Trim
                mstr_MI = SearchFirstName(2).Trim
                mstr_LName = SearchFirstName(3).Trim
                ' Six tokens fold the last two into one suffix joined by a comma and space: Dr
                ' John Q Public Jr PhD gives the suffix "Jr, PhD", which is then subject to the
                ' 20-character cap.
                mstr_Suffix = SearchFirstName(4).Trim + ", " + SearchFirstName(5).Trim
            ' Seven or more tokens leave every part empty; the fields were already cleared at the
            ' start, so this branch only restates that.
            Case Else
                mstr_FName = ""
                mstr_LName = ""
                mstr_MI = ""
                mstr_Prefix = ""
                mstr_Suffix = ""

        End Select

        'make the report name and ASF name

        mstr_ReportName = strFullName.Trim
        ' Built from the first and last names before they are truncated, then capped on its own
        ' below. When both names are empty, the value is just a comma and a space.
        mstr_ASF = mstr_LName + ", " + mstr_FName

        ' check the length of the values so we don't get truncation errors

        If mstr_FName.Length > 100 Then
            ' The caps are 100 characters for first and last names, 10 for the middle initial, 20
            ' for prefix and suffix, and 150 for the report and ASF names; Substring keeps the
            ' leading characters.
            mstr_FName = mstr_FName.Substring(0, 100)
        End If
        If mstr_LName.Length > 100 Then
            mstr_LName = mstr_LName.Substring(0, 100)
        End If
        If mstr_MI.Length > 10 Then
            mstr_MI = mstr_MI.Substring(0, 10)
        End If
        If mstr_Prefix.Length > 20 Then
            mstr_Prefix = mstr_Prefix.Substring(0, 20)
        End If
        If mstr_Suffix.Length > 20 Then
            mstr_Suffix = mstr_Suffix.Substring(0, 20)
        End If
        If mstr_ReportName.Length > 150 Then
            mstr_ReportName = mstr_ReportName.Substring(0, 150)
        End If
        If mstr_ASF.Length > 150 Then
            mstr_ASF = mstr_ASF.Substring(0, 150)
        End If

        ' now we round all our work up in a hashtable and then pass it back

        returnHashTable.Add("mstr_FName", mstr_FName)
        returnHashTable.Add("mstr_LName", mstr_LName)
        returnHashTable.Add("mstr_MI", mstr_MI)
        returnHashTable.Add("mstr_Prefix", mstr_Prefix)
        returnHashTable.Add("mstr_Suffix", mstr_Suffix)
        returnHashTable.Add("mstr_ReportName", mstr_ReportName)
        returnHashTable.Add("mstr_ASF", mstr_ASF)


        ' Keys are the literal field names, so callers read values with keys such as mstr_LName.
        Return returnHashTable

    End Function

    ''' <summary>
    ''' Removes every period, then compares the trimmed, upper-cased token against a fixed list, so
    ''' Dr., dr and D.R. all match DR. An empty token returns False.
    ''' </summary>
    Private Function IsPrefix(ByVal StringToCheck As String) As Boolean
        Try
            StringToCheck = StringToCheck.Replace(".", "")
            If StringToCheck.Trim.ToUpper = "MR" Or _
                StringToCheck.Trim.ToUpper = "MRS" Or _
                StringToCheck.Trim.ToUpper = "MS" Or _
                StringToCheck.Trim.ToUpper = "MISS" Or _
                StringToCheck.Trim.ToUpper = "DR" Or _
                StringToCheck.Trim.ToUpper = "DOCTOR" Or _
                StringToCheck.Trim.ToUpper = "MASTER" Or _
                StringToCheck.Trim.ToUpper = "FATHER" Or _
                StringToCheck.Trim.ToUpper = "FR" Or _
                StringToCheck.Trim.ToUpper = "PASTOR" Or _
                StringToCheck.Trim.ToUpper = "REV" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region

End Class
