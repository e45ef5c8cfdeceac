' Reads schema metadata about SQL Server views through WC_Data and turns it into lists of
' WC_DataQueryField and WC_NameValue objects. Each query method opens a data reader on an ad hoc
' SQL string, maps every row into a new object, closes the reader, and disposes the WC_Data in a
' Finally block. MapDataReaderToObject is the shared row mapper for field metadata.
' GetDataTypeForFieldName reuses GetAllFieldsForTable to look up one column's .NET type. Other
' helpers give display names for comparison operators, list a column's values, and order fields by
' filter group.
Imports WelviNo

Public Class WC_DataQueryFieldManager

    ''' <summary>
    ''' Returns one entry per column of every view in the database other than the excluded names.
    ''' Each column is joined to sys.types so it carries its type name and max_length.
    ''' </summary>
    Public Function GetAllTablesAndFields(ByVal Table As String) As List(Of WC_DataQueryField)
        Dim objList As New List(Of WC_DataQueryField)
        Dim data As New WC_Data("")

        Try
            ' The sysname filter matters because sysname is an alias type that shares nvarchar's
            ' system_type_id. Without it, each nvarchar column would join to two type rows and
            ' appear twice.
            Dim strSQL As String = "SELECT sys.objects.name as TableName, sys.columns.name as ColumnName, " & _
                "sys.types.name as ColumnType, sys.columns.max_length as length FROM sys.objects inner join sys.columns " & _
                "on sys.objects.object_id = sys.columns.object_id inner join sys.types on sys.columns.system_type_id = " & _
                "sys.types.system_type_id WHERE sys.objects.type in ('V') AND sys.types.name <> 'sysname' AND sys.objects.name <> 'Dues'" & _
                " AND sys.objects.name <> 'DBUpdates' AND sys.objects.name <> 'Address' AND sys.objects.name <> 'ProfileOrg'" & _
                " AND sys.objects.name <> 'UsersLoggedIn' AND sys.objects.name <> 'ProfileUserCodes'" & _
                " AND sys.objects.name <> 'MemberBusDirections' AND sys.objects.name <> 'MemberBusLocation'" & _
                " AND sys.objects.name <> 'MemberDirectoryDescr'" & _
                " AND sys.objects.name <> 'MemberGenBusInfo'" & _
                " AND sys.objects.name <> 'MemberGuaranteePolicy'" & _
                " AND sys.objects.name <> 'MemberPaymentAccepted'" & _
                " AND sys.objects.name <> 'MemberProductsAndServices'" & _
                " AND sys.objects.name <> 'Community_View_Activity' "
            data.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While data.DataReader.Read
                Dim obj As New WC_DataQueryField
                MapDataReaderToObject(data.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objList.Add(obj)
            End While
            data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            ' Disposal sits in Finally so the connection is released whether the read succeeds or
            ' throws.
            data.Dispose()
        End Try
        Return objList
    End Function

    ''' <summary>
    ''' Runs the same query as GetAllTablesAndFields but limits it to one view by exact name. No
    ''' exclusion list applies here, and an unknown name yields an empty list.
    ''' </summary>
    Public Function GetAllFieldsForTable(ByVal TableName As String) As List(Of WC_DataQueryField)
        Dim objList As New List(Of WC_DataQueryField)
        Dim data As New WC_Data("")

        Try
            ' Single quotes in TableName are doubled so the value stays inside the string literal;
            ' for example, O'Neil becomes 'O''Neil'.
            Dim strSQL As String = "SELECT sys.objects.name as TableName, sys.columns.name as ColumnName, " & _
                "sys.types.name as ColumnType, sys.columns.max_length as length FROM sys.objects inner join sys.columns " & _
                "on sys.objects.object_id = sys.columns.object_id inner join sys.types on sys.columns.system_type_id = " & _
                "sys.types.system_type_id WHERE sys.objects.type in ('V') And sys.types.name <> 'sysname' " & _
                "And sys.objects.name = '" & Replace(TableName, "'", "''") & "'"
            data.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While data.DataReader.Read
                Dim obj As New WC_DataQueryField
                MapDataReaderToObject(data.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objList.Add(obj)
            End While
            data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            data.Dispose()
        End Try
        Return objList
    End Function

    ''' <summary>
    ''' Returns every view name with Name and Value both set to it, subject to the license filter
    ''' below.
    ''' </summary>
    Public Function GetAllTableViews() As List(Of WC_NameValue)
        Dim objList As New List(Of WC_NameValue)
        Dim data As New WC_Data("")

        Try
            Dim strSQL As String = "SELECT sys.objects.name as TableName FROM sys.objects WHERE sys.objects.type in ('V') "
            data.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While data.DataReader.Read
                Dim obj As New WC_NameValue
                ' GetString(0) reads the only selected column, the view name.
                obj.Name = data.DataReader.GetString(0)
                obj.Value = data.DataReader.GetString(0)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ' adding to remove or include CP Intel views based on licensing
                Dim objManager As New WC_ProductLicenseManager
                ' When HasSyvaTixCore is true, views whose name contains "task" or
                ' "project" in any letter case are left out. Otherwise every view is listed.
                If Not objManager.HasSyvaTixCore Then
                        objList.Add(obj)
                    Else
                        ' For example, a view named vw_ProjectHours is dropped under this branch
                        ' while vw_Members is kept.
                        If Not obj.Name.ToLower.Contains("task") And Not obj.Name.ToLower.Contains("project") Then
                            objList.Add(obj)
                        End If
                    End If

            End While
            data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            data.Dispose()
        End Try
        Return objList
    End Function

    ''' <summary>
    ''' Copies each recognized column into the field object only when the reader exposes it, so a
    ''' query that selects fewer columns still maps cleanly; none of the queries here select Descr.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As Data.SqlClient.SqlDataReader, _
                                     ByVal obj As WC_DataQueryField)
        If WC_Data.DataReaderHasColumn("ColumnName", DataReader) = True Then
            obj.FieldName = WC_Data.GetDataReaderItemValue("ColumnName", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("TableName", DataReader) = True Then
            obj.TableName = WC_Data.GetDataReaderItemValue("TableName", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ColumnType", DataReader) = True Then
            Dim TableFieldType As Type
            ' The SQL type name, such as int or nvarchar, is converted to a System.Type by WC_Data
            ' before being stored in DataType.
            TableFieldType = WC_Data.ConvertSQLDataTypeNameToSystemType(WC_Data.GetDataReaderItemValue("ColumnType", DataReader))
            obj.DataType = TableFieldType
        End If
        If WC_Data.DataReaderHasColumn("Length", DataReader) = True Then
            obj.FieldLength = WC_Data.GetDataReaderItemValue("Length", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        End If
    End Sub

    ''' <summary>
    ''' Runs GetAllFieldsForTable on every call and returns the type of the first column whose name
    ''' matches after trimming and lowercasing. An empty FieldName gives String, and no match leaves
    ''' the result Nothing.
    ''' </summary>
    Public Function GetDataTypeForFieldName(ByVal TableName As String, ByVal FieldName As String) As Type
        Dim ColType As Type = Nothing
        If FieldName <> "" Then
            For Each item As WC_DataQueryField In GetAllFieldsForTable(TableName)
                If item.FieldName.ToLower.Trim = FieldName.ToLower.Trim Then
                    ColType = item.DataType
                    Exit For
                End If
            Next
        Else
            ColType = GetType(String)
        End If
        Return ColType
    End Function

    ''' <summary>
    ''' Maps an operator key to its spaced display text; for example, GreaterThanOrEqual becomes
    ''' Greater Than Or Equal To. Any key not listed returns an empty string.
    ''' </summary>
    Public Shared Function GetAlternateComparerNames(ByVal ComparerName As String) As String
        Dim altName As String = ""
        Select Case ComparerName
            Case "EqualTo"
                altName = "Equal To"
            Case "NotEqualTo"
                altName = "Not Equal To"
            Case "GreaterThan"
                altName = "Greater Than"
            Case "GreaterThanOrEqual"
                altName = "Greater Than Or Equal To"
            Case "LessThan"
                altName = "Less Than"
            Case "LessThanOrEqual"
                altName = "Less Than Or Equal To"
            Case "StartsWith"
                altName = "Starts With"
            Case "Contains"
                altName = "Contains"
            Case "DoesNotContain"
                altName = "Does Not Contain"
            Case Else
                altName = ""
        End Select
        Return altName
    End Function

    ''' <summary>
    ''' Returns every value of one column, with duplicates included and in the order the server
    ''' returns them, using each value as both Name and Value. GetString needs non-null text, so a
    ''' NULL or non-text value raises an exception that is rethrown.
    ''' </summary>
    Public Function GetFilterCodeValues(ByVal TableName As String, ByVal ColumnName As String) As List(Of WC_NameValue)
        Dim objList As New List(Of WC_NameValue)
        Dim data As New WC_Data("")

        Try
            ' Both names are bracket-quoted because identifiers cannot be sent as command
            ' parameters.
            Dim strSQL As String = "Select " & QuoteIdentifier(ColumnName) & " From " & QuoteIdentifier(TableName)
            data.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While data.DataReader.Read
                Dim obj As New WC_NameValue
                obj.Name = data.DataReader.GetString(0)
                obj.Value = data.DataReader.GetString(0)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objList.Add(obj)
            End While
            data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            data.Dispose()
        End Try
        Return objList
    End Function

    ''' <summary>
    ''' Wraps a name in square brackets and doubles any closing bracket; for example, a]b becomes
    ''' [a]]b], and Nothing becomes [].
    ''' </summary>
    Private Shared Function QuoteIdentifier(ByVal Name As String) As String
        Return "[" & If(Name, "").Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Builds a new collection ordered by FilterGroupID, from 1 up to the highest ID found, keeping
    ''' the source order within each group.
    ''' </summary>
    Public Function SortDataQueryFieldCollection(ByVal sourceCollection As WC_ObservableCollection(Of WC_DataQueryField)) As WC_ObservableCollection(Of WC_DataQueryField)
        Dim MyCol As New WC_ObservableCollection(Of WC_DataQueryField)
        'we have to loop through and get each different group.
        Dim totalGroups As Integer = 0
        For Each item As WC_DataQueryField In sourceCollection
            If item.FilterGroupID > totalGroups Then
                totalGroups = item.FilterGroupID
            End If
        Next
        ' Items with a FilterGroupID of zero or less never match a pass and are left out. With IDs
        ' 2, 1, 2, the result is the item with ID 1 followed by both items with ID 2.
        For i As Integer = 1 To totalGroups
            For Each item As WC_DataQueryField In sourceCollection
                If item.FilterGroupID = i Then
                    MyCol.Add(item)
                End If
            Next
        Next
        Return MyCol
    End Function

End Class
