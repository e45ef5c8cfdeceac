Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' Parameterised SQL for the table managers: runs a statement on the manager's connection string,
''' or inside its transaction when TransactionConnection is set (an explicit connection and
''' transaction passed to a call take precedence), and maps result columns onto the properties of
''' the same name.
''' </summary>
Friend NotInheritable Class WC_ManagerDataAccess

    Private Sub New()
    End Sub

#Region "Parameters"

    ''' <summary>
    ''' A parameter whose Nothing value is sent as NULL.
    ''' </summary>
    Friend Shared Function P(ByVal Name As String, ByVal Value As Object) As SqlParameter
        If Value Is Nothing Then Return New SqlParameter(Name, DBNull.Value)
        If TypeOf Value Is [Enum] Then Value = Convert.ToInt32(Value)
        Return New SqlParameter(Name, Value)
    End Function

    ''' <summary>
    ''' "@Prefix0, @Prefix1, ..." for an IN list, adding one parameter for each ID. An empty list
    ''' gives "NULL", which matches nothing.
    ''' </summary>
    Friend Shared Function InList(Of T)(ByVal Values As IEnumerable(Of T), ByVal Prefix As String, ByVal Parameters As List(Of SqlParameter)) As String
        Dim lstNames As New List(Of String)
        Dim i As Integer = 0
        For Each value As T In Values
            Dim strName As String = "@" & Prefix & i.ToString
            Parameters.Add(P(strName, value))
            lstNames.Add(strName)
            i += 1
        Next
        If lstNames.Count = 0 Then Return "NULL"
        Return String.Join(", ", lstNames)
    End Function

#End Region

#Region "Execution"

    Private Shared Function GetConnectionString(ByVal Manager As WC_DataManagerBase) As String
        If Manager IsNot Nothing AndAlso Manager.ConnectionString.Trim <> "" Then Return Manager.ConnectionString
        Return WC_ApplicationManager.ApplicationInstance.ConnectionString
    End Function

    ''' <summary>
    ''' Runs Work with a command bound to the transaction in use, or to a new connection that is
    ''' opened for the call and closed after it.
    ''' </summary>
    Private Shared Function Run(Of TResult)(ByVal Manager As WC_DataManagerBase, ByVal SQL As String, ByVal Parameters As IEnumerable(Of SqlParameter), ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction, ByVal Work As Func(Of SqlCommand, TResult)) As TResult
        If TransactionConnection Is Nothing AndAlso Manager IsNot Nothing Then
            TransactionConnection = Manager.TransactionConnection
            TransactionObject = Manager.TransactionObject
        End If
        If TransactionConnection Is Nothing AndAlso TransactionObject IsNot Nothing Then TransactionConnection = TransactionObject.Connection

        Using cmd As New SqlCommand(SQL)
            If Parameters IsNot Nothing Then
                For Each prm As SqlParameter In Parameters
                    cmd.Parameters.Add(prm)
                Next
            End If
            If TransactionConnection IsNot Nothing Then
                cmd.Connection = TransactionConnection
                cmd.Transaction = TransactionObject
                If TransactionConnection.State <> ConnectionState.Open Then TransactionConnection.Open()
                Try
                    Return Work(cmd)
                Finally
                    cmd.Parameters.Clear()
                End Try
            Else
                Using conn As New SqlConnection(GetConnectionString(Manager))
                    conn.Open()
                    cmd.Connection = conn
                    Try
                        Return Work(cmd)
                    Finally
                        cmd.Parameters.Clear()
                    End Try
                End Using
            End If
        End Using
    End Function

    Friend Shared Function ExecuteNonQuery(ByVal Manager As WC_DataManagerBase, ByVal SQL As String, ByVal Parameters As IEnumerable(Of SqlParameter), Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As Integer
        Return Run(Manager, SQL, Parameters, TransactionConnection, TransactionObject, Function(cmd) cmd.ExecuteNonQuery())
    End Function

    ''' <summary>
    ''' The first column of the first row; Nothing when there is no row or the value is NULL.
    ''' </summary>
    Friend Shared Function ExecuteScalar(ByVal Manager As WC_DataManagerBase, ByVal SQL As String, ByVal Parameters As IEnumerable(Of SqlParameter), Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As Object
        Dim obj As Object = Run(Manager, SQL, Parameters, TransactionConnection, TransactionObject, Function(cmd) cmd.ExecuteScalar())
        If obj Is DBNull.Value Then Return Nothing
        Return obj
    End Function

    ''' <summary>
    ''' Runs an INSERT and returns the identity it created.
    ''' </summary>
    Friend Shared Function ExecuteInsert(ByVal Manager As WC_DataManagerBase, ByVal SQL As String, ByVal Parameters As IEnumerable(Of SqlParameter), Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As Integer
        Dim obj As Object = ExecuteScalar(Manager, SQL & "; SELECT CAST(SCOPE_IDENTITY() AS int)", Parameters, TransactionConnection, TransactionObject)
        If obj Is Nothing Then Return 0
        Return Convert.ToInt32(obj)
    End Function

    Friend Shared Function GetDataTable(ByVal Manager As WC_DataManagerBase, ByVal SQL As String, ByVal Parameters As IEnumerable(Of SqlParameter), Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As DataTable
        Return Run(Manager, SQL, Parameters, TransactionConnection, TransactionObject,
                   Function(cmd)
                       Dim dt As New DataTable
                       Using rdr As SqlDataReader = cmd.ExecuteReader()
                           dt.Load(rdr)
                       End Using
                       Return dt
                   End Function)
    End Function

    ''' <summary>
    ''' One object a row, each column set on the writable property of the same name (any case);
    ''' NULLs and columns without a property are skipped. Objects of WC_DataStructureBase keep the
    ''' read values as their original values.
    ''' </summary>
    Friend Shared Function GetList(Of T As New)(ByVal Manager As WC_DataManagerBase, ByVal SQL As String, ByVal Parameters As IEnumerable(Of SqlParameter), Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As List(Of T)
        Dim dt As DataTable = GetDataTable(Manager, SQL, Parameters, TransactionConnection, TransactionObject)
        Dim lst As New List(Of T)
        For Each row As DataRow In dt.Rows
            Dim obj As New T
            MapRowToObject(row, obj)
            lst.Add(obj)
        Next
        Return lst
    End Function

    Friend Shared Sub MapRowToObject(ByVal Row As DataRow, ByVal Obj As Object)
        Dim tp As Type = Obj.GetType
        For Each col As DataColumn In Row.Table.Columns
            Dim value As Object = Row(col)
            If value Is DBNull.Value Then Continue For
            Dim prop As PropertyInfo = tp.GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            If prop Is Nothing OrElse Not prop.CanWrite OrElse prop.GetIndexParameters.Length > 0 Then Continue For
            Try
                prop.SetValue(Obj, ConvertTo(value, prop.PropertyType), Nothing)
            Catch ex As InvalidCastException
                ' A column whose type does not fit the property is left at the default.
            Catch ex As FormatException
            End Try
        Next
        If TypeOf Obj Is WelviNo.WC_DataStructureBase Then CType(Obj, WelviNo.WC_DataStructureBase).SetCurrentObjectValuesAsObjectOriginalPropertyValues()
    End Sub

    Friend Shared Function ConvertTo(ByVal Value As Object, ByVal TargetType As Type) As Object
        Dim tp As Type = If(Nullable.GetUnderlyingType(TargetType), TargetType)
        If tp.IsInstanceOfType(Value) Then Return Value
        If tp.IsEnum Then Return [Enum].ToObject(tp, Convert.ToInt32(Value))
        If tp Is GetType(Object) Then Return Value
        Return Convert.ChangeType(Value, tp, Globalization.CultureInfo.InvariantCulture)
    End Function

#End Region

#Region "Object statements"

    Private Shared Function GetPropertyValue(ByVal Obj As Object, ByVal PropertyName As String) As Object
        Dim prop As PropertyInfo = Obj.GetType.GetProperty(PropertyName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        If prop Is Nothing Then Throw New ArgumentException(Obj.GetType.Name & " has no property " & PropertyName)
        Dim value As Object = prop.GetValue(Obj, Nothing)
        ' Dates that were never set are stored as NULL.
        If TypeOf value Is Date AndAlso CDate(value) = Date.MinValue Then Return Nothing
        Return value
    End Function

    ''' <summary>
    ''' INSERT of the listed columns, each taken from the property of the same name; returns the
    ''' new identity.
    ''' </summary>
    Friend Shared Function InsertObject(ByVal Manager As WC_DataManagerBase, ByVal TableName As String, ByVal Obj As Object, ByVal Columns As String(), Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As Integer
        Dim prms As New List(Of SqlParameter)
        For Each strColumn As String In Columns
            prms.Add(P("@" & strColumn, GetPropertyValue(Obj, strColumn)))
        Next
        Dim strSQL As String = "INSERT INTO " & TableName & " (" & String.Join(", ", Columns) & ") VALUES (" & String.Join(", ", Columns.Select(Function(c) "@" & c)) & ")"
        Return ExecuteInsert(Manager, strSQL, prms, TransactionConnection, TransactionObject)
    End Function

    ''' <summary>
    ''' UPDATE of the listed columns of the row whose key column equals the key property.
    ''' </summary>
    Friend Shared Function UpdateObject(ByVal Manager As WC_DataManagerBase, ByVal TableName As String, ByVal KeyColumn As String, ByVal Obj As Object, ByVal Columns As String(), Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As Integer
        Dim prms As New List(Of SqlParameter)
        For Each strColumn As String In Columns
            prms.Add(P("@" & strColumn, GetPropertyValue(Obj, strColumn)))
        Next
        prms.Add(P("@Key_" & KeyColumn, GetPropertyValue(Obj, KeyColumn)))
        Dim strSQL As String = "UPDATE " & TableName & " SET " & String.Join(", ", Columns.Select(Function(c) c & " = @" & c)) & " WHERE " & KeyColumn & " = @Key_" & KeyColumn
        Return ExecuteNonQuery(Manager, strSQL, prms, TransactionConnection, TransactionObject)
    End Function

    Friend Shared Function DeleteByKey(ByVal Manager As WC_DataManagerBase, ByVal TableName As String, ByVal KeyColumn As String, ByVal KeyValue As Object, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As Integer
        Return ExecuteNonQuery(Manager, "DELETE FROM " & TableName & " WHERE " & KeyColumn & " = @Key", {P("@Key", KeyValue)}, TransactionConnection, TransactionObject)
    End Function

    ''' <summary>
    ''' Sets DateCreated and DateChanged (when the object has them) to now.
    ''' </summary>
    Friend Shared Sub StampCreated(ByVal Obj As Object)
        SetIfExists(Obj, "DateCreated", Date.Now)
        SetIfExists(Obj, "DateChanged", Date.Now)
    End Sub

    Friend Shared Sub StampChanged(ByVal Obj As Object)
        SetIfExists(Obj, "DateChanged", Date.Now)
    End Sub

    Private Shared Sub SetIfExists(ByVal Obj As Object, ByVal PropertyName As String, ByVal Value As Date)
        Dim prop As PropertyInfo = Obj.GetType.GetProperty(PropertyName, BindingFlags.Public Or BindingFlags.Instance)
        If prop IsNot Nothing AndAlso prop.CanWrite Then prop.SetValue(Obj, ConvertTo(Value, prop.PropertyType), Nothing)
    End Sub

#End Region

End Class
