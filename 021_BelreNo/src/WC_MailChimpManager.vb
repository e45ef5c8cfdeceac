' Reads and writes MailChimp-related rows through the WC_Data layer: the affiliation code list in
' MailChimpListsAffCodes and the MailChimp columns of Settings. Each method builds a SQL string,
' gets a WC_Data from the inherited InitializeDataAccessLayer, runs the command and disposes the
' WC_Data. The write methods pass the inherited TransactionConnection and TransactionObject when a
' connection is set, and Nothing for both otherwise. Exceptions are rethrown to the caller.
Option Explicit On

Imports WelviNo
Imports System.Data.SqlClient

Public Class WC_MailChimpManager
    Inherits WC_DataManagerBase

#Region "Methods"
    ''' <summary>
    ''' Inserts only the AffCode column, then stores the value returned by ExecuteInsertCommand in
    ''' obj.Id.
    ''' </summary>
    Public Sub InsertMailChimpAffCode(ByVal obj As WC_MailChimpListsAffCodes)

        Try
            Dim sql As String = "Insert Into MailChimpListsAffCodes(" &
                "AffCode" &
                ")" &
            "VALUES(" &
                WC_Data.GetStringSQLValue(obj.AffCode, 254) &
            ")"

            Dim _data As WC_Data = InitializeDataAccessLayer()

            ' With a connection set, the command is handed the caller's connection and transaction
            ' objects. Otherwise Nothing is passed for both.
            If TransactionConnection Is Nothing = False Then
                obj.Id = _data.ExecuteInsertCommand(sql, TransactionConnection, TransactionObject)
            Else
                obj.Id = _data.ExecuteInsertCommand(sql, Nothing, Nothing)
            End If

            _data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    Public Sub DeleteMailChimpAffCode(ByVal obj As WC_MailChimpListsAffCodes)

        Try
            ' Matches on AffCode rather than Id, so every row carrying that code is removed.
            ' obj.Id is left unchanged.
            Dim sql As String = "Delete From MailChimpListsAffCodes Where AffCode = " & WC_Data.GetStringSQLValue(obj.AffCode)

            Dim _data As WC_Data = InitializeDataAccessLayer()

            If TransactionConnection Is Nothing = False Then
                _data.ExecuteDeleteCommand(sql, TransactionConnection, TransactionObject)
            Else
                _data.ExecuteDeleteCommand(sql, Nothing, Nothing)
            End If

            _data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    ''' <summary>
    ''' Loads every row of the table. An empty table yields an empty list, never Nothing. The reader
    ''' is opened without the transaction objects, and _data is disposed in Finally even when
    ''' reading fails.
    ''' </summary>
    Public Function GetMailChimpListsAffCodesList() As List(Of WC_MailChimpListsAffCodes)

        Dim _list As New List(Of WC_MailChimpListsAffCodes)

        Dim _data As WC_Data = InitializeDataAccessLayer()

        Try
            Dim _sql As String = "Select * From MailChimpListsAffCodes"

            _data.OpenDataReader(_sql, CommandType.Text, Nothing)

            While _data.DataReader.Read

                Dim obj As New WC_MailChimpListsAffCodes

                MapDataReaderToObject(_data.DataReader, obj)

                ' Called only after MapDataReaderToObject, once the object already holds the row's
                ' values.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                _list.Add(obj)
            End While
            _data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            _data.Dispose()
        End Try


        Return _list

    End Function

    ''' <summary>
    ''' Each column is checked first, so a result set lacking Id or AffCode leaves that property at
    ''' its current value.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_MailChimpListsAffCodes)

        If WC_Data.DataReaderHasColumn("Id", DataReader) = True Then obj.Id = CInt(WC_Data.GetDataReaderItemValue("Id", DataReader))
        If WC_Data.DataReaderHasColumn("AffCode", DataReader) = True Then obj.AffCode = CStr(WC_Data.GetDataReaderItemValue("AffCode", DataReader))


    End Sub

    Public Sub SaveMailChimpBasicSettings(ByVal userName As String, ByVal apiKey As String, ByVal contactType As String,
                                          ByVal syncMainContacts As Boolean, ByVal syncRelatedComProfiles As Boolean, ByVal enableAutoSync As Boolean, autoSyncNotifyEmail As String)

        Try
            ' The UPDATE has no WHERE clause, so it writes these seven columns on every row of
            ' Settings.
            Dim _sql As String = "UPDATE Settings SET" &
             " MailChimp_Username = " & WC_Data.GetStringSQLValue(userName) &
             ", MailChimp_APIKey = " & WC_Data.GetStringSQLValue(apiKey) &
             ", MailChimp_ContactType = " & WC_Data.GetStringSQLValue(contactType) &
             ", MailChimp_SyncMainContacts = " & WC_Data.GetBooleanSQLValue(syncMainContacts) &
             ", MailChimp_SyncRelatedComProfiles = " & WC_Data.GetBooleanSQLValue(syncRelatedComProfiles) &
             ", MailChimp_AutoSyncEnabled = " & WC_Data.GetBooleanSQLValue(enableAutoSync) &
             ", MailChimp_AutoSyncNotifyEmail = " & WC_Data.GetStringSQLValue(autoSyncNotifyEmail)
            Dim _data As WC_Data = InitializeDataAccessLayer()

            If TransactionConnection Is Nothing = False Then
                _data.ExecuteUpdateCommand(_sql, TransactionConnection, TransactionObject)
            Else
                _data.ExecuteUpdateCommand(_sql, Nothing, Nothing)
            End If

            _data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
#End Region

End Class
