' Reads and writes AffCode rows in the InformzListsAffCodes table, and writes Informz connection
' settings to the Settings table. Each method gets its WC_Data from the inherited
' InitializeDataAccessLayer. When the inherited TransactionConnection is set, the statement runs
' inside that connection and TransactionObject; otherwise it runs on its own.
Imports WelviNo
Imports System.Data.SqlClient

Public Class WC_InformzManager
    Inherits WC_DataManagerBase


#Region "Insert"


    ''' <summary>
    ''' Single Object INSERT
    ''' </summary>
    Public Sub InsertInformzAffCode(obj As WC_InformzListsAffCodes)
        Try
            'Insert
            Dim SQL As String = "Insert Into InformzListsAffCodes(AffCode)VALUES(" & _
                                        WC_Data.GetStringSQLValue(obj.AffCode, 254) & ")"

            ' Id is set from the value ExecuteInsertCommand returns, so obj carries the new row's
            ' key once the call completes.
            Dim DataLayer As WC_Data = Me.InitializeDataAccessLayer
            'Returns Identity of the inserted row
            If Not Me.TransactionConnection Is Nothing Then
                obj.Id = DataLayer.ExecuteInsertCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                obj.Id = DataLayer.ExecuteInsertCommand(SQL, Nothing, Nothing)
            End If
            DataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub



#End Region

#Region "Delete"

    ''' <summary>
    ''' Deletes by AffCode rather than Id, so every row holding the same code is removed in one
    ''' call.
    ''' </summary>
    Public Sub DeleteInformzAffCode(obj As WC_InformzListsAffCodes)
        Try
            Dim SQL As String = "Delete From InformzListsAffCodes " & _
                                "Where AffCode = " & WC_Data.GetStringSQLValue(obj.AffCode)

            Dim DataLayer As WC_Data = Me.InitializeDataAccessLayer
            If Not Me.TransactionConnection Is Nothing Then
                DataLayer.ExecuteDeleteCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                DataLayer.ExecuteDeleteCommand(SQL, Nothing, Nothing)
            End If
            DataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Save Informz basic settings such as username, password, brand id, contact type to the Settings table
    ''' </summary>
    ''' <param name="userName"></param>
    ''' <param name="password"></param>
    ''' <param name="brandId"></param>
    ''' <param name="contactType"></param>
    Public Sub SaveInformzBasicSettings(userName As String, password As String, brandId As String, contactType As String, syncMainContact As Boolean, syncRelatedProfiles As Boolean)
        Try
            ' The statement has no Where clause, so these six columns are written on every row of
            ' Settings.
            Dim SQL As String = "Update  Settings " & _
                                "Set Informz_Username = " & WC_Data.GetStringSQLValue(userName) & ", " & _
                                "Informz_Password = " & WC_Data.GetStringSQLValue(password) & ", " & _
                                "Informz_BrandId = " & WC_Data.GetStringSQLValue(brandId) & ", " & _
                                "Informz_ContactType = " & WC_Data.GetStringSQLValue(contactType) & ", " & _
                                "Informz_SyncMainContacts = " & WC_Data.GetBooleanSQLValue(syncMainContact) & ", " & _
                                "Informz_SyncRelatedComProfiles = " & WC_Data.GetBooleanSQLValue(syncRelatedProfiles)

            Dim DataLayer As WC_Data = Me.InitializeDataAccessLayer
            If Not Me.TransactionConnection Is Nothing Then
                DataLayer.ExecuteUpdateCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                DataLayer.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            End If
            DataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Returns all AffCode rows with no Order By, so their order is whatever the database yields;
    ''' an empty table gives an empty list.
    ''' </summary>
    Public Function GetInformzListsAffCodesList() As List(Of WC_InformzListsAffCodes)
        Dim FL As New List(Of WC_InformzListsAffCodes)
        Dim DataLayer As WC_Data = Me.InitializeDataAccessLayer
        Try
            Dim SQL As String = "Select * From InformzListsAffCodes"
            DataLayer.OpenDataReader(SQL)
            While DataLayer.DataReader.Read = True
                Dim obj As New WC_InformzListsAffCodes()
                Me.MapDataReaderToObject(DataLayer.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                FL.Add(obj)
            End While
            DataLayer.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            ' Disposes on every path out of the Try, including when the read throws.
            DataLayer.Dispose()
        End Try
        Return FL
    End Function
    ''' <summary>
    ''' Each column is copied only if the reader has it; the key column here is spelled Id, unlike
    ''' the ID column in GridState.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, ByVal obj As WC_InformzListsAffCodes)
        If WC_Data.DataReaderHasColumn("Id", DataReader) = True Then obj.Id = WC_Data.GetDataReaderItemValue("Id", DataReader)
        If WC_Data.DataReaderHasColumn("AffCode", DataReader) = True Then obj.AffCode = WC_Data.GetDataReaderItemValue("AffCode", DataReader)
    End Sub
End Class
