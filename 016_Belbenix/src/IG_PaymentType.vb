' Maintains rows of the PaymentTypes table and builds lookup tables of payment types. String
' properties are stored as quoted SQL literals and integer properties as plain numbers, and
' InsertCode, UpdateCode and DeleteCode splice them into SQL run through IG_Data. InsertCode keeps
' the value returned by the insert as PaymentTypeID, which UpdateCode and DeleteCode require as
' their key. An instance must therefore be inserted, or have PaymentTypeID set, before it can be
' changed or removed. The two Get methods build a fresh DataTable on each call and rethrow
' failures, while the save methods return messages instead.
Imports BelreNo

Public Class IG_PaymentType
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' String fields hold SQL literals ready to concatenate; integer fields default to 0, which
    ''' UpdateCode and DeleteCode treat as no row id.
    ''' </summary>
    Private m_Code As String = "''"
    Private m_Descr As String = "''"
    Private m_GLAccount As String = "''"
    Private mstr_NormalBalance As String = "''"
    Private mint_PaymentTypeID As Integer = 0
    ''' <summary>
    ''' Both dates start as the construction time, quoted as literals and formatted with whatever
    ''' thread culture is current at that point; field initializers run right after MyBase.New, so
    ''' they run before InitializeComponent sets en-US on the thread.
    ''' </summary>
    Private mstr_DateCreated As String = "'" & Date.Now.ToString & "'"
    Private mstr_DateChanged As String = "'" & Date.Now.ToString & "'"
    Private mstr_DebitAccount As String = "''"
    Private mstr_CreditAccount As String = "''"
    Private mint_CashBasis As Integer = 0
    Private mint_CreditCardType As Integer = 0
    Private mint_CheckType As Integer = 0
    Private mint_CashType As Integer = 0
    Private mint_ACHType As Integer = 0
    Private mint_AccountingPackageID As Integer = 0
    Private mint_CCGatewayID As Integer = 0
#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim configurationAppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

#End Region

    ' - - PROPERTIES
    Public Property CCGatewayID() As Integer
        Get
            Return mint_CCGatewayID
        End Get
        Set(ByVal Value As Integer)
            mint_CCGatewayID = Value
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
    Public Property Code() As String
        Get
            Return m_Code
        End Get
        Set(ByVal Value As String)
            ' Same quoting as every string setter here: O'Neil is stored as 'O''Neil', and the
            ' getter returns that literal.
            m_Code = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Descr() As String
        Get
            Return m_Descr
        End Get
        Set(ByVal Value As String)
            m_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property GLAccount() As String
        Get
            Return m_GLAccount
        End Get
        Set(ByVal Value As String)
            m_GLAccount = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property NormalBalance() As String
        Get
            Return mstr_NormalBalance
        End Get
        Set(ByVal Value As String)
            mstr_NormalBalance = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property PaymentTypeID() As Integer
        Get
            Return mint_PaymentTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_PaymentTypeID = Value
        End Set
    End Property
    ''' <summary>
    ''' The assigned text is used as given, so its format must be one the database accepts;
    ''' InsertCode writes both dates, while UpdateCode writes only DateChanged.
    ''' </summary>
    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property DebitAccount() As String
        Get
            Return mstr_DebitAccount
        End Get
        Set(ByVal Value As String)
            mstr_DebitAccount = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property CreditAccount() As String
        Get
            Return mstr_CreditAccount
        End Get
        Set(ByVal Value As String)
            mstr_CreditAccount = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property CashBasis() As Integer
        Get
            Return mint_CashBasis
        End Get
        Set(ByVal Value As Integer)
            mint_CashBasis = Value
        End Set
    End Property
    Public Property CreditCardType() As Integer
        Get
            Return mint_CreditCardType
        End Get
        Set(ByVal Value As Integer)
            mint_CreditCardType = Value
        End Set
    End Property
    Public Property CheckType() As Integer
        Get
            Return mint_CheckType
        End Get
        Set(ByVal Value As Integer)
            mint_CheckType = Value
        End Set
    End Property
    Public Property CashType() As Integer
        Get
            Return mint_CashType
        End Get
        Set(ByVal Value As Integer)
            mint_CashType = Value
        End Set
    End Property
    Public Property ACHType() As Integer
        Get
            Return mint_ACHType
        End Get
        Set(ByVal Value As Integer)
            mint_ACHType = Value
        End Set
    End Property

    ' - - - - Functions
    Public Function InsertCode() As String
        Try

            ' Setting Code to an empty string stores the same two-quote literal as the default, so
            ' this check rejects both an unset code and a blank one.
            If m_Code = "''" Then Return "Please have a valid code to insert"

            Dim objData As New IG_Data("")
            ' The column list and the Values list must stay in the same order; integers go in
            ' unquoted through ToString, while strings are already quoted by their setters.
            Dim strSql As String = " Insert Into PaymentTypes(PaymentType, Descr, GLAccountNum, NormalBalance, DateCreated, DateChanged, DebitAccount, CreditAccount, CashBasis, CreditCardType, AccountingPackageID, CCGatewayID, CheckType, CashType, ACHType)" & _
                                    "Values(" & _
                                    m_Code & ", " & _
                                    m_Descr & ", " & _
                                    m_GLAccount & ", " & _
                                    mstr_NormalBalance & ", " & _
                                    mstr_DateCreated & ", " & _
                                    mstr_DateChanged & ", " & _
                                    mstr_DebitAccount & ", " & _
                                    mstr_CreditAccount & ", " & _
                                    mint_CashBasis.ToString & ", " & _
                                    mint_CreditCardType.ToString & ", " & _
                                    mint_AccountingPackageID.ToString & ", " & _
                                    mint_CCGatewayID.ToString & ", " & _
                                    mint_CheckType.ToString & ", " & _
                                    mint_CashType.ToString & ", " & _
                                    mint_ACHType.ToString & ")"
            ' Whatever ExecuteInsertCommand returns becomes PaymentTypeID, the key that later
            ' UpdateCode and DeleteCode calls on this instance filter by.
            mint_PaymentTypeID = objData.ExecuteInsertCommand(strSql, Nothing, Nothing)

            Return "Payment Type Saved"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    Public Function UpdateCode() As String
        Try

            ' Only 0 is rejected, so the update still runs for any other id, including one that
            ' matches no row.
            If mint_PaymentTypeID = 0 Then Return "Please have a valid Payment Type ID to update"
            Dim objData As New IG_Data("")
            ' DateCreated is left out of the SET list, so an update keeps the stored creation date
            ' while every other column is overwritten from the properties.
            Dim strSql As String = " Update PaymentTypes set " &
                "PaymentType = " & m_Code & " , " &
                "Descr = " & m_Descr & " , " &
                "GLAccountNum = " & m_GLAccount & " , " &
                "NormalBalance = " & mstr_NormalBalance & ", " &
                "DateChanged = " & mstr_DateChanged & ", " &
                "DebitAccount = " & mstr_DebitAccount & ", " &
                "CreditAccount = " & mstr_CreditAccount & ", " &
                "CashBasis = " & mint_CashBasis.ToString & ", " &
                "CreditCardType = " & mint_CreditCardType.ToString & ", " &
                "AccountingPackageID = " & mint_AccountingPackageID.ToString & ", " &
                "CCGatewayID = " & mint_CCGatewayID.ToString & ", " &
                "CheckType = " & mint_CheckType.ToString & ", " &
                "CashType = " & mint_CashType.ToString & ", " &
                "ACHType = " & mint_ACHType.ToString &
                " Where PaymentTypeID = " & mint_PaymentTypeID.ToString
            ' The count of affected rows is not checked, so an id with no matching row still
            ' returns the saved message.
            objData.ExecuteUpdateCommand(strSql, Nothing, Nothing)
            objData.Dispose()

            Return "Payment Type Saved"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    Public Function DeleteCode() As String
        Try
            If mint_PaymentTypeID = 0 Then Return "Please have a valid Payment Type ID to update"
            'Delete all related data
            Dim objPaymentTypesMgr As New WC_PaymentTypesManager
            ' Related rows are removed before the PaymentTypes row; if that step throws, the catch
            ' returns its message and the payment type row stays.
            objPaymentTypesMgr.DeleteObjectsRelatedToPaymentTypeID(mint_PaymentTypeID)
            'end delete

            Dim objData As New IG_Data("")
            Dim strSql As String = " Delete From PaymentTypes Where PaymentTypeID = " & mint_PaymentTypeID.ToString

            objData.ExecuteDeleteCommand(strSql, Nothing, Nothing)
            objData.Dispose()

            Return "Payment Type Deleted"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Builds a name and id list for binding; an AccountingPackageID of 0 or less means no package
    ''' filter, and a CreditCardType of Nothing means no card filter.
    ''' </summary>
    Public Function GetPaymentTypes(ByVal IncludeBlankRow As Boolean, Optional ByVal AccountingPackageID As Integer = 0, Optional ByVal CreditCardType As Boolean? = Nothing) As DataTable
        Dim dtTypes As New DataTable
        Try
            'COLUMNS
            Dim colPaymentType As New DataColumn("PaymentType", GetType(System.String))
            Dim colPaymentTypeID As New DataColumn("PaymentTypeID", GetType(System.Int32))
            dtTypes.Columns.Add(colPaymentType)
            dtTypes.Columns.Add(colPaymentTypeID)

            'blank row
            If IncludeBlankRow Then
                ' The None row with id 0 is added before Fill appends the query rows, so it stays
                ' first whatever the sort order.
                Dim drNewRow As DataRow = dtTypes.NewRow
                drNewRow.Item("PaymentType") = "None"
                drNewRow.Item("PaymentTypeID") = 0
                dtTypes.Rows.Add(drNewRow)
            End If

            'get data to fill the rest of the table
            Dim objData As New IG_Data("")
            Dim strWhere As String = ""
            ' Example: AccountingPackageID 3 with CreditCardType True gives Where
            ' AccountingPackageID = 3 And CreditCardType = followed by the GetBooleanSQLValue
            ' result; with only CreditCardType set, the clause starts directly with Where.
            If AccountingPackageID > 0 Then
                strWhere = " Where AccountingPackageID = " & AccountingPackageID.ToString
            End If
            If CreditCardType.HasValue Then
                If String.IsNullOrEmpty(strWhere) Then
                    strWhere = " Where "
                Else
                    strWhere &= " And "
                End If
                strWhere &= "CreditCardType = " & WC_Data.GetBooleanSQLValue(CreditCardType.Value)
            End If
            ' Fill matches PaymentType and PaymentTypeID to the columns added above by name and
            ' appends rows after any blank row.
            objData.GetDataAdapter("Select PaymentType, PaymentTypeID, AccountingPackageId From PaymentTypes " & strWhere & " Order By PaymentType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(dtTypes)
            objData.Dispose()
        Catch ex As Exception
            ' Failures propagate to the caller, unlike the save methods, which turn them into
            ' returned text.
            Throw ex
        End Try

        Return dtTypes
    End Function
    'Returns payment types that work with subscriptions - card type supported by the gateway
    Public Function GetARBPaymentTypes(ByVal IncludeBlankRow As Boolean, Optional ByVal ItemNum As Integer = 0) As DataTable
        ' Same table layout and optional leading None row as GetPaymentTypes.
        Dim dtTypes As New DataTable
        Try
            'COLUMNS
            Dim colPaymentType As New DataColumn("PaymentType", GetType(System.String))
            Dim colPaymentTypeID As New DataColumn("PaymentTypeID", GetType(System.Int32))
            dtTypes.Columns.Add(colPaymentType)
            dtTypes.Columns.Add(colPaymentTypeID)

            'blank row
            If IncludeBlankRow Then
                Dim drNewRow As DataRow = dtTypes.NewRow
                drNewRow.Item("PaymentType") = "None"
                drNewRow.Item("PaymentTypeID") = 0
                dtTypes.Rows.Add(drNewRow)
            End If
            'get data to fill the rest of the table
            Dim objData As New IG_Data("")
            ' With ItemNum 0 the list holds every credit card or ACH type whose gateway has
            ' AuthNet_ARB set or a non-empty CardConnectMerchId; any other ItemNum also keeps only
            ' types sharing an AccountingPackageID with that revenue item through the join.
            If ItemNum = 0 Then
                objData.GetDataAdapter("SELECT PaymentType, PaymentTypeID FROM PaymentTypes WHERE (CreditCardType = 1 OR ACHType = 1) AND CCGatewayID IN (SELECT CCGatewayID FROM CCGateways WHERE AuthNet_ARB = 1 OR CardConnectMerchId <> '') Order By PaymentType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(dtTypes)
            Else
                objData.GetDataAdapter("SELECT PaymentTypes.PaymentType, PaymentTypes.PaymentTypeID FROM PaymentTypes INNER JOIN RevenueItems ON PaymentTypes.AccountingPackageID = RevenueItems.AccountingPackageID " &
                                       "WHERE (PaymentTypes.CreditCardType = 1 OR PaymentTypes.ACHType = 1) AND PaymentTypes.CCGatewayID IN (SELECT CCGateways.CCGatewayID FROM CCGateways WHERE CCGateways.AuthNet_ARB = 1 OR CardConnectMerchId <> '') AND RevenueItems.ItemNum = " & ItemNum.ToString &
                                       " Order By PaymentTypes.PaymentType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(dtTypes)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dtTypes
    End Function
End Class
