' Provides database reads and writes for item type rows in eCom_ItemType, working from
' WC_eCom_ItemType objects. Insert, Update and Delete each build SQL from one object and run it
' either on their own or inside a connection and transaction the caller passes in. Save uses that
' to apply a whole list of objects in one transaction, choosing the operation from each object's
' collection state. Reads go through GeteCom_ItemTypeList, which maps each row through
' MapDataReaderToObject and can also load the type's custom fields when
' IncludeCustomFieldsInDataMapping is set. Custom field assignment is handed to a separate
' manager.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_eCom_ItemTypeManager
    Inherits WC_DataManagerBase

#Region " Constructor "
    Public Sub New()

    End Sub

#End Region

#Region " Fields and Properties "
    ''' <summary>
    ''' Defaults to False, so reads skip the extra custom-field query unless a caller turns it on
    ''' before reading.
    ''' </summary>
    Private mbol_IncludeCustomFieldsInDataMapping As Boolean = False

    Public Property IncludeCustomFieldsInDataMapping As Boolean
        Get
            Return mbol_IncludeCustomFieldsInDataMapping
        End Get
        Set(value As Boolean)
            mbol_IncludeCustomFieldsInDataMapping = value
        End Set
    End Property

#End Region

#Region " Item SQL "

    ''' <summary>
    ''' Stamps both audit dates with the current local time as text, and ChangedBy with the
    ''' application's user name, before building the SQL. This keeps the object and the stored row
    ''' in agreement. The value returned by ExecuteInsertCommand is stored as ECOM_ItemTypeID, so
    ''' the object carries its new ID once this returns.
    ''' </summary>
    Public Sub Insert(obj As WC_eCom_ItemType, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        obj.DateCreated = System.DateTime.Now.ToString
        obj.DateChanged = System.DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            Dim SQL As String = "Insert Into eCom_ItemType" &
                    "(ECOM_ItemType, ECOM_ItemTypeDesc, DateCreated, DateChanged, ChangedBy)" &
                    "VALUES(" & _
                   WC_Data.GetStringSQLValue(obj.ECOM_ItemType, 150) & ", " & _
                   WC_Data.GetStringSQLValue(obj.ECOM_ItemTypeDesc, 250) & ", " & _
                   WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                   WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                   WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & ")"

            Dim eComDataLayer As WC_Data = MyBase.InitializeDataAccessLayer()
            ' With a caller's connection, the insert runs inside the caller's transaction, which
            ' is how Save groups its writes; otherwise Nothing is passed and the data layer uses
            ' its own connection.
            If Not TransactionConnection Is Nothing Then
                obj.ECOM_ItemTypeID = eComDataLayer.ExecuteInsertCommand(SQL, TransactionConnection, TransactionObject)
            Else
                obj.ECOM_ItemTypeID = eComDataLayer.ExecuteInsertCommand(SQL, Nothing, Nothing)
            End If

            eComDataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes only DateChanged and ChangedBy, yet the SET list also writes DateCreated from the
    ''' object. The object must therefore still hold the creation date loaded from the row, or the
    ''' stored value is replaced with whatever the object has.
    ''' </summary>
    Public Sub Update(obj As WC_eCom_ItemType, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        obj.DateChanged = System.DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            Dim SQL As String = "Update eCom_ItemType Set " &
                   "ECOM_ItemType = " & WC_Data.GetStringSQLValue(obj.ECOM_ItemType, 150) & ", " & _
                   "ECOM_ItemTypeDesc = " & WC_Data.GetStringSQLValue(obj.ECOM_ItemTypeDesc, 250) & ", " & _
                   "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                   "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                   "ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & " " & _
                   "Where ECOM_ItemTypeID = " & obj.ECOM_ItemTypeID.ToString

            Dim eComDataLayer As WC_Data = MyBase.InitializeDataAccessLayer()
            If Not TransactionConnection Is Nothing Then
                eComDataLayer.ExecuteUpdateCommand(SQL, TransactionConnection, TransactionObject)
            Else
                eComDataLayer.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            End If

            eComDataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes the item type and its dependent rows in one batch, so all three deletes succeed or
    ''' fail together.
    ''' </summary>
    Public Sub Delete(obj As WC_eCom_ItemType, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Dim transaction As SqlTransaction = Nothing
        Try
            'Delete all child Objects
            Dim SQL_ItemTypes As String = "Delete From eCom_ItemType Where ECOM_ItemTypeID = @ECOM_ItemTypeID"
            Dim SQL_ItemTypeItemTypeCustomField As String = "Delete From eCom_ItemTypeItemTypeCustomField Where ECOM_ItemTypeID = @ECOM_ItemTypeID"
            Dim SQL_ItemTypeCustomFieldItemValue As String = "Delete From eCom_ItemTypeCustomFieldItemValue Where ItemTypeID = @ECOM_ItemTypeID"

            ' The statements run in this order: the item type row, then its links to custom
            ' fields, then the custom field values, whose table keys the type as ItemTypeID. All
            ' three are joined with semicolons into one command text.
            Dim arrSQL As New List(Of String)({SQL_ItemTypes, SQL_ItemTypeItemTypeCustomField, SQL_ItemTypeCustomFieldItemValue})
            Dim SQL As String = String.Join(";", arrSQL)

            Dim DataLayer As WC_Data = MyBase.InitializeDataAccessLayer()
            ' The parameter is declared once on the data layer's command, and every statement in
            ' the batch reads the same value from it.
            DataLayer.AddParameterToSQLCommand("@ECOM_ItemTypeID", SqlDbType.Int)
            DataLayer.SetSQLCommandParameterValue("@ECOM_ItemTypeID", obj.ECOM_ItemTypeID)


            ' With a caller's transaction, the batch joins it, and committing or rolling back is
            ' left to the caller.
            If Not TransactionConnection Is Nothing Then
                DataLayer.ExecuteDeleteCommand(SQL, TransactionConnection, TransactionObject)
            Else
                ' Without one, Delete opens the data layer's connection and starts its own
                ' transaction, so a standalone call is still all-or-nothing.
                DataLayer.Connection.Open()
                transaction = DataLayer.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

                DataLayer.ExecuteDeleteCommand(SQL, DataLayer.Connection, transaction)
                transaction.Commit()
            End If

            DataLayer.Dispose()
        Catch ex As Exception
            ' The transaction variable is only set when Delete began the transaction itself, so a
            ' caller's transaction is never rolled back here. The bare Throw then passes the
            ' original exception on.
            If Not transaction Is Nothing Then
                WC_SQLTransaction.RollBackTransaction(transaction, ex)
            End If
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Applies every pending change in the list inside one transaction on a connection opened here.
    ''' Items in the Unchanged state match no case and produce no SQL.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_eCom_ItemType))
        Dim dal As WC_Data = MyBase.InitializeDataAccessLayer()

        dal.Connection.Open()
        Dim transaction As SqlTransaction = dal.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each item As WC_eCom_ItemType In objCollection

                ' An ID of 0 overrides whatever state the object had. For example, a new object
                ' flagged Modified with ID 0 is inserted rather than updated, and a new object
                ' flagged Removed is inserted too.
                If item.ECOM_ItemTypeID = 0 Then
                    item.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                Select Case item.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(item, dal.Connection, transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(item, dal.Connection, transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(item, dal.Connection, transaction)
                End Select
            Next

            ' Commit happens only after every item has been processed. States are reset to
            ' Unchanged only after the commit, so after a failure the flags remain as they were
            ' and the same list can be saved again.
            transaction.Commit()

            'Revert object flag state if we made it this far
            For Each item As WC_eCom_ItemType In objCollection
                item.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' The helper receives both the transaction and the exception. The data layer is
            ' disposed in Finally whether or not the commit happened.
            WC_SQLTransaction.RollBackTransaction(transaction, ex)
        Finally
            dal.Dispose()
        End Try
    End Sub

#Region " Relational SQL "
    ''' <summary>
    ''' Loads the full object first so Delete receives an object carrying the ID. When no row
    ''' exists, nothing is deleted. The result is True on every path.
    ''' </summary>
    Public Function DeleteItemTypeByItemTypeID(ByVal ECOM_ItemTypeID As Integer) As Boolean
        Dim bol_Deleted As Boolean = True

        Dim eComSKUType As WC_eCom_ItemType = Me.GeteCom_ItemType(ECOM_ItemTypeID)
        If Not eComSKUType Is Nothing Then
            Me.Delete(eComSKUType)
        End If

        Return bol_Deleted

    End Function

#End Region

#End Region

#Region " Item Get SQL "

    ''' <summary>
    ''' Single-ID form of the list lookup: returns the first mapped row, or Nothing when no row
    ''' matched.
    ''' </summary>
    Public Function GeteCom_ItemType(ByVal ECOM_ItemTypeID As Integer) As WC_eCom_ItemType
        Dim tmpList As List(Of WC_eCom_ItemType) = Me.GeteCom_ItemTypeList(New List(Of Integer) From {ECOM_ItemTypeID})
        Dim item As WC_eCom_ItemType = Nothing

        If Not tmpList Is Nothing AndAlso tmpList.Count > 0 Then
            item = tmpList(0)
        End If

        Return item

    End Function

    ''' <summary>
    ''' An empty ID list returns an empty list without touching the database. The data layer is
    ''' disposed in Finally even when the query fails.
    ''' </summary>
    Public Function GeteCom_ItemTypeList(ECOM_ItemTypeIDs As List(Of Integer)) As List(Of WC_eCom_ItemType)
        Dim objList As New List(Of WC_eCom_ItemType)
        Dim eComDataLayer As WC_Data = MyBase.InitializeDataAccessLayer()

        Try

            If ECOM_ItemTypeIDs.Count > 0 Then

                ' The helper turns the ID list into the text of the IN clause, so every requested
                ' type comes back from one query.
                Dim SQL As String = "Select * From eCom_ItemType Where ECOM_ItemTypeID in (" & _
                WC_ListHelper.ConvertListToCommaSeperatedString(ECOM_ItemTypeIDs, False) & _
               ")"

                eComDataLayer.OpenDataReader(SQL, CommandType.Text, Nothing)

                While eComDataLayer.DataReader.Read
                    Dim item As New WC_eCom_ItemType
                    Me.MapDataReaderToObject(eComDataLayer.DataReader, item)
                    ' Called after mapping, so the original values it records are the loaded ones
                    ' rather than defaults.
                    item.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objList.Add(item)
                End While

                eComDataLayer.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            eComDataLayer.Dispose()
        End Try

        Return objList

    End Function

    ''' <summary>
    ''' Copies each column only when the reader has it. A narrower SELECT therefore leaves the
    ''' object's other properties at their current values instead of failing.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlDataReader, obj As WC_eCom_ItemType)

        If WC_Data.DataReaderHasColumn("ECOM_ItemTypeID", DataReader) = True Then
            obj.ECOM_ItemTypeID = WC_Data.GetDataReaderItemValue("ECOM_ItemTypeID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_ItemType", DataReader) = True Then
            obj.ECOM_ItemType = WC_Data.GetDataReaderItemValue("ECOM_ItemType", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_ItemTypeDesc", DataReader) = True Then
            obj.ECOM_ItemTypeDesc = WC_Data.GetDataReaderItemValue("ECOM_ItemTypeDesc", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then
            obj.ChangedBy = WC_Data.GetDataReaderItemValue("ChangedBy", DataReader)
        End If

        ' Runs one extra lookup per mapped row, with the All display filter, through a separate
        ' manager given this manager's ConnectionString. It relies on ECOM_ItemTypeID having been
        ' mapped above: if the reader lacks that column, fields are loaded for whatever ID the
        ' object already held.
        If IncludeCustomFieldsInDataMapping Then
            'Load item type custom fields
            Dim customFieldManager As New WC_eCom_ItemTypeCustomFieldManager
            customFieldManager.ConnectionString = ConnectionString
            obj.CustomFields = customFieldManager.GeteCom_ItemTypeCustomFieldsForItemTypeID(obj.ECOM_ItemTypeID, WC_eCom_ItemTypeCustomFieldManager.FieldDisplayFilter.All)
        End If
    End Sub

#Region " Item Type Item Type Custom Field Methods "

    ''' <summary>
    ''' Convenience overload that needs only the object's ID.
    ''' </summary>
    Public Sub SaveCustomFieldsToItemType(ByVal eComItemType As WC_eCom_ItemType, eComItemTypeCustomFieldsToAssign As List(Of WC_eCom_ItemTypeCustomField))
        SaveCustomFieldsToItemType(eComItemType.ECOM_ItemTypeID, eComItemTypeCustomFieldsToAssign)
    End Sub

    ''' <summary>
    ''' The work is done by WC_eCom_ItemTypeItemTypeCustomFieldManager; no connection or transaction
    ''' from this class is passed along.
    ''' </summary>
    Public Sub SaveCustomFieldsToItemType(ByVal eComItemTypeID As Integer, ByVal eComItemTypeCustomFieldsToAssign As List(Of WC_eCom_ItemTypeCustomField))

        Dim eComItemTypeItemTypeCustomFieldManager As New WC_eCom_ItemTypeItemTypeCustomFieldManager
        eComItemTypeItemTypeCustomFieldManager.SaveCustomFieldsToItemType(eComItemTypeID, eComItemTypeCustomFieldsToAssign)

    End Sub


#End Region

#End Region

End Class
