Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsEventSponsors (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the EventSponsors table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEventSponsors")> _
Partial Public Class dsEventSponsors
    Inherits Global.System.Data.DataSet

    Private tableEventSponsors As EventSponsorsDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsEventSponsors"
        Me.tableEventSponsors = New EventSponsorsDataTable()
        MyBase.Tables.Add(Me.tableEventSponsors)
    End Sub

    Public ReadOnly Property EventSponsors() As EventSponsorsDataTable
        Get
            Return Me.tableEventSponsors
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsEventSponsors = CType(MyBase.Clone, dsEventSponsors)
        cln.tableEventSponsors = CType(cln.Tables("EventSponsors"), EventSponsorsDataTable)
        Return cln
    End Function

    Partial Public Class EventSponsorsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnProfileID As Global.System.Data.DataColumn
        Private columnEventID As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnSponsorMessage As Global.System.Data.DataColumn
        Private columnSponsorLogoURL As Global.System.Data.DataColumn
        Private columnSponsorWebsite As Global.System.Data.DataColumn
        Private columnSponsorName As Global.System.Data.DataColumn
        Private columnSponsorID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "EventSponsors"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        Public ReadOnly Property EventIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventID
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

        Public ReadOnly Property SponsorMessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSponsorMessage
            End Get
        End Property

        Public ReadOnly Property SponsorLogoURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSponsorLogoURL
            End Get
        End Property

        Public ReadOnly Property SponsorWebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSponsorWebsite
            End Get
        End Property

        Public ReadOnly Property SponsorNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSponsorName
            End Get
        End Property

        Public ReadOnly Property SponsorIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSponsorID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As EventSponsorsRow
            Get
                Return CType(Me.Rows(index), EventSponsorsRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddEventSponsorsRow(ByVal row As EventSponsorsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewEventSponsorsRow() As EventSponsorsRow
            Return CType(Me.NewRow, EventSponsorsRow)
        End Function

        Public Sub RemoveEventSponsorsRow(ByVal row As EventSponsorsRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EventSponsorsDataTable = CType(MyBase.Clone, EventSponsorsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EventSponsorsDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnEventID = MyBase.Columns("EventID")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnSponsorMessage = MyBase.Columns("SponsorMessage")
            Me.columnSponsorLogoURL = MyBase.Columns("SponsorLogoURL")
            Me.columnSponsorWebsite = MyBase.Columns("SponsorWebsite")
            Me.columnSponsorName = MyBase.Columns("SponsorName")
            Me.columnSponsorID = MyBase.Columns("SponsorID")
        End Sub

        Private Sub InitClass()
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnEventID = New Global.System.Data.DataColumn("EventID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventID)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnSponsorMessage = New Global.System.Data.DataColumn("SponsorMessage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponsorMessage)
            Me.columnSponsorLogoURL = New Global.System.Data.DataColumn("SponsorLogoURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponsorLogoURL)
            Me.columnSponsorWebsite = New Global.System.Data.DataColumn("SponsorWebsite", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponsorWebsite)
            Me.columnSponsorName = New Global.System.Data.DataColumn("SponsorName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponsorName)
            Me.columnSponsorID = New Global.System.Data.DataColumn("SponsorID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponsorID)
            Me.columnProfileID.DefaultValue = CType(0,Integer)
            Me.columnEventID.DefaultValue = CType(0,Integer)
            Me.columnSponsorMessage.DefaultValue = ""
            Me.columnSponsorLogoURL.DefaultValue = ""
            Me.columnSponsorWebsite.DefaultValue = ""
            Me.columnSponsorName.DefaultValue = ""
            Me.columnSponsorID.DefaultValue = CType(0,Integer)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EventSponsorsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EventSponsorsRow)
        End Function
    End Class

    Partial Public Class EventSponsorsRow
        Inherits Global.System.Data.DataRow

        Private tableEventSponsors As EventSponsorsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEventSponsors = CType(Me.Table, EventSponsorsDataTable)
        End Sub

        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableEventSponsors.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'EventSponsors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSponsors.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableEventSponsors.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableEventSponsors.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property EventID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableEventSponsors.EventIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventID' in table 'EventSponsors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSponsors.EventIDColumn) = value
            End Set
        End Property

        Public Function IsEventIDNull() As Boolean
            Return Me.IsNull(Me.tableEventSponsors.EventIDColumn)
        End Function

        Public Sub SetEventIDNull()
            Me(Me.tableEventSponsors.EventIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableEventSponsors.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'EventSponsors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSponsors.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableEventSponsors.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableEventSponsors.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableEventSponsors.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'EventSponsors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSponsors.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableEventSponsors.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableEventSponsors.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SponsorMessage() As String
            Get
                Try
                    Return CType(Me(Me.tableEventSponsors.SponsorMessageColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SponsorMessage' in table 'EventSponsors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSponsors.SponsorMessageColumn) = value
            End Set
        End Property

        Public Function IsSponsorMessageNull() As Boolean
            Return Me.IsNull(Me.tableEventSponsors.SponsorMessageColumn)
        End Function

        Public Sub SetSponsorMessageNull()
            Me(Me.tableEventSponsors.SponsorMessageColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SponsorLogoURL() As String
            Get
                Try
                    Return CType(Me(Me.tableEventSponsors.SponsorLogoURLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SponsorLogoURL' in table 'EventSponsors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSponsors.SponsorLogoURLColumn) = value
            End Set
        End Property

        Public Function IsSponsorLogoURLNull() As Boolean
            Return Me.IsNull(Me.tableEventSponsors.SponsorLogoURLColumn)
        End Function

        Public Sub SetSponsorLogoURLNull()
            Me(Me.tableEventSponsors.SponsorLogoURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SponsorWebsite() As String
            Get
                Try
                    Return CType(Me(Me.tableEventSponsors.SponsorWebsiteColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SponsorWebsite' in table 'EventSponsors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSponsors.SponsorWebsiteColumn) = value
            End Set
        End Property

        Public Function IsSponsorWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableEventSponsors.SponsorWebsiteColumn)
        End Function

        Public Sub SetSponsorWebsiteNull()
            Me(Me.tableEventSponsors.SponsorWebsiteColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SponsorName() As String
            Get
                Try
                    Return CType(Me(Me.tableEventSponsors.SponsorNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SponsorName' in table 'EventSponsors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSponsors.SponsorNameColumn) = value
            End Set
        End Property

        Public Function IsSponsorNameNull() As Boolean
            Return Me.IsNull(Me.tableEventSponsors.SponsorNameColumn)
        End Function

        Public Sub SetSponsorNameNull()
            Me(Me.tableEventSponsors.SponsorNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SponsorID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableEventSponsors.SponsorIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SponsorID' in table 'EventSponsors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSponsors.SponsorIDColumn) = value
            End Set
        End Property

        Public Function IsSponsorIDNull() As Boolean
            Return Me.IsNull(Me.tableEventSponsors.SponsorIDColumn)
        End Function

        Public Sub SetSponsorIDNull()
            Me(Me.tableEventSponsors.SponsorIDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
