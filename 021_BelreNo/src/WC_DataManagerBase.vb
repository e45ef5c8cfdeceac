''' <summary>
''' Holds the connection and transaction settings that data managers share, and builds WC_Data
''' access objects from them. Setting ConnectionString parses its semicolon-separated pairs into
''' server, database, user and password fields. InitializeDataAccessLayer creates a new WC_Data from
''' the stored string and attaches the stored transaction when one is set. Callers that use the
''' transaction constructor therefore get data objects tied to their transaction. The overload that
''' takes a string replaces the stored one before building.
''' </summary>
Public Class WC_DataManagerBase


    Public Enum DataListObjectMappingFieldListScope
        Full
        Moderate
        Minimal
        Custom
    End Enum


    Private mstr_ConnectionString As String = ""
    Public Property ConnectionString() As String
        Get
            Return mstr_ConnectionString
        End Get
        Set(ByVal value As String)
            Me.mstr_ConnectionString = value
            Dim tmpString As String
            ' Keys are matched case-insensitively by containment, so "Data Source=srv1;Initial
            ' Catalog=db1" sets ServerName to "srv1" and DatabaseName to "db1". Fields whose keys
            ' are absent keep their earlier values.
            For Each substring As String In Me.mstr_ConnectionString.Split(";"c)
                Dim position As Integer = substring.IndexOf("=")
                ' A segment without "=" gives position -1, so Substring(0) keeps the whole
                ' segment. Values are not trimmed.
                tmpString = substring.Substring(position + 1)
                If substring.ToUpper.IndexOf("DATA SOURCE") >= 0 Then Me.mstr_ServerName = tmpString
                If substring.ToUpper.IndexOf("INITIAL CATALOG") >= 0 Then Me.mstr_DatabaseName = tmpString
                If substring.ToUpper.IndexOf("USER ID") >= 0 Then Me.mstr_Username = tmpString
                If substring.ToUpper.IndexOf("PASSWORD") >= 0 Then Me.mstr_Password = tmpString
            Next
        End Set
    End Property
    Public ReadOnly Property GetInferredConnectionString() As String
        Get
            ' Builds a fresh data access object on each read and reports the connection string its
            ' Connection holds, rather than the stored text.
            Return Me.InitializeDataAccessLayer.Connection.ConnectionString
        End Get
    End Property
    Private mint_CacheMinutes As Integer = 0
    Public Property CacheMinutes() As Integer
        Get
            Return mint_CacheMinutes
        End Get
        Set(ByVal value As Integer)
            mint_CacheMinutes = value
        End Set
    End Property
    Private mstr_DatabaseName As String = ""
    Public ReadOnly Property DatabaseName() As String
        Get
            Return Me.mstr_DatabaseName
        End Get
    End Property
    Private mstr_ServerName As String = ""
    Public ReadOnly Property ServerName() As String
        Get
            Return Me.mstr_ServerName
        End Get
    End Property
    Private mstr_Username As String = ""
    Public ReadOnly Property Username() As String
        Get
            Return Me.mstr_Username
        End Get
    End Property
    Private mstr_Password As String = ""
    Private mbol_IsOfflineProcess As Boolean = False
    Public Property IsOfflineProcess As Boolean
        Get
            Return mbol_IsOfflineProcess
        End Get
        Set(value As Boolean)
            mbol_IsOfflineProcess = value
        End Set
    End Property

    Private mobj_DataListMappingFieldListScope As DataListObjectMappingFieldListScope = DataListObjectMappingFieldListScope.Moderate
    Public Property DataListMappingFieldListScope() As DataListObjectMappingFieldListScope
        Get
            Return mobj_DataListMappingFieldListScope
        End Get
        Set(ByVal value As DataListObjectMappingFieldListScope)
            mobj_DataListMappingFieldListScope = value
        End Set
    End Property

    Private mobj_TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing
    Public Property TransactionConnection() As System.Data.SqlClient.SqlConnection
        Get
            Return mobj_TransactionConnection
        End Get
        Set(ByVal value As System.Data.SqlClient.SqlConnection)
            mobj_TransactionConnection = value
        End Set
    End Property
    Private mobj_TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing
    Public Property TransactionObject() As System.Data.SqlClient.SqlTransaction
        Get
            Return mobj_TransactionObject
        End Get
        Set(ByVal value As System.Data.SqlClient.SqlTransaction)
            mobj_TransactionObject = value
        End Set
    End Property
    Public ReadOnly Property TransactionInUse() As Boolean
        Get
            ' Both operands are evaluated because And does not short-circuit. The result is True
            ' only when both the connection and the transaction are set.
            If Me.TransactionConnection IsNot Nothing And Me.TransactionObject IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public Sub New()

    End Sub

    Public Sub New(ByVal ConnectionString As String)
        Me.ConnectionString = ConnectionString
    End Sub

    ''' <summary>
    ''' ConnectionString stays empty here, so InitializeDataAccessLayer passes "" to WC_Data and
    ''' attaches only this transaction.
    ''' </summary>
    Public Sub New(ByVal TransactionConnection As System.Data.SqlClient.SqlConnection, ByVal TransactionObject As System.Data.SqlClient.SqlTransaction)
        Me.TransactionConnection = TransactionConnection
        Me.TransactionObject = TransactionObject
    End Sub

    Public Function InitializeDataAccessLayer() As WC_Data
        'Create data access object
        Dim mobj_Data As WC_Data
        ' A whitespace-only connection string counts as empty, so WC_Data receives "" instead of
        ' the spaces.
        If Me.ConnectionString.Trim <> "" Then
            mobj_Data = New WC_Data(Me.mstr_ConnectionString)
        Else
            mobj_Data = New WC_Data("")
        End If

        'Add the transaction, if any
        If Me.TransactionObject IsNot Nothing Then
            ' Only the transaction object is handed over. TransactionConnection itself is not
            ' passed to WC_Data.
            mobj_Data.Transaction = Me.TransactionObject
        End If

        'Return
        Return mobj_Data
    End Function

    Public Function InitializeDataAccessLayer(ByVal ConnectionString As String) As WC_Data
        ' Assigning through the property, not the field, re-parses the server, database, user and
        ' password before the data object is built.
        Me.ConnectionString = ConnectionString
        Return InitializeDataAccessLayer()
    End Function


End Class
