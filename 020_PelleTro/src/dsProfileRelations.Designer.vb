Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsProfileRelations (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the ProfileRelations table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsProfileRelations")> _
Partial Public Class dsProfileRelations
    Inherits Global.System.Data.DataSet

    Private tableProfileRelations As ProfileRelationsDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsProfileRelations"
        Me.tableProfileRelations = New ProfileRelationsDataTable()
        MyBase.Tables.Add(Me.tableProfileRelations)
    End Sub

    Public ReadOnly Property ProfileRelations() As ProfileRelationsDataTable
        Get
            Return Me.tableProfileRelations
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsProfileRelations = CType(MyBase.Clone, dsProfileRelations)
        cln.tableProfileRelations = CType(cln.Tables("ProfileRelations"), ProfileRelationsDataTable)
        Return cln
    End Function

    Partial Public Class ProfileRelationsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnProfileID As Global.System.Data.DataColumn
        Private columnRelProfileID As Global.System.Data.DataColumn
        Private columnRelationType As Global.System.Data.DataColumn
        Private columnInvRelationType As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnMainContact As Global.System.Data.DataColumn
        Private columnReceivesCommunication As Global.System.Data.DataColumn
        Private columnTitle As Global.System.Data.DataColumn
        Private columnRoleID As Global.System.Data.DataColumn
        Private columnRelationTypeID As Global.System.Data.DataColumn
        Private columnInvRelationTypeID As Global.System.Data.DataColumn
        Private columnBillingContact As Global.System.Data.DataColumn
        Private columnRelationID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ProfileRelations"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        Public ReadOnly Property RelProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelProfileID
            End Get
        End Property

        Public ReadOnly Property RelationTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelationType
            End Get
        End Property

        Public ReadOnly Property InvRelationTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvRelationType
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

        Public ReadOnly Property MainContactColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainContact
            End Get
        End Property

        Public ReadOnly Property ReceivesCommunicationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceivesCommunication
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTitle
            End Get
        End Property

        Public ReadOnly Property RoleIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRoleID
            End Get
        End Property

        Public ReadOnly Property RelationTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelationTypeID
            End Get
        End Property

        Public ReadOnly Property InvRelationTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvRelationTypeID
            End Get
        End Property

        Public ReadOnly Property BillingContactColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillingContact
            End Get
        End Property

        Public ReadOnly Property RelationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelationID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ProfileRelationsRow
            Get
                Return CType(Me.Rows(index), ProfileRelationsRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddProfileRelationsRow(ByVal row As ProfileRelationsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewProfileRelationsRow() As ProfileRelationsRow
            Return CType(Me.NewRow, ProfileRelationsRow)
        End Function

        Public Sub RemoveProfileRelationsRow(ByVal row As ProfileRelationsRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByRelationID(ByVal RelationID As Integer) As ProfileRelationsRow
            Return CType(Me.Rows.Find(New Object() {RelationID}), ProfileRelationsRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProfileRelationsDataTable = CType(MyBase.Clone, ProfileRelationsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProfileRelationsDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnRelProfileID = MyBase.Columns("RelProfileID")
            Me.columnRelationType = MyBase.Columns("RelationType")
            Me.columnInvRelationType = MyBase.Columns("InvRelationType")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnMainContact = MyBase.Columns("MainContact")
            Me.columnReceivesCommunication = MyBase.Columns("ReceivesCommunication")
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnRoleID = MyBase.Columns("RoleID")
            Me.columnRelationTypeID = MyBase.Columns("RelationTypeID")
            Me.columnInvRelationTypeID = MyBase.Columns("InvRelationTypeID")
            Me.columnBillingContact = MyBase.Columns("BillingContact")
            Me.columnRelationID = MyBase.Columns("RelationID")
        End Sub

        Private Sub InitClass()
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnRelProfileID = New Global.System.Data.DataColumn("RelProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelProfileID)
            Me.columnRelationType = New Global.System.Data.DataColumn("RelationType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelationType)
            Me.columnInvRelationType = New Global.System.Data.DataColumn("InvRelationType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvRelationType)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnMainContact = New Global.System.Data.DataColumn("MainContact", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainContact)
            Me.columnReceivesCommunication = New Global.System.Data.DataColumn("ReceivesCommunication", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceivesCommunication)
            Me.columnTitle = New Global.System.Data.DataColumn("Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitle)
            Me.columnRoleID = New Global.System.Data.DataColumn("RoleID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRoleID)
            Me.columnRelationTypeID = New Global.System.Data.DataColumn("RelationTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelationTypeID)
            Me.columnInvRelationTypeID = New Global.System.Data.DataColumn("InvRelationTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvRelationTypeID)
            Me.columnBillingContact = New Global.System.Data.DataColumn("BillingContact", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillingContact)
            Me.columnRelationID = New Global.System.Data.DataColumn("RelationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelationID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnRelationID}, true))
            Me.columnProfileID.DefaultValue = CType(0,Integer)
            Me.columnRelProfileID.DefaultValue = CType(0,Integer)
            Me.columnRelationType.DefaultValue = ""
            Me.columnInvRelationType.DefaultValue = ""
            Me.columnMainContact.DefaultValue = CType(false,Boolean)
            Me.columnReceivesCommunication.DefaultValue = CType(false,Boolean)
            Me.columnTitle.DefaultValue = ""
            Me.columnRoleID.DefaultValue = CType(0,Integer)
            Me.columnRelationTypeID.DefaultValue = CType(0,Integer)
            Me.columnInvRelationTypeID.DefaultValue = CType(0,Integer)
            Me.columnBillingContact.DefaultValue = CType(false,Boolean)
            Me.columnRelationID.AutoIncrement = true
            Me.columnRelationID.AutoIncrementSeed = -1
            Me.columnRelationID.AutoIncrementStep = -1
            Me.columnRelationID.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ProfileRelationsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ProfileRelationsRow)
        End Function
    End Class

    Partial Public Class ProfileRelationsRow
        Inherits Global.System.Data.DataRow

        Private tableProfileRelations As ProfileRelationsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProfileRelations = CType(Me.Table, ProfileRelationsDataTable)
        End Sub

        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfileRelations.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'ProfileRelations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileRelations.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableProfileRelations.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RelProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfileRelations.RelProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RelProfileID' in table 'ProfileRelations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileRelations.RelProfileIDColumn) = value
            End Set
        End Property

        Public Function IsRelProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.RelProfileIDColumn)
        End Function

        Public Sub SetRelProfileIDNull()
            Me(Me.tableProfileRelations.RelProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RelationType() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileRelations.RelationTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RelationType' in table 'ProfileRelations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileRelations.RelationTypeColumn) = value
            End Set
        End Property

        Public Function IsRelationTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.RelationTypeColumn)
        End Function

        Public Sub SetRelationTypeNull()
            Me(Me.tableProfileRelations.RelationTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property InvRelationType() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileRelations.InvRelationTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvRelationType' in table 'ProfileRelations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileRelations.InvRelationTypeColumn) = value
            End Set
        End Property

        Public Function IsInvRelationTypeNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.InvRelationTypeColumn)
        End Function

        Public Sub SetInvRelationTypeNull()
            Me(Me.tableProfileRelations.InvRelationTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableProfileRelations.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'ProfileRelations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileRelations.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableProfileRelations.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableProfileRelations.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'ProfileRelations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileRelations.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableProfileRelations.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MainContact() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableProfileRelations.MainContactColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainContact' in table 'ProfileRelations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileRelations.MainContactColumn) = value
            End Set
        End Property

        Public Function IsMainContactNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.MainContactColumn)
        End Function

        Public Sub SetMainContactNull()
            Me(Me.tableProfileRelations.MainContactColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ReceivesCommunication() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableProfileRelations.ReceivesCommunicationColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceivesCommunication' in table 'ProfileRelations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileRelations.ReceivesCommunicationColumn) = value
            End Set
        End Property

        Public Function IsReceivesCommunicationNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.ReceivesCommunicationColumn)
        End Function

        Public Sub SetReceivesCommunicationNull()
            Me(Me.tableProfileRelations.ReceivesCommunicationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Title() As String
            Get
                Try
                    Return CType(Me(Me.tableProfileRelations.TitleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Title' in table 'ProfileRelations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileRelations.TitleColumn) = value
            End Set
        End Property

        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.TitleColumn)
        End Function

        Public Sub SetTitleNull()
            Me(Me.tableProfileRelations.TitleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RoleID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfileRelations.RoleIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RoleID' in table 'ProfileRelations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileRelations.RoleIDColumn) = value
            End Set
        End Property

        Public Function IsRoleIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.RoleIDColumn)
        End Function

        Public Sub SetRoleIDNull()
            Me(Me.tableProfileRelations.RoleIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RelationTypeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfileRelations.RelationTypeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RelationTypeID' in table 'ProfileRelations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileRelations.RelationTypeIDColumn) = value
            End Set
        End Property

        Public Function IsRelationTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.RelationTypeIDColumn)
        End Function

        Public Sub SetRelationTypeIDNull()
            Me(Me.tableProfileRelations.RelationTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property InvRelationTypeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfileRelations.InvRelationTypeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvRelationTypeID' in table 'ProfileRelations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileRelations.InvRelationTypeIDColumn) = value
            End Set
        End Property

        Public Function IsInvRelationTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.InvRelationTypeIDColumn)
        End Function

        Public Sub SetInvRelationTypeIDNull()
            Me(Me.tableProfileRelations.InvRelationTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property BillingContact() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableProfileRelations.BillingContactColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillingContact' in table 'ProfileRelations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileRelations.BillingContactColumn) = value
            End Set
        End Property

        Public Function IsBillingContactNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.BillingContactColumn)
        End Function

        Public Sub SetBillingContactNull()
            Me(Me.tableProfileRelations.BillingContactColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RelationID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProfileRelations.RelationIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RelationID' in table 'ProfileRelations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfileRelations.RelationIDColumn) = value
            End Set
        End Property

        Public Function IsRelationIDNull() As Boolean
            Return Me.IsNull(Me.tableProfileRelations.RelationIDColumn)
        End Function

        Public Sub SetRelationIDNull()
            Me(Me.tableProfileRelations.RelationIDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
