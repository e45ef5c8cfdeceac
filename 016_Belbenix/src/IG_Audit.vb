' Holds the fields of one Audit row and writes them with parameterized SQL, either on its own
' connection or inside a caller's connection and transaction. String properties keep two forms:
' the setter stores the raw text for the SQL parameters and a quoted, apostrophe-doubled copy that
' the getter returns. InsertAudit reads the new identity into AuditID, which UpdateAudit and
' DeleteAudit then use as their key, so on a fresh instance insert or set AuditID before updating
' or deleting. The CreateAuditRecords methods and the Audit* checks pass straight through to
' WC_AuditManager. InitializeComponent takes the connection string from the application instance
' and sets the thread culture to en-US.
Imports System.Data.SqlClient
Imports BelreNo

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Public Class IG_Audit
    Inherits System.ComponentModel.Component

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Adding the component to a designer container lets that container dispose it. The
    ''' parameterless constructor runs first and builds the command and connection.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim AppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader

        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

#Region "Database Code"

    ''' <summary>
    ''' These are the quoted forms returned by the string getters. Until a setter runs, they hold a
    ''' pair of apostrophes, a quoted SQL literal with no text inside.
    ''' </summary>
    Dim mint_AuditID As Integer = 0
    Dim mstr_TableName As String = "''"
    Dim mint_KeyValue As Integer = 0
    Dim mstr_KeyName As String = "''"
    Dim mstr_AuditAction As String = "''"
    Dim mstr_AuditDate As String = "''"
    Dim mint_UserNum As Integer = 0
    Dim mstr_Notes As String = "''"
    Dim mint_ProfileHTID As Integer = 0
    ''' <summary>
    ''' These raw forms are what Insert, Update and Delete bind as parameter values. A setter given
    ''' Nothing stores String.Empty here, so AddWithValue always receives a string.
    ''' </summary>
    Dim mstr_TableNameValue As String = String.Empty
    Dim mstr_KeyNameValue As String = String.Empty
    Dim mstr_AuditActionValue As String = String.Empty
    Dim mstr_AuditDateValue As String = String.Empty
    Dim mstr_NotesValue As String = String.Empty

    Public Property AuditID() As Integer
        Get
            Return mint_AuditID
        End Get
        Set(ByVal Value As Integer)
            mint_AuditID = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting O'Neil stores O'Neil for the parameter and makes the getter return 'O''Neil', with
    ''' outer quotes and the inner apostrophe doubled. KeyName, AuditAction, AuditDate and Notes
    ''' follow the same pattern.
    ''' </summary>
    Public Property TableName() As String
        Get
            Return mstr_TableName
        End Get
        Set(ByVal Value As String)
            mstr_TableNameValue = If(Value, String.Empty)
            mstr_TableName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property KeyValue() As Integer
        Get
            Return mint_KeyValue
        End Get
        Set(ByVal Value As Integer)
            mint_KeyValue = Value
        End Set
    End Property

    Public Property KeyName() As String
        Get
            Return mstr_KeyName
        End Get
        Set(ByVal Value As String)
            mstr_KeyNameValue = If(Value, String.Empty)
            mstr_KeyName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property AuditAction() As String
        Get
            Return mstr_AuditAction
        End Get
        Set(ByVal Value As String)
            mstr_AuditActionValue = If(Value, String.Empty)
            mstr_AuditAction = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' The date is held and bound as text, not as a date value.
    ''' </summary>
    Public Property AuditDate() As String
        Get
            Return mstr_AuditDate
        End Get
        Set(ByVal Value As String)
            mstr_AuditDateValue = If(Value, String.Empty)
            mstr_AuditDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property UserNum() As Integer
        Get
            Return mint_UserNum
        End Get
        Set(ByVal Value As Integer)
            mint_UserNum = Value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal Value As String)
            mstr_NotesValue = If(Value, String.Empty)
            mstr_Notes = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ProfileHTID() As Integer
        Get
            Return mint_ProfileHTID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileHTID = Value
        End Set
    End Property

    ''' <summary>
    ''' Inserts the current field values as a new Audit row and stores its identity in AuditID. With
    ''' IsInTransaction False, it opens and later closes SqlConnection1. With True, it runs on the
    ''' given connection and transaction and leaves both open for the caller to commit or roll back.
    ''' It returns a fixed confirmation string, and exceptions are rethrown to the caller.
    ''' </summary>
    Public Function InsertAudit(ByVal IsInTransaction As Boolean, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As String
        Try
            ' Every method here reuses the same command object, so parameters from the previous
            ' call must be removed before new ones are added.
            SqlCommand1.Parameters.Clear()
            SqlCommand1.CommandText = "Insert Into Audit(TableName, KeyValue, KeyName, AuditAction, AuditDate, " & _
                "UserNum, Notes, ProfileHTID)" & _
                "VALUES(@TableName, @KeyValue, @KeyName, " & _
                "@AuditAction, @AuditDate, @UserNum, " & _
                "@Notes, @ProfileHTID)"
            SqlCommand1.Parameters.AddWithValue("@TableName", mstr_TableNameValue)
            SqlCommand1.Parameters.AddWithValue("@KeyValue", mint_KeyValue)
            SqlCommand1.Parameters.AddWithValue("@KeyName", mstr_KeyNameValue)
            SqlCommand1.Parameters.AddWithValue("@AuditAction", mstr_AuditActionValue)
            SqlCommand1.Parameters.AddWithValue("@AuditDate", mstr_AuditDateValue)
            SqlCommand1.Parameters.AddWithValue("@UserNum", mint_UserNum)
            SqlCommand1.Parameters.AddWithValue("@Notes", mstr_NotesValue)
            SqlCommand1.Parameters.AddWithValue("@ProfileHTID", mint_ProfileHTID)
            ' In transaction mode the command is pointed at the caller's connection and
            ' transaction. The insert and the identity read below then both join that transaction.
            If IsInTransaction = False Then
                SqlConnection1.Open()
            Else
                SqlCommand1.Connection = TransactionConnection
                SqlCommand1.Transaction = TransactionObject
            End If
            SqlCommand1.ExecuteNonQuery()
            ' @@IDENTITY reports the last identity value created in the current session. It must
            ' therefore run on the same command and still-open connection as the insert. The query
            ' ignores the parameters still attached to the command.
            SqlCommand1.CommandText = "Select @@IDENTITY"
            mint_AuditID = CType(SqlCommand1.ExecuteScalar, Integer)
            Return ("Audit Saved")

        Catch Ex As Exception
            Throw Ex
        Finally
            ' Only a connection this method opened is closed here. A caller's transaction
            ' connection stays open.
            If IsInTransaction = False Then
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End If

        End Try
    End Function

    ''' <summary>
    ''' Overwrites the Audit row whose AuditID equals the current AuditID field with the other
    ''' fields. ProfileHTID is not in the SET list, so its stored value stays. If no row has that
    ''' ID, nothing changes and no error is raised.
    ''' </summary>
    Public Function UpdateAudit(ByVal IsInTransaction As Boolean, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As String
        Try
            SqlCommand1.Parameters.Clear()
            SqlCommand1.CommandText = "Update Audit Set TableName = @TableName , KeyValue = @KeyValue" & _
                " , KeyName = @KeyName , AuditAction = @AuditAction , AuditDate = @AuditDate , " & _
                "UserNum = @UserNum , Notes = @Notes" & _
                " Where AuditID = @AuditID"
            SqlCommand1.Parameters.AddWithValue("@TableName", mstr_TableNameValue)
            SqlCommand1.Parameters.AddWithValue("@KeyValue", mint_KeyValue)
            SqlCommand1.Parameters.AddWithValue("@KeyName", mstr_KeyNameValue)
            SqlCommand1.Parameters.AddWithValue("@AuditAction", mstr_AuditActionValue)
            SqlCommand1.Parameters.AddWithValue("@AuditDate", mstr_AuditDateValue)
            SqlCommand1.Parameters.AddWithValue("@UserNum", mint_UserNum)
            SqlCommand1.Parameters.AddWithValue("@Notes", mstr_NotesValue)
            SqlCommand1.Parameters.AddWithValue("@AuditID", mint_AuditID)

            If IsInTransaction = False Then
                SqlConnection1.Open()
            Else
                SqlCommand1.Connection = TransactionConnection
                SqlCommand1.Transaction = TransactionObject
            End If
            SqlCommand1.ExecuteNonQuery()
            Return ("Audit Saved")

        Catch Ex As Exception
            Throw Ex
        Finally
            If IsInTransaction = False Then
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End If

        End Try
    End Function

    ''' <summary>
    ''' Removes the Audit row keyed by AuditID. The ID is an Integer, so its text is only digits and
    ''' an optional minus sign; with AuditID 42 the statement reads Delete From Audit Where AuditID
    ''' = 42. Clearing the parameters keeps values from an earlier insert or update off this
    ''' command.
    ''' </summary>
    Public Function DeleteAudit(ByVal IsInTransaction As Boolean, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As String
        Try
            SqlCommand1.Parameters.Clear()
            SqlCommand1.CommandText = "Delete From Audit Where AuditID = " & mint_AuditID.ToString
            If IsInTransaction = False Then
                SqlConnection1.Open()
            Else
                SqlCommand1.Connection = TransactionConnection
                SqlCommand1.Transaction = TransactionObject
            End If
            SqlCommand1.ExecuteNonQuery()
            Return ("Audit Deleted")

        Catch Ex As Exception
            Throw Ex
        Finally
            If IsInTransaction = False Then
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Hands the key name and value, table name, user number and notes to a new WC_AuditManager's
    ''' CreateAuditRecordsForInsert_ASYNC. This method sets none of the fields above and does not
    ''' touch SqlCommand1.
    ''' </summary>
    Public Function CreateAuditRecordsForInsert(ByVal KeyName As String, _
                                      ByVal KeyValue As Integer, _
                                      ByVal TableName As String, _
                                      ByVal UserNum As Integer, _
                                      ByVal Notes As String, _
                                      ByVal IsInTransaction As Boolean, _
                                      Optional ByVal TransactionConnection As SqlConnection = Nothing, _
                                      Optional ByVal TransactionObject As SqlTransaction = Nothing _
                                      ) As String

        Dim WAM As New WC_AuditManager
        WAM.CreateAuditRecordsForInsert_ASYNC(KeyName, KeyValue, TableName, UserNum, Notes)


    End Function

    ''' <summary>
    ''' Makes the same hand-off as the insert case, this time to CreateAuditRecordsForDelete_ASYNC.
    ''' </summary>
    Public Function CreateAuditRecordsForDelete(ByVal KeyName As String, _
                                        ByVal KeyValue As Integer, _
                                        ByVal TableName As String, _
                                        ByVal UserNum As Integer, _
                                        ByVal Notes As String, _
                                        ByVal IsInTransaction As Boolean, _
                                        Optional ByVal TransactionConnection As SqlConnection = Nothing, _
                                        Optional ByVal TransactionObject As SqlTransaction = Nothing _
                                        ) As String

        Dim WAM As New WC_AuditManager
        WAM.CreateAuditRecordsForDelete_ASYNC(KeyName, KeyValue, TableName, UserNum, Notes)


    End Function

    ''' <summary>
    ''' Passes the table of changed values, along with the key name, table name, user and notes, to
    ''' CreateAuditRecordsForUpdate_ASYNC. No separate key value is passed in this case.
    ''' </summary>
    Public Function CreateAuditRecordsForUpdate(ByVal DataTableOfUpdateChanges As DataTable, _
                                        ByVal KeyName As String, _
                                        ByVal TableName As String, _
                                        ByVal UserNum As Integer, _
                                        ByVal Notes As String, _
                                        ByVal IsInTransaction As Boolean, _
                                        Optional ByVal TransactionConnection As SqlConnection = Nothing, _
                                        Optional ByVal TransactionObject As SqlTransaction = Nothing _
                                        ) As String
        Dim WAM As New WC_AuditManager
        WAM.CreateAuditRecordsForUpdate_ASYNC(DataTableOfUpdateChanges, KeyName, TableName, UserNum, Notes)
    End Function

    ''' <summary>
    ''' Each Audit* function returns whatever the matching shared WC_AuditManager function returns.
    ''' </summary>
    Public Function AuditProfile() As Boolean
        Return WC_AuditManager.AuditProfile()
    End Function

    Public Function AuditBilling() As Boolean
        Return WC_AuditManager.AuditBilling()
    End Function

    ''' <summary>
    ''' Unlike the other checks, AuditInvoice takes two arguments, and both are passed here as
    ''' Nothing.
    ''' </summary>
    Public Function AuditInvoice() As Boolean
        Return WC_AuditManager.AuditInvoice(Nothing, Nothing)
    End Function

    Public Function AuditPayment() As Boolean
        Return WC_AuditManager.AuditPayment()
    End Function

    Public Function AuditAdjustment() As Boolean
        Return WC_AuditManager.AuditAdjustment()
    End Function

    Public Function AuditSalesOpportunity() As Boolean
        Return WC_AuditManager.AuditSalesOpportunity()
    End Function

    Public Function AuditTask() As Boolean
        Return WC_AuditManager.AuditTask()
    End Function

    Public Function AuditAffiliation() As Boolean
        Return WC_AuditManager.AuditAffiliation()
    End Function


#End Region

End Class
