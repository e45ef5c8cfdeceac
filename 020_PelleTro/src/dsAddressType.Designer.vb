Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsAddressType (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the AddressType table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsAddressType")> _
Partial Public Class dsAddressType
    Inherits Global.System.Data.DataSet

    Private tableAddressType As AddressTypeDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAddressType"
        Me.tableAddressType = New AddressTypeDataTable()
        MyBase.Tables.Add(Me.tableAddressType)
    End Sub

    Public ReadOnly Property AddressType() As AddressTypeDataTable
        Get
            Return Me.tableAddressType
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsAddressType = CType(MyBase.Clone, dsAddressType)
        cln.tableAddressType = CType(cln.Tables("AddressType"), AddressTypeDataTable)
        Return cln
    End Function

    Partial Public Class AddressTypeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnAddressType As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnBillingDefault As Global.System.Data.DataColumn
        Private columnMailingDefault As Global.System.Data.DataColumn
        Private columnPublic As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnAddressTypeID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "AddressType"
            Me.InitClass()
        End Sub

        Public ReadOnly Property AddressTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressType
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
            End Get
        End Property

        Public ReadOnly Property BillingDefaultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillingDefault
            End Get
        End Property

        Public ReadOnly Property MailingDefaultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailingDefault
            End Get
        End Property

        Public ReadOnly Property PublicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPublic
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

        Public ReadOnly Property AddressTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressTypeID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As AddressTypeRow
            Get
                Return CType(Me.Rows(index), AddressTypeRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddAddressTypeRow(ByVal row As AddressTypeRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewAddressTypeRow() As AddressTypeRow
            Return CType(Me.NewRow, AddressTypeRow)
        End Function

        Public Sub RemoveAddressTypeRow(ByVal row As AddressTypeRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByAddressTypeID(ByVal AddressTypeID As Integer) As AddressTypeRow
            Return CType(Me.Rows.Find(New Object() {AddressTypeID}), AddressTypeRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AddressTypeDataTable = CType(MyBase.Clone, AddressTypeDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AddressTypeDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAddressType = MyBase.Columns("AddressType")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnBillingDefault = MyBase.Columns("BillingDefault")
            Me.columnMailingDefault = MyBase.Columns("MailingDefault")
            Me.columnPublic = MyBase.Columns("Public")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnAddressTypeID = MyBase.Columns("AddressTypeID")
        End Sub

        Private Sub InitClass()
            Me.columnAddressType = New Global.System.Data.DataColumn("AddressType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressType)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnBillingDefault = New Global.System.Data.DataColumn("BillingDefault", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillingDefault)
            Me.columnMailingDefault = New Global.System.Data.DataColumn("MailingDefault", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMailingDefault)
            Me.columnPublic = New Global.System.Data.DataColumn("Public", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPublic)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnAddressTypeID = New Global.System.Data.DataColumn("AddressTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressTypeID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnAddressTypeID}, true))
            Me.columnAddressType.DefaultValue = ""
            Me.columnDescr.DefaultValue = ""
            Me.columnBillingDefault.DefaultValue = ""
            Me.columnMailingDefault.DefaultValue = ""
            Me.columnPublic.DefaultValue = ""
            Me.columnAddressTypeID.AutoIncrement = true
            Me.columnAddressTypeID.AutoIncrementSeed = -1
            Me.columnAddressTypeID.AutoIncrementStep = -1
            Me.columnAddressTypeID.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AddressTypeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AddressTypeRow)
        End Function
    End Class

    Partial Public Class AddressTypeRow
        Inherits Global.System.Data.DataRow

        Private tableAddressType As AddressTypeDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAddressType = CType(Me.Table, AddressTypeDataTable)
        End Sub

        Public Property AddressType() As String
            Get
                Try
                    Return CType(Me(Me.tableAddressType.AddressTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AddressType' in table 'AddressType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAddressType.AddressTypeColumn) = value
            End Set
        End Property

        Public Function IsAddressTypeNull() As Boolean
            Return Me.IsNull(Me.tableAddressType.AddressTypeColumn)
        End Function

        Public Sub SetAddressTypeNull()
            Me(Me.tableAddressType.AddressTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableAddressType.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'AddressType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAddressType.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableAddressType.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableAddressType.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BillingDefault() As String
            Get
                Try
                    Return CType(Me(Me.tableAddressType.BillingDefaultColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillingDefault' in table 'AddressType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAddressType.BillingDefaultColumn) = value
            End Set
        End Property

        Public Function IsBillingDefaultNull() As Boolean
            Return Me.IsNull(Me.tableAddressType.BillingDefaultColumn)
        End Function

        Public Sub SetBillingDefaultNull()
            Me(Me.tableAddressType.BillingDefaultColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MailingDefault() As String
            Get
                Try
                    Return CType(Me(Me.tableAddressType.MailingDefaultColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailingDefault' in table 'AddressType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAddressType.MailingDefaultColumn) = value
            End Set
        End Property

        Public Function IsMailingDefaultNull() As Boolean
            Return Me.IsNull(Me.tableAddressType.MailingDefaultColumn)
        End Function

        Public Sub SetMailingDefaultNull()
            Me(Me.tableAddressType.MailingDefaultColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property [Public]() As String
            Get
                Try
                    Return CType(Me(Me.tableAddressType.PublicColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Public' in table 'AddressType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAddressType.PublicColumn) = value
            End Set
        End Property

        Public Function IsPublicNull() As Boolean
            Return Me.IsNull(Me.tableAddressType.PublicColumn)
        End Function

        Public Sub SetPublicNull()
            Me(Me.tableAddressType.PublicColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableAddressType.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'AddressType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAddressType.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableAddressType.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableAddressType.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableAddressType.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'AddressType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAddressType.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableAddressType.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableAddressType.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AddressTypeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAddressType.AddressTypeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AddressTypeID' in table 'AddressType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAddressType.AddressTypeIDColumn) = value
            End Set
        End Property

        Public Function IsAddressTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableAddressType.AddressTypeIDColumn)
        End Function

        Public Sub SetAddressTypeIDNull()
            Me(Me.tableAddressType.AddressTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
