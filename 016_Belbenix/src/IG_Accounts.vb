' Manages rows of the Accounts table. A designer-style component owns a SqlConnection and a
' SqlCommand that the insert and delete methods use, while the read methods each create their own
' IG_Data object. String properties hold quoted SQL text, so InsertCode can join them straight
' into its batch. CodeOLD names the existing row to replace and Code the row to write, so an edit
' is a delete followed by an insert in one batch. The checkbook account list is cached on the
' instance after its first use, so the same object does not see later changes to Accounts.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Configuration
Public Class IG_Accounts
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Registers the component with a designer container after normal construction; passing Nothing
    ''' makes Container.Add throw a NullReferenceException.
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
        ' Both constructors end up here, so every instance takes the application-wide connection
        ' string from WC_ApplicationManager.
        SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Used by both InsertCode and DeleteCode. SqlCommand1 is bound to SqlConnection1 until
    ''' InsertCode is given a transaction; after that it keeps the transaction's connection for
    ''' later calls on this instance.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim config As New AppSettingsReader()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
    End Sub

    ''' <summary>
    ''' The default '' marks an unset code, and InsertCode checks for exactly this text to refuse an
    ''' insert.
    ''' </summary>
    Private m_Code As String = "''"
    Private m_Descr As String = "''"
    ''' <summary>
    ''' CodeOLD selects the existing row that InsertCode deletes before it inserts; if it is left at
    ''' its default, the delete matches rows whose AccountNum is an empty string.
    ''' </summary>
    Private m_CodeOLD As String = "''"
    Private mint_AccountingPackageID As Integer = 0
    Private mint_CheckbookID As Integer = 0
    Private m_ExternalAccountId As String = "''"
    Private mint_ID As Integer = 0
    ''' <summary>
    ''' Filled lazily by IsAccountNumberAssociatedWithACheckbookRecord and never cleared, so it
    ''' lasts as long as this object does.
    ''' </summary>
    Private mobj_AccountsAssociatedWithCheckbooksDataTable As DataTable

    Public Property Code() As String
        Get
            Return (m_Code)
        End Get
        Set(ByVal Value As String)
            ' Stored quoted, e.g. 4000 becomes '4000', so the getter returns the quoted text.
            m_Code = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Descr() As String
        Get
            Return (m_Descr)
        End Get
        Set(ByVal Value As String)
            m_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property CodeOLD() As String
        Get
            Return (m_CodeOLD)
        End Get
        Set(ByVal Value As String)
            m_CodeOLD = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property AccountingPackageID() As Integer
        Get
            Return mint_AccountingPackageID
        End Get
        Set(ByVal Value As Integer)
            mint_AccountingPackageID = Value
        End Set
    End Property
    Public Property CheckbookID() As Integer
        Get
            Return (mint_CheckbookID)
        End Get
        Set(ByVal Value As Integer)
            mint_CheckbookID = Value
        End Set
    End Property
    Public Property ExternalAccountId() As String
        Get
            Return (m_ExternalAccountId)
        End Get
        Set(ByVal Value As String)
            m_ExternalAccountId = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ID() As Integer
        Get
            Return (mint_ID)
        End Get
        Set(ByVal Value As Integer)
            mint_ID = Value
        End Set
    End Property

    Public Function InsertCode(Optional ByVal TransactionObject As SqlTransaction = Nothing, Optional ByVal TransactionConnection As SqlConnection = Nothing) As String

        Try

            ' Setting Code to an empty string also stores '' and is refused here.
            If (m_Code = "''") Then
                Throw New Exception("Please have a valid code to insert")
            End If

            Dim DeleteQuery As String
            Dim InsertQuery As String
            Dim strSqlStatement As String

            ' The delete is keyed on AccountNum, not ID, so every row with the old number is
            ' removed before the new row is inserted.
            DeleteQuery = " Delete From Accounts Where AccountNum = " & Me.m_CodeOLD.ToString()

            InsertQuery = " Insert Into Accounts(AccountNum, Descr, AccountingPackageID, CheckBookID, ExternalAccountId)" & _
                                "Values(" & m_Code & ", " &
                                m_Descr & ", " &
                                mint_AccountingPackageID.ToString() & ", " &
                                mint_CheckbookID.ToString() & "," & _
                                m_ExternalAccountId & ")"

            ' Both statements run as one batch in a single ExecuteNonQuery. For example, CodeOLD
            ' '4000' and Code '4010' replace account 4000 with 4010, and a Code equal to CodeOLD
            ' rewrites that account's row.
            strSqlStatement = DeleteQuery & InsertQuery

            SqlCommand1.CommandText = strSqlStatement

            'If Transasction object passed then execute the SQL under this transaction context
            If (TransactionObject Is Nothing) Then
                ' Without a transaction the component opens its own connection. With one, the
                ' caller's connection must already be open, and the caller is responsible for
                ' commit or rollback.
                SqlConnection1.Open()
            Else
                SqlCommand1.Transaction = TransactionObject
                SqlCommand1.Connection = TransactionConnection
            End If

            SqlCommand1.ExecuteNonQuery()

            If (TransactionObject Is Nothing) Then
                SqlConnection1.Close()
            End If

            Return "Account Saved"

        Catch Ex As Exception
            Throw Ex
        Finally
            ' The Finally block runs on every path and closes SqlConnection1. Under a transaction
            ' the command uses the caller's connection instead, so that connection stays open.
            SqlConnection1.Close()
        End Try

    End Function

    Public Function DeleteCode() As String

        Try

            ' Unlike InsertCode, this method reports problems as returned text rather than
            ' exceptions: a zero ID or any failure comes back as a message, so callers must
            ' compare the result with "Account Deleted".
            If Me.mint_ID = 0 Then
                Return ("Please have a valid code to delete")
            End If

            Dim DeleteQuery As String
            ' Deletes by the row key ID, whereas InsertCode deletes by AccountNum.
            DeleteQuery = " Delete From Accounts Where ID = " & Me.mint_ID
            SqlCommand1.CommandText = DeleteQuery

            ' Closes an already open connection first, because calling Open on an open
            ' SqlConnection throws.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

            SqlConnection1.Open()

            SqlCommand1.ExecuteNonQuery()

            Return "Account Deleted"
        Catch Ex As Exception
            Return (Ex.Message())
        Finally
            SqlConnection1.Close()
        End Try
    End Function
    ''' <summary>
    ''' Get a list of all the pervious accounts, should get accounts for each AccountingPackageID if you are using the Accounting Package feature
    ''' </summary>
    ''' <param name="IncludeBlankRow">True to include a blank row, default is false</param>
    ''' <param name="IncludeIDColumn">True includes the ID field as the datakey in the Accounts table, default is true. when false only two columns AccountNum and Descr are in the dataset</param>
    ''' <param name="AccountingPackageID">Optional, default is zero. If value passed back only those Accounts linked to the AccountingPackageID are returned</param>
    ''' <param name="IncludeAccountNumWithDescrText">True includes the AccountNum with the Descr and ID</param>
    Public Function GetAccounts(Optional ByVal IncludeBlankRow As Boolean = False, Optional ByVal IncludeIDColumn As Boolean = True, Optional AccountingPackageID As Integer = 0, Optional ByVal IncludeAccountNumWithDescrText As Boolean = False) As DataTable
        Dim ds As New DataTable("Accounts")
        Try
            Dim DataKeyColumn As New DataColumn("ID", GetType(Integer))
            Dim AccountNumColumn As New DataColumn("AccountNum", GetType(String))
            Dim DescrColumn As New DataColumn("Descr", GetType(String))

            Dim DataObject As New IG_Data("")

            ' When IncludeIDColumn is False, the ID column is left out of both the table and every
            ' query below, so the result has only AccountNum and Descr.
            If IncludeIDColumn = True Then
                ds.Columns.Add(DataKeyColumn)
            End If

            ds.Columns.Add(AccountNumColumn)
            ds.Columns.Add(DescrColumn)

            'NOTE: Every code table needs a blank temp row
            If IncludeBlankRow = True Then
                ' The blank row is added before Fill, so it stays first no matter what the Order
                ' By returns.
                Dim dr As DataRow = ds.NewRow()
                If IncludeIDColumn Then
                    dr("ID") = 0
                End If
                dr("AccountNum") = ""
                dr("Descr") = ""
                ds.Rows.Add(dr)
            End If

            Dim SQLStr As String = "Select AccountNum, Descr From Accounts "
            If IncludeIDColumn Then
                If IncludeAccountNumWithDescrText = True Then
                    ' The combined text joins number and description, e.g. AccountNum 4000 with
                    ' Descr Sales gives Descr "4000 - Sales"; the cast to nvarchar lets AccountNum
                    ' be joined whatever its column type.
                    SQLStr = "Select ID, AccountNum, Cast(AccountNum as nvarchar(50)) + ' - ' + Descr as Descr From Accounts "
                Else
                    SQLStr = "Select ID, AccountNum, Descr From Accounts "
                End If
            Else
                If IncludeAccountNumWithDescrText = True Then
                    SQLStr = "Select AccountNum,  Cast(AccountNum as nvarchar(50)) + ' - ' + Descr as Descr From Accounts "
                End If
            End If

            ' The package filter is always applied, so the default AccountingPackageID of 0
            ' returns only accounts stored with package 0, not all accounts.
            DataObject.GetDataAdapter(SQLStr & " Where AccountingPackageID = " & AccountingPackageID.ToString() & " Order By AccountNum ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(ds)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return (ds)
    End Function

    Public Function GetAccountNumbersAssociatedWithCheckbooks() As DataTable
        Dim returnTable As New DataTable("Accounts")

        Dim NumColumn As New DataColumn("Account", GetType(String))
        Dim DescrColumn As New DataColumn("Descr", GetType(String))

        returnTable.Columns.Add(NumColumn)
        returnTable.Columns.Add(DescrColumn)

        Try
            Dim Data As New IG_Data("")
            ' The query also selects CheckbookID, which has no column in returnTable; with a
            ' DataAdapter's default missing-schema handling, Fill adds that column, so the table
            ' ends up with three columns.
            Data.GetDataAdapter("Select AccountNum as Account, Descr, CheckbookID From Accounts Where CheckBookID > 0 Order By AccountNum", Nothing, Nothing, CommandType.Text, Nothing).Fill(returnTable)
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return returnTable
    End Function

    Public Function IsAccountNumberAssociatedWithACheckbookRecord(ByVal AccountNumber As String) As Boolean
        Dim ReturnBoolean As Boolean = False
        Try
            ' The first call loads the list and later calls reuse it without querying again.
            If mobj_AccountsAssociatedWithCheckbooksDataTable Is Nothing Then
                mobj_AccountsAssociatedWithCheckbooksDataTable = Me.GetAccountNumbersAssociatedWithCheckbooks()
            End If

            Dim Accounts As DataRow

            For Each Accounts In mobj_AccountsAssociatedWithCheckbooksDataTable.Rows
                ' Matching ignores surrounding spaces and case, e.g. " 1000a" matches "1000A"; a
                ' Nothing AccountNumber throws a NullReferenceException here.
                If Accounts("Account").ToString.Trim.ToUpper = AccountNumber.Trim.ToUpper Then
                    ReturnBoolean = True
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return ReturnBoolean
    End Function

    Public Function GetCheckBookID(ByVal AccountNumber As String) As Integer
        GetCheckBookID = 0
        Try
            Dim Data As New IG_Data("")
            ' Quotes in the account number are doubled inside the literal, and the scalar result
            ' is converted with CInt, so it must be numeric.
            GetCheckBookID = CInt(Data.ExecuteScalarCommand("Select CheckbookID From Accounts Where AccountNum = '" & AccountNumber.Replace("'", "''") & "' Order By AccountNum", IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Function 'GetCheckBookID

    Public Function GetAccountDescription(ByVal AccountNumber As String) As String
        Try
            Dim Data As New IG_Data("")
            ' Top 1 limits the lookup to one description even if the account number is stored more
            ' than once.
            Dim SQLStr As String = "Select Top 1 Descr From Accounts Where AccountNum = '" & AccountNumber.Replace("'", "''") & "'"
            GetAccountDescription = Data.ExecuteScalarCommand(SQLStr, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Function 'GetAccountDescription

End Class
