Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsAdjustments (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the Adjustments table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsAdjustments")> _
Partial Public Class dsAdjustments
    Inherits Global.System.Data.DataSet

    Private tableAdjustments As AdjustmentsDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAdjustments"
        Me.tableAdjustments = New AdjustmentsDataTable()
        MyBase.Tables.Add(Me.tableAdjustments)
    End Sub

    Public ReadOnly Property Adjustments() As AdjustmentsDataTable
        Get
            Return Me.tableAdjustments
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsAdjustments = CType(MyBase.Clone, dsAdjustments)
        cln.tableAdjustments = CType(cln.Tables("Adjustments"), AdjustmentsDataTable)
        Return cln
    End Function

    Partial Public Class AdjustmentsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnadjustmentdate As Global.System.Data.DataColumn
        Private columnapplydate As Global.System.Data.DataColumn
        Private columndescr As Global.System.Data.DataColumn
        Private columnadjustmenttypeid As Global.System.Data.DataColumn
        Private columnadjustmenttype As Global.System.Data.DataColumn
        Private columndatecreated As Global.System.Data.DataColumn
        Private columndatechanged As Global.System.Data.DataColumn
        Private columnchangedby As Global.System.Data.DataColumn
        Private columnPosted As Global.System.Data.DataColumn
        Private columnDatePosted As Global.System.Data.DataColumn
        Private columnPostedBy As Global.System.Data.DataColumn
        Private columnBatch_Posting As Global.System.Data.DataColumn
        Private columnAdjustmentAmount As Global.System.Data.DataColumn
        Private columnPaymentID As Global.System.Data.DataColumn
        Private columnInvoiceNum As Global.System.Data.DataColumn
        Private columnUnappliedPaymentID As Global.System.Data.DataColumn
        Private columnProfileID As Global.System.Data.DataColumn
        Private columnBatch_Creation As Global.System.Data.DataColumn
        Private columnInvoiceLineItemID As Global.System.Data.DataColumn
        Private columnAdjustmentID As Global.System.Data.DataColumn
        Private columnReferenceNum As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "Adjustments"
            Me.InitClass()
        End Sub

        Public ReadOnly Property adjustmentdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnadjustmentdate
            End Get
        End Property

        Public ReadOnly Property applydateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnapplydate
            End Get
        End Property

        Public ReadOnly Property descrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescr
            End Get
        End Property

        Public ReadOnly Property adjustmenttypeidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnadjustmenttypeid
            End Get
        End Property

        Public ReadOnly Property adjustmenttypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnadjustmenttype
            End Get
        End Property

        Public ReadOnly Property datecreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndatecreated
            End Get
        End Property

        Public ReadOnly Property datechangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndatechanged
            End Get
        End Property

        Public ReadOnly Property changedbyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchangedby
            End Get
        End Property

        Public ReadOnly Property PostedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPosted
            End Get
        End Property

        Public ReadOnly Property DatePostedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatePosted
            End Get
        End Property

        Public ReadOnly Property PostedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPostedBy
            End Get
        End Property

        Public ReadOnly Property Batch_PostingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBatch_Posting
            End Get
        End Property

        Public ReadOnly Property AdjustmentAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdjustmentAmount
            End Get
        End Property

        Public ReadOnly Property PaymentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentID
            End Get
        End Property

        Public ReadOnly Property InvoiceNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceNum
            End Get
        End Property

        Public ReadOnly Property UnappliedPaymentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnappliedPaymentID
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        Public ReadOnly Property Batch_CreationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBatch_Creation
            End Get
        End Property

        Public ReadOnly Property InvoiceLineItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceLineItemID
            End Get
        End Property

        Public ReadOnly Property AdjustmentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdjustmentID
            End Get
        End Property

        Public ReadOnly Property ReferenceNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReferenceNum
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As AdjustmentsRow
            Get
                Return CType(Me.Rows(index), AdjustmentsRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddAdjustmentsRow(ByVal row As AdjustmentsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewAdjustmentsRow() As AdjustmentsRow
            Return CType(Me.NewRow, AdjustmentsRow)
        End Function

        Public Sub RemoveAdjustmentsRow(ByVal row As AdjustmentsRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AdjustmentsDataTable = CType(MyBase.Clone, AdjustmentsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AdjustmentsDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnadjustmentdate = MyBase.Columns("adjustmentdate")
            Me.columnapplydate = MyBase.Columns("applydate")
            Me.columndescr = MyBase.Columns("descr")
            Me.columnadjustmenttypeid = MyBase.Columns("adjustmenttypeid")
            Me.columnadjustmenttype = MyBase.Columns("adjustmenttype")
            Me.columndatecreated = MyBase.Columns("datecreated")
            Me.columndatechanged = MyBase.Columns("datechanged")
            Me.columnchangedby = MyBase.Columns("changedby")
            Me.columnPosted = MyBase.Columns("Posted")
            Me.columnDatePosted = MyBase.Columns("DatePosted")
            Me.columnPostedBy = MyBase.Columns("PostedBy")
            Me.columnBatch_Posting = MyBase.Columns("Batch_Posting")
            Me.columnAdjustmentAmount = MyBase.Columns("AdjustmentAmount")
            Me.columnPaymentID = MyBase.Columns("PaymentID")
            Me.columnInvoiceNum = MyBase.Columns("InvoiceNum")
            Me.columnUnappliedPaymentID = MyBase.Columns("UnappliedPaymentID")
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnBatch_Creation = MyBase.Columns("Batch_Creation")
            Me.columnInvoiceLineItemID = MyBase.Columns("InvoiceLineItemID")
            Me.columnAdjustmentID = MyBase.Columns("AdjustmentID")
            Me.columnReferenceNum = MyBase.Columns("ReferenceNum")
        End Sub

        Private Sub InitClass()
            Me.columnadjustmentdate = New Global.System.Data.DataColumn("adjustmentdate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnadjustmentdate)
            Me.columnapplydate = New Global.System.Data.DataColumn("applydate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnapplydate)
            Me.columndescr = New Global.System.Data.DataColumn("descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescr)
            Me.columnadjustmenttypeid = New Global.System.Data.DataColumn("adjustmenttypeid", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnadjustmenttypeid)
            Me.columnadjustmenttype = New Global.System.Data.DataColumn("adjustmenttype", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnadjustmenttype)
            Me.columndatecreated = New Global.System.Data.DataColumn("datecreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndatecreated)
            Me.columndatechanged = New Global.System.Data.DataColumn("datechanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndatechanged)
            Me.columnchangedby = New Global.System.Data.DataColumn("changedby", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchangedby)
            Me.columnPosted = New Global.System.Data.DataColumn("Posted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPosted)
            Me.columnDatePosted = New Global.System.Data.DataColumn("DatePosted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatePosted)
            Me.columnPostedBy = New Global.System.Data.DataColumn("PostedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostedBy)
            Me.columnBatch_Posting = New Global.System.Data.DataColumn("Batch_Posting", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBatch_Posting)
            Me.columnAdjustmentAmount = New Global.System.Data.DataColumn("AdjustmentAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdjustmentAmount)
            Me.columnPaymentID = New Global.System.Data.DataColumn("PaymentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentID)
            Me.columnInvoiceNum = New Global.System.Data.DataColumn("InvoiceNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceNum)
            Me.columnUnappliedPaymentID = New Global.System.Data.DataColumn("UnappliedPaymentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnappliedPaymentID)
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnBatch_Creation = New Global.System.Data.DataColumn("Batch_Creation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBatch_Creation)
            Me.columnInvoiceLineItemID = New Global.System.Data.DataColumn("InvoiceLineItemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItemID)
            Me.columnAdjustmentID = New Global.System.Data.DataColumn("AdjustmentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdjustmentID)
            Me.columnReferenceNum = New Global.System.Data.DataColumn("ReferenceNum", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReferenceNum)
            Me.columndescr.DefaultValue = ""
            Me.columnadjustmenttypeid.DefaultValue = CType(0,Integer)
            Me.columnadjustmenttype.DefaultValue = ""
            Me.columnchangedby.DefaultValue = ""
            Me.columnPosted.DefaultValue = CType(false,Boolean)
            Me.columnPostedBy.DefaultValue = ""
            Me.columnBatch_Posting.DefaultValue = ""
            Me.columnAdjustmentAmount.DefaultValue = CType(0,Double)
            Me.columnPaymentID.DefaultValue = CType(0,Integer)
            Me.columnInvoiceNum.DefaultValue = CType(0,Integer)
            Me.columnUnappliedPaymentID.DefaultValue = CType(0,Integer)
            Me.columnProfileID.DefaultValue = CType(0,Integer)
            Me.columnBatch_Creation.DefaultValue = ""
            Me.columnInvoiceLineItemID.DefaultValue = CType(0,Integer)
            Me.columnAdjustmentID.DefaultValue = CType(0,Integer)
            Me.columnReferenceNum.DefaultValue = ""
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AdjustmentsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AdjustmentsRow)
        End Function
    End Class

    Partial Public Class AdjustmentsRow
        Inherits Global.System.Data.DataRow

        Private tableAdjustments As AdjustmentsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAdjustments = CType(Me.Table, AdjustmentsDataTable)
        End Sub

        Public Property adjustmentdate() As Date
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.adjustmentdateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'adjustmentdate' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.adjustmentdateColumn) = value
            End Set
        End Property

        Public Function IsadjustmentdateNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.adjustmentdateColumn)
        End Function

        Public Sub SetadjustmentdateNull()
            Me(Me.tableAdjustments.adjustmentdateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property applydate() As Date
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.applydateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'applydate' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.applydateColumn) = value
            End Set
        End Property

        Public Function IsapplydateNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.applydateColumn)
        End Function

        Public Sub SetapplydateNull()
            Me(Me.tableAdjustments.applydateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property descr() As String
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.descrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'descr' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.descrColumn) = value
            End Set
        End Property

        Public Function IsdescrNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.descrColumn)
        End Function

        Public Sub SetdescrNull()
            Me(Me.tableAdjustments.descrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property adjustmenttypeid() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.adjustmenttypeidColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'adjustmenttypeid' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.adjustmenttypeidColumn) = value
            End Set
        End Property

        Public Function IsadjustmenttypeidNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.adjustmenttypeidColumn)
        End Function

        Public Sub SetadjustmenttypeidNull()
            Me(Me.tableAdjustments.adjustmenttypeidColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property adjustmenttype() As String
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.adjustmenttypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'adjustmenttype' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.adjustmenttypeColumn) = value
            End Set
        End Property

        Public Function IsadjustmenttypeNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.adjustmenttypeColumn)
        End Function

        Public Sub SetadjustmenttypeNull()
            Me(Me.tableAdjustments.adjustmenttypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property datecreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.datecreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'datecreated' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.datecreatedColumn) = value
            End Set
        End Property

        Public Function IsdatecreatedNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.datecreatedColumn)
        End Function

        Public Sub SetdatecreatedNull()
            Me(Me.tableAdjustments.datecreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property datechanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.datechangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'datechanged' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.datechangedColumn) = value
            End Set
        End Property

        Public Function IsdatechangedNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.datechangedColumn)
        End Function

        Public Sub SetdatechangedNull()
            Me(Me.tableAdjustments.datechangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property changedby() As String
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.changedbyColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'changedby' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.changedbyColumn) = value
            End Set
        End Property

        Public Function IschangedbyNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.changedbyColumn)
        End Function

        Public Sub SetchangedbyNull()
            Me(Me.tableAdjustments.changedbyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Posted() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.PostedColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Posted' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.PostedColumn) = value
            End Set
        End Property

        Public Function IsPostedNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.PostedColumn)
        End Function

        Public Sub SetPostedNull()
            Me(Me.tableAdjustments.PostedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DatePosted() As Date
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.DatePostedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DatePosted' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.DatePostedColumn) = value
            End Set
        End Property

        Public Function IsDatePostedNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.DatePostedColumn)
        End Function

        Public Sub SetDatePostedNull()
            Me(Me.tableAdjustments.DatePostedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PostedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.PostedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PostedBy' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.PostedByColumn) = value
            End Set
        End Property

        Public Function IsPostedByNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.PostedByColumn)
        End Function

        Public Sub SetPostedByNull()
            Me(Me.tableAdjustments.PostedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Batch_Posting() As String
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.Batch_PostingColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Batch_Posting' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.Batch_PostingColumn) = value
            End Set
        End Property

        Public Function IsBatch_PostingNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.Batch_PostingColumn)
        End Function

        Public Sub SetBatch_PostingNull()
            Me(Me.tableAdjustments.Batch_PostingColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AdjustmentAmount() As Double
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.AdjustmentAmountColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AdjustmentAmount' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.AdjustmentAmountColumn) = value
            End Set
        End Property

        Public Function IsAdjustmentAmountNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.AdjustmentAmountColumn)
        End Function

        Public Sub SetAdjustmentAmountNull()
            Me(Me.tableAdjustments.AdjustmentAmountColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PaymentID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.PaymentIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentID' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.PaymentIDColumn) = value
            End Set
        End Property

        Public Function IsPaymentIDNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.PaymentIDColumn)
        End Function

        Public Sub SetPaymentIDNull()
            Me(Me.tableAdjustments.PaymentIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property InvoiceNum() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.InvoiceNumColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceNum' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.InvoiceNumColumn) = value
            End Set
        End Property

        Public Function IsInvoiceNumNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.InvoiceNumColumn)
        End Function

        Public Sub SetInvoiceNumNull()
            Me(Me.tableAdjustments.InvoiceNumColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property UnappliedPaymentID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.UnappliedPaymentIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnappliedPaymentID' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.UnappliedPaymentIDColumn) = value
            End Set
        End Property

        Public Function IsUnappliedPaymentIDNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.UnappliedPaymentIDColumn)
        End Function

        Public Sub SetUnappliedPaymentIDNull()
            Me(Me.tableAdjustments.UnappliedPaymentIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableAdjustments.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Batch_Creation() As String
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.Batch_CreationColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Batch_Creation' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.Batch_CreationColumn) = value
            End Set
        End Property

        Public Function IsBatch_CreationNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.Batch_CreationColumn)
        End Function

        Public Sub SetBatch_CreationNull()
            Me(Me.tableAdjustments.Batch_CreationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property InvoiceLineItemID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.InvoiceLineItemIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItemID' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.InvoiceLineItemIDColumn) = value
            End Set
        End Property

        Public Function IsInvoiceLineItemIDNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.InvoiceLineItemIDColumn)
        End Function

        Public Sub SetInvoiceLineItemIDNull()
            Me(Me.tableAdjustments.InvoiceLineItemIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AdjustmentID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.AdjustmentIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AdjustmentID' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.AdjustmentIDColumn) = value
            End Set
        End Property

        Public Function IsAdjustmentIDNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.AdjustmentIDColumn)
        End Function

        Public Sub SetAdjustmentIDNull()
            Me(Me.tableAdjustments.AdjustmentIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ReferenceNum() As String
            Get
                Try
                    Return CType(Me(Me.tableAdjustments.ReferenceNumColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReferenceNum' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.ReferenceNumColumn) = value
            End Set
        End Property

        Public Function IsReferenceNumNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ReferenceNumColumn)
        End Function

        Public Sub SetReferenceNumNull()
            Me(Me.tableAdjustments.ReferenceNumColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
