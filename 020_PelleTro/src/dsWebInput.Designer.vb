Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsWebInput (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the WebInput table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsWebInput")> _
Partial Public Class dsWebInput
    Inherits Global.System.Data.DataSet

    Private tableWebInput As WebInputDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsWebInput"
        Me.tableWebInput = New WebInputDataTable()
        MyBase.Tables.Add(Me.tableWebInput)
    End Sub

    Public ReadOnly Property WebInput() As WebInputDataTable
        Get
            Return Me.tableWebInput
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsWebInput = CType(MyBase.Clone, dsWebInput)
        cln.tableWebInput = CType(cln.Tables("WebInput"), WebInputDataTable)
        Return cln
    End Function

    Partial Public Class WebInputDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnWC_ProfileID1 As Global.System.Data.DataColumn
        Private columnWC_InvoiceNum As Global.System.Data.DataColumn
        Private columnWC_PaymentHeaderID As Global.System.Data.DataColumn
        Private columnResponseID As Global.System.Data.DataColumn
        Private columnCreditCardNumber As Global.System.Data.DataColumn
        Private columnPageName As Global.System.Data.DataColumn
        Private columnQuestion As Global.System.Data.DataColumn
        Private columnResponseDate As Global.System.Data.DataColumn
        Private columnResponse As Global.System.Data.DataColumn
        Private columnChangedBy As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "WebInput"
            Me.InitClass()
        End Sub

        Public ReadOnly Property WC_ProfileID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWC_ProfileID1
            End Get
        End Property

        Public ReadOnly Property WC_InvoiceNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWC_InvoiceNum
            End Get
        End Property

        Public ReadOnly Property WC_PaymentHeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWC_PaymentHeaderID
            End Get
        End Property

        Public ReadOnly Property ResponseIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResponseID
            End Get
        End Property

        Public ReadOnly Property CreditCardNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreditCardNumber
            End Get
        End Property

        Public ReadOnly Property PageNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPageName
            End Get
        End Property

        Public ReadOnly Property QuestionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuestion
            End Get
        End Property

        Public ReadOnly Property ResponseDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResponseDate
            End Get
        End Property

        Public ReadOnly Property ResponseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResponse
            End Get
        End Property

        Public ReadOnly Property ChangedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChangedBy
            End Get
        End Property

        Public ReadOnly Property DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateChanged
            End Get
        End Property

        Public ReadOnly Property DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCreated
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As WebInputRow
            Get
                Return CType(Me.Rows(index), WebInputRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddWebInputRow(ByVal row As WebInputRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewWebInputRow() As WebInputRow
            Return CType(Me.NewRow, WebInputRow)
        End Function

        Public Sub RemoveWebInputRow(ByVal row As WebInputRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As WebInputDataTable = CType(MyBase.Clone, WebInputDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WebInputDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnWC_ProfileID1 = MyBase.Columns("WC_ProfileID1")
            Me.columnWC_InvoiceNum = MyBase.Columns("WC_InvoiceNum")
            Me.columnWC_PaymentHeaderID = MyBase.Columns("WC_PaymentHeaderID")
            Me.columnResponseID = MyBase.Columns("ResponseID")
            Me.columnCreditCardNumber = MyBase.Columns("CreditCardNumber")
            Me.columnPageName = MyBase.Columns("PageName")
            Me.columnQuestion = MyBase.Columns("Question")
            Me.columnResponseDate = MyBase.Columns("ResponseDate")
            Me.columnResponse = MyBase.Columns("Response")
            Me.columnChangedBy = MyBase.Columns("ChangedBy")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
        End Sub

        Private Sub InitClass()
            Me.columnWC_ProfileID1 = New Global.System.Data.DataColumn("WC_ProfileID1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWC_ProfileID1)
            Me.columnWC_InvoiceNum = New Global.System.Data.DataColumn("WC_InvoiceNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWC_InvoiceNum)
            Me.columnWC_PaymentHeaderID = New Global.System.Data.DataColumn("WC_PaymentHeaderID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWC_PaymentHeaderID)
            Me.columnResponseID = New Global.System.Data.DataColumn("ResponseID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResponseID)
            Me.columnCreditCardNumber = New Global.System.Data.DataColumn("CreditCardNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreditCardNumber)
            Me.columnPageName = New Global.System.Data.DataColumn("PageName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPageName)
            Me.columnQuestion = New Global.System.Data.DataColumn("Question", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuestion)
            Me.columnResponseDate = New Global.System.Data.DataColumn("ResponseDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResponseDate)
            Me.columnResponse = New Global.System.Data.DataColumn("Response", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResponse)
            Me.columnChangedBy = New Global.System.Data.DataColumn("ChangedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangedBy)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnWC_ProfileID1.DefaultValue = ""
            Me.columnWC_InvoiceNum.DefaultValue = CType(0,Integer)
            Me.columnWC_PaymentHeaderID.DefaultValue = CType(0,Integer)
            Me.columnResponseID.DefaultValue = CType(0,Integer)
            Me.columnCreditCardNumber.DefaultValue = ""
            Me.columnPageName.DefaultValue = ""
            Me.columnQuestion.DefaultValue = ""
            Me.columnResponse.DefaultValue = ""
            Me.columnChangedBy.DefaultValue = ""
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WebInputRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WebInputRow)
        End Function
    End Class

    Partial Public Class WebInputRow
        Inherits Global.System.Data.DataRow

        Private tableWebInput As WebInputDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWebInput = CType(Me.Table, WebInputDataTable)
        End Sub

        Public Property WC_ProfileID1() As String
            Get
                Try
                    Return CType(Me(Me.tableWebInput.WC_ProfileID1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WC_ProfileID1' in table 'WebInput' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebInput.WC_ProfileID1Column) = value
            End Set
        End Property

        Public Function IsWC_ProfileID1Null() As Boolean
            Return Me.IsNull(Me.tableWebInput.WC_ProfileID1Column)
        End Function

        Public Sub SetWC_ProfileID1Null()
            Me(Me.tableWebInput.WC_ProfileID1Column) = Global.System.Convert.DBNull
        End Sub

        Public Property WC_InvoiceNum() As Integer
            Get
                Try
                    Return CType(Me(Me.tableWebInput.WC_InvoiceNumColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WC_InvoiceNum' in table 'WebInput' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebInput.WC_InvoiceNumColumn) = value
            End Set
        End Property

        Public Function IsWC_InvoiceNumNull() As Boolean
            Return Me.IsNull(Me.tableWebInput.WC_InvoiceNumColumn)
        End Function

        Public Sub SetWC_InvoiceNumNull()
            Me(Me.tableWebInput.WC_InvoiceNumColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property WC_PaymentHeaderID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableWebInput.WC_PaymentHeaderIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WC_PaymentHeaderID' in table 'WebInput' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebInput.WC_PaymentHeaderIDColumn) = value
            End Set
        End Property

        Public Function IsWC_PaymentHeaderIDNull() As Boolean
            Return Me.IsNull(Me.tableWebInput.WC_PaymentHeaderIDColumn)
        End Function

        Public Sub SetWC_PaymentHeaderIDNull()
            Me(Me.tableWebInput.WC_PaymentHeaderIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ResponseID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableWebInput.ResponseIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ResponseID' in table 'WebInput' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebInput.ResponseIDColumn) = value
            End Set
        End Property

        Public Function IsResponseIDNull() As Boolean
            Return Me.IsNull(Me.tableWebInput.ResponseIDColumn)
        End Function

        Public Sub SetResponseIDNull()
            Me(Me.tableWebInput.ResponseIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CreditCardNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableWebInput.CreditCardNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreditCardNumber' in table 'WebInput' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebInput.CreditCardNumberColumn) = value
            End Set
        End Property

        Public Function IsCreditCardNumberNull() As Boolean
            Return Me.IsNull(Me.tableWebInput.CreditCardNumberColumn)
        End Function

        Public Sub SetCreditCardNumberNull()
            Me(Me.tableWebInput.CreditCardNumberColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PageName() As String
            Get
                Try
                    Return CType(Me(Me.tableWebInput.PageNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PageName' in table 'WebInput' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebInput.PageNameColumn) = value
            End Set
        End Property

        Public Function IsPageNameNull() As Boolean
            Return Me.IsNull(Me.tableWebInput.PageNameColumn)
        End Function

        Public Sub SetPageNameNull()
            Me(Me.tableWebInput.PageNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Question() As String
            Get
                Try
                    Return CType(Me(Me.tableWebInput.QuestionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Question' in table 'WebInput' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebInput.QuestionColumn) = value
            End Set
        End Property

        Public Function IsQuestionNull() As Boolean
            Return Me.IsNull(Me.tableWebInput.QuestionColumn)
        End Function

        Public Sub SetQuestionNull()
            Me(Me.tableWebInput.QuestionColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ResponseDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableWebInput.ResponseDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ResponseDate' in table 'WebInput' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebInput.ResponseDateColumn) = value
            End Set
        End Property

        Public Function IsResponseDateNull() As Boolean
            Return Me.IsNull(Me.tableWebInput.ResponseDateColumn)
        End Function

        Public Sub SetResponseDateNull()
            Me(Me.tableWebInput.ResponseDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Response() As String
            Get
                Try
                    Return CType(Me(Me.tableWebInput.ResponseColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Response' in table 'WebInput' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebInput.ResponseColumn) = value
            End Set
        End Property

        Public Function IsResponseNull() As Boolean
            Return Me.IsNull(Me.tableWebInput.ResponseColumn)
        End Function

        Public Sub SetResponseNull()
            Me(Me.tableWebInput.ResponseColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableWebInput.ChangedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangedBy' in table 'WebInput' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebInput.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableWebInput.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableWebInput.ChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableWebInput.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'WebInput' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebInput.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableWebInput.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableWebInput.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableWebInput.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'WebInput' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebInput.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableWebInput.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableWebInput.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
