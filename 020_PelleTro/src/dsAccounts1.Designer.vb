Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsAccounts1 (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the Accounts table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsAccounts1")> _
Partial Public Class dsAccounts1
    Inherits Global.System.Data.DataSet

    Private tableAccounts As AccountsDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAccounts1"
        Me.tableAccounts = New AccountsDataTable()
        MyBase.Tables.Add(Me.tableAccounts)
    End Sub

    Public ReadOnly Property Accounts() As AccountsDataTable
        Get
            Return Me.tableAccounts
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsAccounts1 = CType(MyBase.Clone, dsAccounts1)
        cln.tableAccounts = CType(cln.Tables("Accounts"), AccountsDataTable)
        Return cln
    End Function

    Partial Public Class AccountsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnAccountNum As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnAccountingPackageID As Global.System.Data.DataColumn
        Private columnCheckBookID As Global.System.Data.DataColumn
        Private columnExternalAccountId As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn
        Private columnActive As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "Accounts"
            Me.InitClass()
        End Sub

        Public ReadOnly Property AccountNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNum
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
            End Get
        End Property

        Public ReadOnly Property AccountingPackageIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountingPackageID
            End Get
        End Property

        Public ReadOnly Property CheckBookIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCheckBookID
            End Get
        End Property

        Public ReadOnly Property ExternalAccountIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExternalAccountId
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As AccountsRow
            Get
                Return CType(Me.Rows(index), AccountsRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddAccountsRow(ByVal row As AccountsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewAccountsRow() As AccountsRow
            Return CType(Me.NewRow, AccountsRow)
        End Function

        Public Sub RemoveAccountsRow(ByVal row As AccountsRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByID(ByVal ID As Integer) As AccountsRow
            Return CType(Me.Rows.Find(New Object() {ID}), AccountsRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AccountsDataTable = CType(MyBase.Clone, AccountsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AccountsDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAccountNum = MyBase.Columns("AccountNum")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnAccountingPackageID = MyBase.Columns("AccountingPackageID")
            Me.columnCheckBookID = MyBase.Columns("CheckBookID")
            Me.columnExternalAccountId = MyBase.Columns("ExternalAccountId")
            Me.columnID = MyBase.Columns("ID")
            Me.columnActive = MyBase.Columns("Active")
        End Sub

        Private Sub InitClass()
            Me.columnAccountNum = New Global.System.Data.DataColumn("AccountNum", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNum)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnAccountingPackageID = New Global.System.Data.DataColumn("AccountingPackageID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountingPackageID)
            Me.columnCheckBookID = New Global.System.Data.DataColumn("CheckBookID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCheckBookID)
            Me.columnExternalAccountId = New Global.System.Data.DataColumn("ExternalAccountId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExternalAccountId)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnAccountNum.DefaultValue = ""
            Me.columnDescr.DefaultValue = ""
            Me.columnAccountingPackageID.DefaultValue = CType(0,Integer)
            Me.columnCheckBookID.DefaultValue = CType(0,Integer)
            Me.columnExternalAccountId.DefaultValue = CType(0,Integer)
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnActive.DefaultValue = CType(false,Boolean)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccountsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AccountsRow)
        End Function
    End Class

    Partial Public Class AccountsRow
        Inherits Global.System.Data.DataRow

        Private tableAccounts As AccountsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAccounts = CType(Me.Table, AccountsDataTable)
        End Sub

        Public Property AccountNum() As String
            Get
                Try
                    Return CType(Me(Me.tableAccounts.AccountNumColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNum' in table 'Accounts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAccounts.AccountNumColumn) = value
            End Set
        End Property

        Public Function IsAccountNumNull() As Boolean
            Return Me.IsNull(Me.tableAccounts.AccountNumColumn)
        End Function

        Public Sub SetAccountNumNull()
            Me(Me.tableAccounts.AccountNumColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableAccounts.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'Accounts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAccounts.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableAccounts.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableAccounts.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AccountingPackageID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAccounts.AccountingPackageIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountingPackageID' in table 'Accounts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAccounts.AccountingPackageIDColumn) = value
            End Set
        End Property

        Public Function IsAccountingPackageIDNull() As Boolean
            Return Me.IsNull(Me.tableAccounts.AccountingPackageIDColumn)
        End Function

        Public Sub SetAccountingPackageIDNull()
            Me(Me.tableAccounts.AccountingPackageIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CheckBookID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAccounts.CheckBookIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CheckBookID' in table 'Accounts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAccounts.CheckBookIDColumn) = value
            End Set
        End Property

        Public Function IsCheckBookIDNull() As Boolean
            Return Me.IsNull(Me.tableAccounts.CheckBookIDColumn)
        End Function

        Public Sub SetCheckBookIDNull()
            Me(Me.tableAccounts.CheckBookIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ExternalAccountId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAccounts.ExternalAccountIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExternalAccountId' in table 'Accounts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAccounts.ExternalAccountIdColumn) = value
            End Set
        End Property

        Public Function IsExternalAccountIdNull() As Boolean
            Return Me.IsNull(Me.tableAccounts.ExternalAccountIdColumn)
        End Function

        Public Sub SetExternalAccountIdNull()
            Me(Me.tableAccounts.ExternalAccountIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAccounts.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'Accounts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAccounts.IDColumn) = value
            End Set
        End Property

        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableAccounts.IDColumn)
        End Function

        Public Sub SetIDNull()
            Me(Me.tableAccounts.IDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Active() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableAccounts.ActiveColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Active' in table 'Accounts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAccounts.ActiveColumn) = value
            End Set
        End Property

        Public Function IsActiveNull() As Boolean
            Return Me.IsNull(Me.tableAccounts.ActiveColumn)
        End Function

        Public Sub SetActiveNull()
            Me(Me.tableAccounts.ActiveColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
