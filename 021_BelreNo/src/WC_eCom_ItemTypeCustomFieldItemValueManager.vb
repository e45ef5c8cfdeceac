Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' The values that store items give to the custom fields of their item type
''' (eCom_ItemTypeCustomFieldItemValue table).
''' </summary>
Public Class WC_eCom_ItemTypeCustomFieldItemValueManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' One value for every custom field of the item type that passes the filter, in the type's
    ''' field order; a field the item has no value for comes back with Value "" and ID 0.
    ''' </summary>
    Public Function GeteCom_ItemTypeCustomFieldItemValuesForItemIDAndItemTypeID(ByVal ItemID As Integer, ByVal ItemTypeID As Integer, ByVal FieldsToShowFilter As WC_eCom_ItemTypeCustomFieldManager.FieldDisplayFilter) As List(Of WC_eCom_ItemTypeCustomFieldItemValue)
        Dim objFieldManager As New WC_eCom_ItemTypeCustomFieldManager With {.ConnectionString = Me.ConnectionString}
        Dim lstFields As List(Of WC_eCom_ItemTypeCustomField) = objFieldManager.GeteCom_ItemTypeCustomFieldsForItemTypeID(ItemTypeID, FieldsToShowFilter)
        Dim lstStored As List(Of WC_eCom_ItemTypeCustomFieldItemValue) = WC_ManagerDataAccess.GetList(Of WC_eCom_ItemTypeCustomFieldItemValue)(Me, "SELECT * FROM eCom_ItemTypeCustomFieldItemValue WHERE ItemID = @ItemID AND ItemTypeID = @ItemTypeID", {WC_ManagerDataAccess.P("@ItemID", ItemID), WC_ManagerDataAccess.P("@ItemTypeID", ItemTypeID)})
        Dim lst As New List(Of WC_eCom_ItemTypeCustomFieldItemValue)
        For Each objField As WC_eCom_ItemTypeCustomField In lstFields
            Dim objValue As WC_eCom_ItemTypeCustomFieldItemValue = lstStored.FirstOrDefault(Function(v) v.ItemTypeCustomFieldID = objField.ItemTypeCustomFieldID)
            If objValue Is Nothing Then
                objValue = New WC_eCom_ItemTypeCustomFieldItemValue With {.ItemID = ItemID, .ItemTypeID = ItemTypeID, .ItemTypeCustomFieldID = objField.ItemTypeCustomFieldID, .Value = ""}
            End If
            objValue.CustomFieldName = objField.Name
            lst.Add(objValue)
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Replaces all of the item's values by these, in one transaction.
    ''' </summary>
    Public Sub DeleteCurrenteItemValuesAndInsertNewValues(ByVal ItemID As Integer, ByVal Values As List(Of WC_eCom_ItemTypeCustomFieldItemValue))
        Using conn As New SqlConnection(If(Me.ConnectionString.Trim <> "", Me.ConnectionString, WC_ApplicationManager.ApplicationInstance.ConnectionString))
            conn.Open()
            Dim tran As SqlTransaction = conn.BeginTransaction()
            Try
                WC_ManagerDataAccess.ExecuteNonQuery(Me, "DELETE FROM eCom_ItemTypeCustomFieldItemValue WHERE ItemID = @ItemID", {WC_ManagerDataAccess.P("@ItemID", ItemID)}, conn, tran)
                For Each objValue As WC_eCom_ItemTypeCustomFieldItemValue In If(Values, New List(Of WC_eCom_ItemTypeCustomFieldItemValue))
                    objValue.ItemID = ItemID
                    objValue.ItemTypeCustomFieldValueID = WC_ManagerDataAccess.InsertObject(Me, "eCom_ItemTypeCustomFieldItemValue", objValue, {"ItemID", "ItemTypeID", "ItemTypeCustomFieldID", "Value"}, conn, tran)
                Next
                tran.Commit()
            Catch ex As Exception
                WC_SQLTransaction.RollBackTransaction(tran, ex)
            End Try
        End Using
    End Sub

End Class
