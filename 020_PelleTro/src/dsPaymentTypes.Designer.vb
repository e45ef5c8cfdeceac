Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsPaymentTypes (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the PaymentTypes table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsPaymentTypes")> _
Partial Public Class dsPaymentTypes
    Inherits Global.System.Data.DataSet

    Private tablePaymentTypes As PaymentTypesDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsPaymentTypes"
        Me.tablePaymentTypes = New PaymentTypesDataTable()
        MyBase.Tables.Add(Me.tablePaymentTypes)
    End Sub

    Public ReadOnly Property PaymentTypes() As PaymentTypesDataTable
        Get
            Return Me.tablePaymentTypes
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsPaymentTypes = CType(MyBase.Clone, dsPaymentTypes)
        cln.tablePaymentTypes = CType(cln.Tables("PaymentTypes"), PaymentTypesDataTable)
        Return cln
    End Function

    Partial Public Class PaymentTypesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnPaymentType As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnGLAccountNum As Global.System.Data.DataColumn
        Private columnNormalBalance As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnDebitAccount As Global.System.Data.DataColumn
        Private columnCreditAccount As Global.System.Data.DataColumn
        Private columnCashBasis As Global.System.Data.DataColumn
        Private columnCreditCardType As Global.System.Data.DataColumn
        Private columnAccountingPackageID As Global.System.Data.DataColumn
        Private columnCCGatewayID As Global.System.Data.DataColumn
        Private columnCheckType As Global.System.Data.DataColumn
        Private columnCashType As Global.System.Data.DataColumn
        Private columnACHType As Global.System.Data.DataColumn
        Private columnPaymentTypeID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "PaymentTypes"
            Me.InitClass()
        End Sub

        Public ReadOnly Property PaymentTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentType
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
            End Get
        End Property

        Public ReadOnly Property GLAccountNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGLAccountNum
            End Get
        End Property

        Public ReadOnly Property NormalBalanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNormalBalance
            End Get
        End Property

        Public ReadOnly Property DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCreated
            End Get
        End Property

        Public ReadOnly Property DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateChanged
            End Get
        End Property

        Public ReadOnly Property DebitAccountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDebitAccount
            End Get
        End Property

        Public ReadOnly Property CreditAccountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreditAccount
            End Get
        End Property

        Public ReadOnly Property CashBasisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCashBasis
            End Get
        End Property

        Public ReadOnly Property CreditCardTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreditCardType
            End Get
        End Property

        Public ReadOnly Property AccountingPackageIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountingPackageID
            End Get
        End Property

        Public ReadOnly Property CCGatewayIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCCGatewayID
            End Get
        End Property

        Public ReadOnly Property CheckTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCheckType
            End Get
        End Property

        Public ReadOnly Property CashTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCashType
            End Get
        End Property

        Public ReadOnly Property ACHTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACHType
            End Get
        End Property

        Public ReadOnly Property PaymentTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentTypeID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As PaymentTypesRow
            Get
                Return CType(Me.Rows(index), PaymentTypesRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddPaymentTypesRow(ByVal row As PaymentTypesRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewPaymentTypesRow() As PaymentTypesRow
            Return CType(Me.NewRow, PaymentTypesRow)
        End Function

        Public Sub RemovePaymentTypesRow(ByVal row As PaymentTypesRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByPaymentTypeID(ByVal PaymentTypeID As Integer) As PaymentTypesRow
            Return CType(Me.Rows.Find(New Object() {PaymentTypeID}), PaymentTypesRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PaymentTypesDataTable = CType(MyBase.Clone, PaymentTypesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PaymentTypesDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnPaymentType = MyBase.Columns("PaymentType")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnGLAccountNum = MyBase.Columns("GLAccountNum")
            Me.columnNormalBalance = MyBase.Columns("NormalBalance")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnDebitAccount = MyBase.Columns("DebitAccount")
            Me.columnCreditAccount = MyBase.Columns("CreditAccount")
            Me.columnCashBasis = MyBase.Columns("CashBasis")
            Me.columnCreditCardType = MyBase.Columns("CreditCardType")
            Me.columnAccountingPackageID = MyBase.Columns("AccountingPackageID")
            Me.columnCCGatewayID = MyBase.Columns("CCGatewayID")
            Me.columnCheckType = MyBase.Columns("CheckType")
            Me.columnCashType = MyBase.Columns("CashType")
            Me.columnACHType = MyBase.Columns("ACHType")
            Me.columnPaymentTypeID = MyBase.Columns("PaymentTypeID")
        End Sub

        Private Sub InitClass()
            Me.columnPaymentType = New Global.System.Data.DataColumn("PaymentType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentType)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnGLAccountNum = New Global.System.Data.DataColumn("GLAccountNum", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGLAccountNum)
            Me.columnNormalBalance = New Global.System.Data.DataColumn("NormalBalance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNormalBalance)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnDebitAccount = New Global.System.Data.DataColumn("DebitAccount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDebitAccount)
            Me.columnCreditAccount = New Global.System.Data.DataColumn("CreditAccount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreditAccount)
            Me.columnCashBasis = New Global.System.Data.DataColumn("CashBasis", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCashBasis)
            Me.columnCreditCardType = New Global.System.Data.DataColumn("CreditCardType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreditCardType)
            Me.columnAccountingPackageID = New Global.System.Data.DataColumn("AccountingPackageID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountingPackageID)
            Me.columnCCGatewayID = New Global.System.Data.DataColumn("CCGatewayID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCCGatewayID)
            Me.columnCheckType = New Global.System.Data.DataColumn("CheckType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCheckType)
            Me.columnCashType = New Global.System.Data.DataColumn("CashType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCashType)
            Me.columnACHType = New Global.System.Data.DataColumn("ACHType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACHType)
            Me.columnPaymentTypeID = New Global.System.Data.DataColumn("PaymentTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentTypeID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPaymentTypeID}, true))
            Me.columnPaymentType.DefaultValue = ""
            Me.columnPaymentType.MaxLength = 100
            Me.columnDescr.DefaultValue = ""
            Me.columnGLAccountNum.DefaultValue = ""
            Me.columnNormalBalance.DefaultValue = ""
            Me.columnDebitAccount.DefaultValue = ""
            Me.columnCreditAccount.DefaultValue = ""
            Me.columnCashBasis.DefaultValue = CType(false,Boolean)
            Me.columnCreditCardType.DefaultValue = ""
            Me.columnAccountingPackageID.DefaultValue = CType(0,Integer)
            Me.columnCCGatewayID.DefaultValue = CType(0,Integer)
            Me.columnCheckType.DefaultValue = ""
            Me.columnCashType.DefaultValue = ""
            Me.columnACHType.DefaultValue = ""
            Me.columnPaymentTypeID.AutoIncrement = true
            Me.columnPaymentTypeID.AutoIncrementSeed = -1
            Me.columnPaymentTypeID.AutoIncrementStep = -1
            Me.columnPaymentTypeID.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PaymentTypesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PaymentTypesRow)
        End Function
    End Class

    Partial Public Class PaymentTypesRow
        Inherits Global.System.Data.DataRow

        Private tablePaymentTypes As PaymentTypesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePaymentTypes = CType(Me.Table, PaymentTypesDataTable)
        End Sub

        Public Property PaymentType() As String
            Get
                Try
                    Return CType(Me(Me.tablePaymentTypes.PaymentTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentType' in table 'PaymentTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentTypes.PaymentTypeColumn) = value
            End Set
        End Property

        Public Function IsPaymentTypeNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.PaymentTypeColumn)
        End Function

        Public Sub SetPaymentTypeNull()
            Me(Me.tablePaymentTypes.PaymentTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tablePaymentTypes.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'PaymentTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentTypes.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tablePaymentTypes.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property GLAccountNum() As String
            Get
                Try
                    Return CType(Me(Me.tablePaymentTypes.GLAccountNumColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GLAccountNum' in table 'PaymentTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentTypes.GLAccountNumColumn) = value
            End Set
        End Property

        Public Function IsGLAccountNumNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.GLAccountNumColumn)
        End Function

        Public Sub SetGLAccountNumNull()
            Me(Me.tablePaymentTypes.GLAccountNumColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property NormalBalance() As String
            Get
                Try
                    Return CType(Me(Me.tablePaymentTypes.NormalBalanceColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NormalBalance' in table 'PaymentTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentTypes.NormalBalanceColumn) = value
            End Set
        End Property

        Public Function IsNormalBalanceNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.NormalBalanceColumn)
        End Function

        Public Sub SetNormalBalanceNull()
            Me(Me.tablePaymentTypes.NormalBalanceColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tablePaymentTypes.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'PaymentTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentTypes.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tablePaymentTypes.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tablePaymentTypes.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'PaymentTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentTypes.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tablePaymentTypes.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DebitAccount() As String
            Get
                Try
                    Return CType(Me(Me.tablePaymentTypes.DebitAccountColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DebitAccount' in table 'PaymentTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentTypes.DebitAccountColumn) = value
            End Set
        End Property

        Public Function IsDebitAccountNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.DebitAccountColumn)
        End Function

        Public Sub SetDebitAccountNull()
            Me(Me.tablePaymentTypes.DebitAccountColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CreditAccount() As String
            Get
                Try
                    Return CType(Me(Me.tablePaymentTypes.CreditAccountColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreditAccount' in table 'PaymentTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentTypes.CreditAccountColumn) = value
            End Set
        End Property

        Public Function IsCreditAccountNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.CreditAccountColumn)
        End Function

        Public Sub SetCreditAccountNull()
            Me(Me.tablePaymentTypes.CreditAccountColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CashBasis() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablePaymentTypes.CashBasisColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CashBasis' in table 'PaymentTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentTypes.CashBasisColumn) = value
            End Set
        End Property

        Public Function IsCashBasisNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.CashBasisColumn)
        End Function

        Public Sub SetCashBasisNull()
            Me(Me.tablePaymentTypes.CashBasisColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CreditCardType() As String
            Get
                Try
                    Return CType(Me(Me.tablePaymentTypes.CreditCardTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreditCardType' in table 'PaymentTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentTypes.CreditCardTypeColumn) = value
            End Set
        End Property

        Public Function IsCreditCardTypeNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.CreditCardTypeColumn)
        End Function

        Public Sub SetCreditCardTypeNull()
            Me(Me.tablePaymentTypes.CreditCardTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AccountingPackageID() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePaymentTypes.AccountingPackageIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountingPackageID' in table 'PaymentTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentTypes.AccountingPackageIDColumn) = value
            End Set
        End Property

        Public Function IsAccountingPackageIDNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.AccountingPackageIDColumn)
        End Function

        Public Sub SetAccountingPackageIDNull()
            Me(Me.tablePaymentTypes.AccountingPackageIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CCGatewayID() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePaymentTypes.CCGatewayIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CCGatewayID' in table 'PaymentTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentTypes.CCGatewayIDColumn) = value
            End Set
        End Property

        Public Function IsCCGatewayIDNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.CCGatewayIDColumn)
        End Function

        Public Sub SetCCGatewayIDNull()
            Me(Me.tablePaymentTypes.CCGatewayIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CheckType() As String
            Get
                Try
                    Return CType(Me(Me.tablePaymentTypes.CheckTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CheckType' in table 'PaymentTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentTypes.CheckTypeColumn) = value
            End Set
        End Property

        Public Function IsCheckTypeNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.CheckTypeColumn)
        End Function

        Public Sub SetCheckTypeNull()
            Me(Me.tablePaymentTypes.CheckTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CashType() As String
            Get
                Try
                    Return CType(Me(Me.tablePaymentTypes.CashTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CashType' in table 'PaymentTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentTypes.CashTypeColumn) = value
            End Set
        End Property

        Public Function IsCashTypeNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.CashTypeColumn)
        End Function

        Public Sub SetCashTypeNull()
            Me(Me.tablePaymentTypes.CashTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ACHType() As String
            Get
                Try
                    Return CType(Me(Me.tablePaymentTypes.ACHTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ACHType' in table 'PaymentTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentTypes.ACHTypeColumn) = value
            End Set
        End Property

        Public Function IsACHTypeNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.ACHTypeColumn)
        End Function

        Public Sub SetACHTypeNull()
            Me(Me.tablePaymentTypes.ACHTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PaymentTypeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePaymentTypes.PaymentTypeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentTypeID' in table 'PaymentTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentTypes.PaymentTypeIDColumn) = value
            End Set
        End Property

        Public Function IsPaymentTypeIDNull() As Boolean
            Return Me.IsNull(Me.tablePaymentTypes.PaymentTypeIDColumn)
        End Function

        Public Sub SetPaymentTypeIDNull()
            Me(Me.tablePaymentTypes.PaymentTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
