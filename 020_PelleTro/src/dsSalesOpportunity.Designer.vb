Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsSalesOpportunity (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the SalesOpportunity table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsSalesOpportunity")> _
Partial Public Class dsSalesOpportunity
    Inherits Global.System.Data.DataSet

    Private tableSalesOpportunity As SalesOpportunityDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsSalesOpportunity"
        Me.tableSalesOpportunity = New SalesOpportunityDataTable()
        MyBase.Tables.Add(Me.tableSalesOpportunity)
    End Sub

    Public ReadOnly Property SalesOpportunity() As SalesOpportunityDataTable
        Get
            Return Me.tableSalesOpportunity
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsSalesOpportunity = CType(MyBase.Clone, dsSalesOpportunity)
        cln.tableSalesOpportunity = CType(cln.Tables("SalesOpportunity"), SalesOpportunityDataTable)
        Return cln
    End Function

    Partial Public Class SalesOpportunityDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnProfileID As Global.System.Data.DataColumn
        Private columnWorkingwithprofileid As Global.System.Data.DataColumn
        Private columnreferredbyProfileId As Global.System.Data.DataColumn
        Private columnItemNum As Global.System.Data.DataColumn
        Private columnProbability As Global.System.Data.DataColumn
        Private columnEsitmatedClose As Global.System.Data.DataColumn
        Private columnEstimatedAmount As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnAssignedTo As Global.System.Data.DataColumn
        Private columnClosed As Global.System.Data.DataColumn
        Private columnclosedDate As Global.System.Data.DataColumn
        Private columnExpired As Global.System.Data.DataColumn
        Private columnExpireDate As Global.System.Data.DataColumn
        Private columnActualAmount As Global.System.Data.DataColumn
        Private columnSource As Global.System.Data.DataColumn
        Private columnLostDate As Global.System.Data.DataColumn
        Private columnLostReason As Global.System.Data.DataColumn
        Private columnStarted As Global.System.Data.DataColumn
        Private columnDateStarted As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDatechanged As Global.System.Data.DataColumn
        Private columnCreatedby As Global.System.Data.DataColumn
        Private columnInitialPayment As Global.System.Data.DataColumn
        Private columnProposalDescr As Global.System.Data.DataColumn
        Private columnRenewalAmount As Global.System.Data.DataColumn
        Private columnAgreementDescr As Global.System.Data.DataColumn
        Private columnLastChangedBy As Global.System.Data.DataColumn
        Private columnActualRenewalAmount As Global.System.Data.DataColumn
        Private columnLost As Global.System.Data.DataColumn
        Private columnLastChangeDate As Global.System.Data.DataColumn
        Private columnPaymentTerms As Global.System.Data.DataColumn
        Private columnProposalURL As Global.System.Data.DataColumn
        Private columnAgreementURL As Global.System.Data.DataColumn
        Private columnProjectID As Global.System.Data.DataColumn
        Private columnSalesID As Global.System.Data.DataColumn
        Private columnItemName As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "SalesOpportunity"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        Public ReadOnly Property WorkingwithprofileidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWorkingwithprofileid
            End Get
        End Property

        Public ReadOnly Property referredbyProfileIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreferredbyProfileId
            End Get
        End Property

        Public ReadOnly Property ItemNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemNum
            End Get
        End Property

        Public ReadOnly Property ProbabilityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProbability
            End Get
        End Property

        Public ReadOnly Property EsitmatedCloseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEsitmatedClose
            End Get
        End Property

        Public ReadOnly Property EstimatedAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEstimatedAmount
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
            End Get
        End Property

        Public ReadOnly Property AssignedToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssignedTo
            End Get
        End Property

        Public ReadOnly Property ClosedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClosed
            End Get
        End Property

        Public ReadOnly Property closedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclosedDate
            End Get
        End Property

        Public ReadOnly Property ExpiredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpired
            End Get
        End Property

        Public ReadOnly Property ExpireDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpireDate
            End Get
        End Property

        Public ReadOnly Property ActualAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActualAmount
            End Get
        End Property

        Public ReadOnly Property SourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSource
            End Get
        End Property

        Public ReadOnly Property LostDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLostDate
            End Get
        End Property

        Public ReadOnly Property LostReasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLostReason
            End Get
        End Property

        Public ReadOnly Property StartedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStarted
            End Get
        End Property

        Public ReadOnly Property DateStartedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateStarted
            End Get
        End Property

        Public ReadOnly Property DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCreated
            End Get
        End Property

        Public ReadOnly Property DatechangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatechanged
            End Get
        End Property

        Public ReadOnly Property CreatedbyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedby
            End Get
        End Property

        Public ReadOnly Property InitialPaymentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInitialPayment
            End Get
        End Property

        Public ReadOnly Property ProposalDescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProposalDescr
            End Get
        End Property

        Public ReadOnly Property RenewalAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRenewalAmount
            End Get
        End Property

        Public ReadOnly Property AgreementDescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgreementDescr
            End Get
        End Property

        Public ReadOnly Property LastChangedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastChangedBy
            End Get
        End Property

        Public ReadOnly Property ActualRenewalAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActualRenewalAmount
            End Get
        End Property

        Public ReadOnly Property LostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLost
            End Get
        End Property

        Public ReadOnly Property LastChangeDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastChangeDate
            End Get
        End Property

        Public ReadOnly Property PaymentTermsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentTerms
            End Get
        End Property

        Public ReadOnly Property ProposalURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProposalURL
            End Get
        End Property

        Public ReadOnly Property AgreementURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgreementURL
            End Get
        End Property

        Public ReadOnly Property ProjectIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectID
            End Get
        End Property

        Public ReadOnly Property SalesIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesID
            End Get
        End Property

        Public ReadOnly Property ItemNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemName
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As SalesOpportunityRow
            Get
                Return CType(Me.Rows(index), SalesOpportunityRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddSalesOpportunityRow(ByVal row As SalesOpportunityRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewSalesOpportunityRow() As SalesOpportunityRow
            Return CType(Me.NewRow, SalesOpportunityRow)
        End Function

        Public Sub RemoveSalesOpportunityRow(ByVal row As SalesOpportunityRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindBySalesID(ByVal SalesID As Integer) As SalesOpportunityRow
            Return CType(Me.Rows.Find(New Object() {SalesID}), SalesOpportunityRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SalesOpportunityDataTable = CType(MyBase.Clone, SalesOpportunityDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SalesOpportunityDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnWorkingwithprofileid = MyBase.Columns("Workingwithprofileid")
            Me.columnreferredbyProfileId = MyBase.Columns("referredbyProfileId")
            Me.columnItemNum = MyBase.Columns("ItemNum")
            Me.columnProbability = MyBase.Columns("Probability")
            Me.columnEsitmatedClose = MyBase.Columns("EsitmatedClose")
            Me.columnEstimatedAmount = MyBase.Columns("EstimatedAmount")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnAssignedTo = MyBase.Columns("AssignedTo")
            Me.columnClosed = MyBase.Columns("Closed")
            Me.columnclosedDate = MyBase.Columns("closedDate")
            Me.columnExpired = MyBase.Columns("Expired")
            Me.columnExpireDate = MyBase.Columns("ExpireDate")
            Me.columnActualAmount = MyBase.Columns("ActualAmount")
            Me.columnSource = MyBase.Columns("Source")
            Me.columnLostDate = MyBase.Columns("LostDate")
            Me.columnLostReason = MyBase.Columns("LostReason")
            Me.columnStarted = MyBase.Columns("Started")
            Me.columnDateStarted = MyBase.Columns("DateStarted")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDatechanged = MyBase.Columns("Datechanged")
            Me.columnCreatedby = MyBase.Columns("Createdby")
            Me.columnInitialPayment = MyBase.Columns("InitialPayment")
            Me.columnProposalDescr = MyBase.Columns("ProposalDescr")
            Me.columnRenewalAmount = MyBase.Columns("RenewalAmount")
            Me.columnAgreementDescr = MyBase.Columns("AgreementDescr")
            Me.columnLastChangedBy = MyBase.Columns("LastChangedBy")
            Me.columnActualRenewalAmount = MyBase.Columns("ActualRenewalAmount")
            Me.columnLost = MyBase.Columns("Lost")
            Me.columnLastChangeDate = MyBase.Columns("LastChangeDate")
            Me.columnPaymentTerms = MyBase.Columns("PaymentTerms")
            Me.columnProposalURL = MyBase.Columns("ProposalURL")
            Me.columnAgreementURL = MyBase.Columns("AgreementURL")
            Me.columnProjectID = MyBase.Columns("ProjectID")
            Me.columnSalesID = MyBase.Columns("SalesID")
            Me.columnItemName = MyBase.Columns("ItemName")
        End Sub

        Private Sub InitClass()
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnWorkingwithprofileid = New Global.System.Data.DataColumn("Workingwithprofileid", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorkingwithprofileid)
            Me.columnreferredbyProfileId = New Global.System.Data.DataColumn("referredbyProfileId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreferredbyProfileId)
            Me.columnItemNum = New Global.System.Data.DataColumn("ItemNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemNum)
            Me.columnProbability = New Global.System.Data.DataColumn("Probability", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProbability)
            Me.columnEsitmatedClose = New Global.System.Data.DataColumn("EsitmatedClose", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEsitmatedClose)
            Me.columnEstimatedAmount = New Global.System.Data.DataColumn("EstimatedAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEstimatedAmount)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnAssignedTo = New Global.System.Data.DataColumn("AssignedTo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssignedTo)
            Me.columnClosed = New Global.System.Data.DataColumn("Closed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClosed)
            Me.columnclosedDate = New Global.System.Data.DataColumn("closedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclosedDate)
            Me.columnExpired = New Global.System.Data.DataColumn("Expired", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpired)
            Me.columnExpireDate = New Global.System.Data.DataColumn("ExpireDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpireDate)
            Me.columnActualAmount = New Global.System.Data.DataColumn("ActualAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualAmount)
            Me.columnSource = New Global.System.Data.DataColumn("Source", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSource)
            Me.columnLostDate = New Global.System.Data.DataColumn("LostDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLostDate)
            Me.columnLostReason = New Global.System.Data.DataColumn("LostReason", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLostReason)
            Me.columnStarted = New Global.System.Data.DataColumn("Started", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStarted)
            Me.columnDateStarted = New Global.System.Data.DataColumn("DateStarted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateStarted)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDatechanged = New Global.System.Data.DataColumn("Datechanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatechanged)
            Me.columnCreatedby = New Global.System.Data.DataColumn("Createdby", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedby)
            Me.columnInitialPayment = New Global.System.Data.DataColumn("InitialPayment", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInitialPayment)
            Me.columnProposalDescr = New Global.System.Data.DataColumn("ProposalDescr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProposalDescr)
            Me.columnRenewalAmount = New Global.System.Data.DataColumn("RenewalAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRenewalAmount)
            Me.columnAgreementDescr = New Global.System.Data.DataColumn("AgreementDescr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgreementDescr)
            Me.columnLastChangedBy = New Global.System.Data.DataColumn("LastChangedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastChangedBy)
            Me.columnActualRenewalAmount = New Global.System.Data.DataColumn("ActualRenewalAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualRenewalAmount)
            Me.columnLost = New Global.System.Data.DataColumn("Lost", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLost)
            Me.columnLastChangeDate = New Global.System.Data.DataColumn("LastChangeDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastChangeDate)
            Me.columnPaymentTerms = New Global.System.Data.DataColumn("PaymentTerms", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentTerms)
            Me.columnProposalURL = New Global.System.Data.DataColumn("ProposalURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProposalURL)
            Me.columnAgreementURL = New Global.System.Data.DataColumn("AgreementURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgreementURL)
            Me.columnProjectID = New Global.System.Data.DataColumn("ProjectID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjectID)
            Me.columnSalesID = New Global.System.Data.DataColumn("SalesID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesID)
            Me.columnItemName = New Global.System.Data.DataColumn("ItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemName)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnSalesID}, true))
            Me.columnProfileID.DefaultValue = CType(0,Integer)
            Me.columnWorkingwithprofileid.DefaultValue = CType(0,Integer)
            Me.columnreferredbyProfileId.DefaultValue = CType(0,Integer)
            Me.columnItemNum.DefaultValue = CType(0,Integer)
            Me.columnProbability.DefaultValue = ""
            Me.columnEstimatedAmount.DefaultValue = CType(0,Double)
            Me.columnDescr.DefaultValue = ""
            Me.columnAssignedTo.DefaultValue = CType(0,Integer)
            Me.columnClosed.DefaultValue = CType(false,Boolean)
            Me.columnExpired.DefaultValue = CType(false,Boolean)
            Me.columnActualAmount.DefaultValue = CType(0,Double)
            Me.columnSource.DefaultValue = ""
            Me.columnLostReason.DefaultValue = ""
            Me.columnStarted.DefaultValue = CType(false,Boolean)
            Me.columnCreatedby.DefaultValue = ""
            Me.columnInitialPayment.DefaultValue = CType(0,Double)
            Me.columnProposalDescr.DefaultValue = ""
            Me.columnRenewalAmount.DefaultValue = CType(0,Double)
            Me.columnAgreementDescr.DefaultValue = ""
            Me.columnLastChangedBy.DefaultValue = ""
            Me.columnActualRenewalAmount.DefaultValue = CType(0,Double)
            Me.columnLost.DefaultValue = CType(false,Boolean)
            Me.columnPaymentTerms.DefaultValue = ""
            Me.columnProposalURL.DefaultValue = ""
            Me.columnAgreementURL.DefaultValue = ""
            Me.columnProjectID.DefaultValue = CType(0,Integer)
            Me.columnSalesID.AutoIncrement = true
            Me.columnSalesID.AutoIncrementSeed = -1
            Me.columnSalesID.AutoIncrementStep = -1
            Me.columnSalesID.AllowDBNull = false
            Me.columnItemName.DefaultValue = ""
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SalesOpportunityRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SalesOpportunityRow)
        End Function
    End Class

    Partial Public Class SalesOpportunityRow
        Inherits Global.System.Data.DataRow

        Private tableSalesOpportunity As SalesOpportunityDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSalesOpportunity = CType(Me.Table, SalesOpportunityDataTable)
        End Sub

        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableSalesOpportunity.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Workingwithprofileid() As Integer
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.WorkingwithprofileidColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Workingwithprofileid' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.WorkingwithprofileidColumn) = value
            End Set
        End Property

        Public Function IsWorkingwithprofileidNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.WorkingwithprofileidColumn)
        End Function

        Public Sub SetWorkingwithprofileidNull()
            Me(Me.tableSalesOpportunity.WorkingwithprofileidColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property referredbyProfileId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.referredbyProfileIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'referredbyProfileId' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.referredbyProfileIdColumn) = value
            End Set
        End Property

        Public Function IsreferredbyProfileIdNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.referredbyProfileIdColumn)
        End Function

        Public Sub SetreferredbyProfileIdNull()
            Me(Me.tableSalesOpportunity.referredbyProfileIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ItemNum() As Integer
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.ItemNumColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemNum' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.ItemNumColumn) = value
            End Set
        End Property

        Public Function IsItemNumNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ItemNumColumn)
        End Function

        Public Sub SetItemNumNull()
            Me(Me.tableSalesOpportunity.ItemNumColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Probability() As String
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.ProbabilityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Probability' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.ProbabilityColumn) = value
            End Set
        End Property

        Public Function IsProbabilityNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ProbabilityColumn)
        End Function

        Public Sub SetProbabilityNull()
            Me(Me.tableSalesOpportunity.ProbabilityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property EsitmatedClose() As Date
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.EsitmatedCloseColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EsitmatedClose' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.EsitmatedCloseColumn) = value
            End Set
        End Property

        Public Function IsEsitmatedCloseNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.EsitmatedCloseColumn)
        End Function

        Public Sub SetEsitmatedCloseNull()
            Me(Me.tableSalesOpportunity.EsitmatedCloseColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property EstimatedAmount() As Double
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.EstimatedAmountColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EstimatedAmount' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.EstimatedAmountColumn) = value
            End Set
        End Property

        Public Function IsEstimatedAmountNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.EstimatedAmountColumn)
        End Function

        Public Sub SetEstimatedAmountNull()
            Me(Me.tableSalesOpportunity.EstimatedAmountColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableSalesOpportunity.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AssignedTo() As Integer
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.AssignedToColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AssignedTo' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.AssignedToColumn) = value
            End Set
        End Property

        Public Function IsAssignedToNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.AssignedToColumn)
        End Function

        Public Sub SetAssignedToNull()
            Me(Me.tableSalesOpportunity.AssignedToColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Closed() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.ClosedColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Closed' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.ClosedColumn) = value
            End Set
        End Property

        Public Function IsClosedNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ClosedColumn)
        End Function

        Public Sub SetClosedNull()
            Me(Me.tableSalesOpportunity.ClosedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property closedDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.closedDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'closedDate' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.closedDateColumn) = value
            End Set
        End Property

        Public Function IsclosedDateNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.closedDateColumn)
        End Function

        Public Sub SetclosedDateNull()
            Me(Me.tableSalesOpportunity.closedDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Expired() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.ExpiredColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Expired' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.ExpiredColumn) = value
            End Set
        End Property

        Public Function IsExpiredNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ExpiredColumn)
        End Function

        Public Sub SetExpiredNull()
            Me(Me.tableSalesOpportunity.ExpiredColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ExpireDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.ExpireDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExpireDate' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.ExpireDateColumn) = value
            End Set
        End Property

        Public Function IsExpireDateNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ExpireDateColumn)
        End Function

        Public Sub SetExpireDateNull()
            Me(Me.tableSalesOpportunity.ExpireDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ActualAmount() As Double
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.ActualAmountColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualAmount' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.ActualAmountColumn) = value
            End Set
        End Property

        Public Function IsActualAmountNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ActualAmountColumn)
        End Function

        Public Sub SetActualAmountNull()
            Me(Me.tableSalesOpportunity.ActualAmountColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Source() As String
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.SourceColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Source' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.SourceColumn) = value
            End Set
        End Property

        Public Function IsSourceNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.SourceColumn)
        End Function

        Public Sub SetSourceNull()
            Me(Me.tableSalesOpportunity.SourceColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property LostDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.LostDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LostDate' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.LostDateColumn) = value
            End Set
        End Property

        Public Function IsLostDateNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.LostDateColumn)
        End Function

        Public Sub SetLostDateNull()
            Me(Me.tableSalesOpportunity.LostDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property LostReason() As String
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.LostReasonColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LostReason' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.LostReasonColumn) = value
            End Set
        End Property

        Public Function IsLostReasonNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.LostReasonColumn)
        End Function

        Public Sub SetLostReasonNull()
            Me(Me.tableSalesOpportunity.LostReasonColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Started() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.StartedColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Started' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.StartedColumn) = value
            End Set
        End Property

        Public Function IsStartedNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.StartedColumn)
        End Function

        Public Sub SetStartedNull()
            Me(Me.tableSalesOpportunity.StartedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateStarted() As Date
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.DateStartedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateStarted' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.DateStartedColumn) = value
            End Set
        End Property

        Public Function IsDateStartedNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.DateStartedColumn)
        End Function

        Public Sub SetDateStartedNull()
            Me(Me.tableSalesOpportunity.DateStartedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableSalesOpportunity.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Datechanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.DatechangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Datechanged' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.DatechangedColumn) = value
            End Set
        End Property

        Public Function IsDatechangedNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.DatechangedColumn)
        End Function

        Public Sub SetDatechangedNull()
            Me(Me.tableSalesOpportunity.DatechangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Createdby() As String
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.CreatedbyColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Createdby' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.CreatedbyColumn) = value
            End Set
        End Property

        Public Function IsCreatedbyNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.CreatedbyColumn)
        End Function

        Public Sub SetCreatedbyNull()
            Me(Me.tableSalesOpportunity.CreatedbyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property InitialPayment() As Double
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.InitialPaymentColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InitialPayment' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.InitialPaymentColumn) = value
            End Set
        End Property

        Public Function IsInitialPaymentNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.InitialPaymentColumn)
        End Function

        Public Sub SetInitialPaymentNull()
            Me(Me.tableSalesOpportunity.InitialPaymentColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProposalDescr() As String
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.ProposalDescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProposalDescr' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.ProposalDescrColumn) = value
            End Set
        End Property

        Public Function IsProposalDescrNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ProposalDescrColumn)
        End Function

        Public Sub SetProposalDescrNull()
            Me(Me.tableSalesOpportunity.ProposalDescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RenewalAmount() As Double
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.RenewalAmountColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RenewalAmount' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.RenewalAmountColumn) = value
            End Set
        End Property

        Public Function IsRenewalAmountNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.RenewalAmountColumn)
        End Function

        Public Sub SetRenewalAmountNull()
            Me(Me.tableSalesOpportunity.RenewalAmountColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AgreementDescr() As String
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.AgreementDescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgreementDescr' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.AgreementDescrColumn) = value
            End Set
        End Property

        Public Function IsAgreementDescrNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.AgreementDescrColumn)
        End Function

        Public Sub SetAgreementDescrNull()
            Me(Me.tableSalesOpportunity.AgreementDescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property LastChangedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.LastChangedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastChangedBy' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.LastChangedByColumn) = value
            End Set
        End Property

        Public Function IsLastChangedByNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.LastChangedByColumn)
        End Function

        Public Sub SetLastChangedByNull()
            Me(Me.tableSalesOpportunity.LastChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ActualRenewalAmount() As Double
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.ActualRenewalAmountColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualRenewalAmount' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.ActualRenewalAmountColumn) = value
            End Set
        End Property

        Public Function IsActualRenewalAmountNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ActualRenewalAmountColumn)
        End Function

        Public Sub SetActualRenewalAmountNull()
            Me(Me.tableSalesOpportunity.ActualRenewalAmountColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Lost() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.LostColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lost' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.LostColumn) = value
            End Set
        End Property

        Public Function IsLostNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.LostColumn)
        End Function

        Public Sub SetLostNull()
            Me(Me.tableSalesOpportunity.LostColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property LastChangeDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.LastChangeDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastChangeDate' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.LastChangeDateColumn) = value
            End Set
        End Property

        Public Function IsLastChangeDateNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.LastChangeDateColumn)
        End Function

        Public Sub SetLastChangeDateNull()
            Me(Me.tableSalesOpportunity.LastChangeDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PaymentTerms() As String
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.PaymentTermsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentTerms' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.PaymentTermsColumn) = value
            End Set
        End Property

        Public Function IsPaymentTermsNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.PaymentTermsColumn)
        End Function

        Public Sub SetPaymentTermsNull()
            Me(Me.tableSalesOpportunity.PaymentTermsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProposalURL() As String
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.ProposalURLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProposalURL' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.ProposalURLColumn) = value
            End Set
        End Property

        Public Function IsProposalURLNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ProposalURLColumn)
        End Function

        Public Sub SetProposalURLNull()
            Me(Me.tableSalesOpportunity.ProposalURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AgreementURL() As String
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.AgreementURLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgreementURL' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.AgreementURLColumn) = value
            End Set
        End Property

        Public Function IsAgreementURLNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.AgreementURLColumn)
        End Function

        Public Sub SetAgreementURLNull()
            Me(Me.tableSalesOpportunity.AgreementURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProjectID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.ProjectIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProjectID' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.ProjectIDColumn) = value
            End Set
        End Property

        Public Function IsProjectIDNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ProjectIDColumn)
        End Function

        Public Sub SetProjectIDNull()
            Me(Me.tableSalesOpportunity.ProjectIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SalesID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.SalesIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesID' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.SalesIDColumn) = value
            End Set
        End Property

        Public Function IsSalesIDNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.SalesIDColumn)
        End Function

        Public Sub SetSalesIDNull()
            Me(Me.tableSalesOpportunity.SalesIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ItemName() As String
            Get
                Try
                    Return CType(Me(Me.tableSalesOpportunity.ItemNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemName' in table 'SalesOpportunity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesOpportunity.ItemNameColumn) = value
            End Set
        End Property

        Public Function IsItemNameNull() As Boolean
            Return Me.IsNull(Me.tableSalesOpportunity.ItemNameColumn)
        End Function

        Public Sub SetItemNameNull()
            Me(Me.tableSalesOpportunity.ItemNameColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
