''' <summary>
''' Typed DataSet over Profile as LoadDynamicProfileDataSetIfNeeded fills it: the main contact's
''' fields first, then Profile.*, keyed by ProfileID so the merge can Find a recipient's row.
''' Profile columns other than those declared here arrive untyped with the fill.
''' </summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategory("code")>
Partial Public Class dsProfile
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Bound in the constructor and bound again in Clone; the Profile property returns it.
    ''' </summary>
    Private tableProfile As ProfileDataTable

    ''' <summary>
    ''' One table per instance, so Tables("Profile") and the Profile property are the same object
    ''' until Clone binds a copy.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsProfile"
        Me.tableProfile = New ProfileDataTable
        Me.Tables.Add(Me.tableProfile)
    End Sub

    ''' <summary>
    ''' Returns the field directly, which stays correct only while Clone keeps the field pointed at
    ''' the table in Tables.
    ''' </summary>
    Public ReadOnly Property Profile() As ProfileDataTable
        Get
            Return Me.tableProfile
        End Get
    End Property

    ''' <summary>
    ''' The base Clone produces new table objects through CreateInstance. Looking the copy up by
    ''' name binds the field to it, and the CType holds because CreateInstance keeps the copy a
    ''' ProfileDataTable.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsProfile = CType(MyBase.Clone, dsProfile)
        cln.tableProfile = CType(cln.Tables("Profile"), ProfileDataTable)
        Return cln
    End Function

    Partial Public Class ProfileDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' A fill matches columns by name, so the order here only sets positions.
        ''' MainContactProfileID is 0, the three main-contact strings are 1 to 3, ProfileID is 4,
        ''' and FirstName through Password are 5 to 20, 21 declared columns in all.
        ''' </summary>
        Public Sub New()
            MyBase.New("Profile")
            Me.Columns.Add("MainContactProfileID", GetType(Integer))
            For Each sName As String In New String() {"MainContactFirstName", "MainContactLastName", "MainContactEmail"}
                Me.Columns.Add(sName, GetType(String))
            Next
            Dim colProfileID As DataColumn = Me.Columns.Add("ProfileID", GetType(Integer))
            ' Rows made locally take ProfileID -1, then -2, and so on, so they never share a key
            ' with each other. Filled rows keep the ProfileID the query returns.
            colProfileID.AutoIncrement = True
            colProfileID.AutoIncrementSeed = -1
            colProfileID.AutoIncrementStep = -1
            ' With ProfileID as the key, Profile.Rows.Find(profileID) returns the row, or Nothing
            ' when no row has that ID. A fill that returns a ProfileID already present updates
            ' that row instead of adding one, so two result rows with the same ProfileID leave a
            ' single row holding the later values.
            Me.PrimaryKey = New DataColumn() {colProfileID}
            For Each sName As String In New String() {"FirstName", "LastName", "Address1", "Address2", "City", "State", "Zip", "WorkPhone", "HomePhone", "Fax", "Email", "Website", "ReportName", "ASF", "UserName", "Password"}
                Me.Columns.Add(sName, GetType(String))
            Next
        End Sub

        ''' <summary>
        ''' A typed wrapper over NewRow. The row it returns is detached until Profile.Rows.Add, so
        ''' Find cannot see it before that.
        ''' </summary>
        Public Function NewProfileRow() As ProfileRow
            Return CType(Me.NewRow, ProfileRow)
        End Function

        ''' <summary>
        ''' DataTable.Clone and Copy create their new table here, which keeps a cloned table a
        ''' ProfileDataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProfileDataTable
        End Function

        ''' <summary>
        ''' NewRow, NewProfileRow and fills all build their rows here, so each row in the table
        ''' casts to ProfileRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ProfileRow(builder)
        End Function

        ''' <summary>
        ''' Lets the table build arrays of ProfileRow, such as the result of Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ProfileRow)
        End Function
    End Class

    Partial Public Class ProfileRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Rows are made only by the table, through NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' The Integer cast throws InvalidCastException when the column holds DBNull, so callers
        ''' test IsNull("MainContactProfileID") before reading.
        ''' </summary>
        Public Property MainContactProfileID() As Integer
            Get
                Return CType(Me("MainContactProfileID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MainContactProfileID") = value
            End Set
        End Property

        ''' <summary>
        ''' The MainContact columns are separate from the profile's own FirstName, LastName and
        ''' Email. Reading one of them never returns the other's value.
        ''' </summary>
        Public Property MainContactFirstName() As String
            Get
                Return CType(Me("MainContactFirstName"), String)
            End Get
            Set(ByVal value As String)
                Me("MainContactFirstName") = value
            End Set
        End Property

        Public Property MainContactLastName() As String
            Get
                Return CType(Me("MainContactLastName"), String)
            End Get
            Set(ByVal value As String)
                Me("MainContactLastName") = value
            End Set
        End Property

        Public Property MainContactEmail() As String
            Get
                Return CType(Me("MainContactEmail"), String)
            End Get
            Set(ByVal value As String)
                Me("MainContactEmail") = value
            End Set
        End Property

        ''' <summary>
        ''' Like every string getter here, this casts directly: a DBNull column throws
        ''' InvalidCastException instead of returning Nothing or an empty string.
        ''' </summary>
        Public Property FirstName() As String
            Get
                Return CType(Me("FirstName"), String)
            End Get
            Set(ByVal value As String)
                Me("FirstName") = value
            End Set
        End Property

        Public Property LastName() As String
            Get
                Return CType(Me("LastName"), String)
            End Get
            Set(ByVal value As String)
                Me("LastName") = value
            End Set
        End Property

        Public Property Address1() As String
            Get
                Return CType(Me("Address1"), String)
            End Get
            Set(ByVal value As String)
                Me("Address1") = value
            End Set
        End Property

        Public Property Address2() As String
            Get
                Return CType(Me("Address2"), String)
            End Get
            Set(ByVal value As String)
                Me("Address2") = value
            End Set
        End Property

        Public Property City() As String
            Get
                Return CType(Me("City"), String)
            End Get
            Set(ByVal value As String)
                Me("City") = value
            End Set
        End Property

        Public Property State() As String
            Get
                Return CType(Me("State"), String)
            End Get
            Set(ByVal value As String)
                Me("State") = value
            End Set
        End Property

        Public Property Zip() As String
            Get
                Return CType(Me("Zip"), String)
            End Get
            Set(ByVal value As String)
                Me("Zip") = value
            End Set
        End Property

        Public Property WorkPhone() As String
            Get
                Return CType(Me("WorkPhone"), String)
            End Get
            Set(ByVal value As String)
                Me("WorkPhone") = value
            End Set
        End Property

        Public Property HomePhone() As String
            Get
                Return CType(Me("HomePhone"), String)
            End Get
            Set(ByVal value As String)
                Me("HomePhone") = value
            End Set
        End Property

        Public Property Fax() As String
            Get
                Return CType(Me("Fax"), String)
            End Get
            Set(ByVal value As String)
                Me("Fax") = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Return CType(Me("Email"), String)
            End Get
            Set(ByVal value As String)
                Me("Email") = value
            End Set
        End Property

        Public Property Website() As String
            Get
                Return CType(Me("Website"), String)
            End Get
            Set(ByVal value As String)
                Me("Website") = value
            End Set
        End Property

        Public Property ReportName() As String
            Get
                Return CType(Me("ReportName"), String)
            End Get
            Set(ByVal value As String)
                Me("ReportName") = value
            End Set
        End Property

        Public Property ASF() As String
            Get
                Return CType(Me("ASF"), String)
            End Get
            Set(ByVal value As String)
                Me("ASF") = value
            End Set
        End Property

        Public Property UserName() As String
            Get
                Return CType(Me("UserName"), String)
            End Get
            Set(ByVal value As String)
                Me("UserName") = value
            End Set
        End Property

        Public Property Password() As String
            Get
                Return CType(Me("Password"), String)
            End Get
            Set(ByVal value As String)
                Me("Password") = value
            End Set
        End Property
    End Class

End Class
