' Holds one MemberActivity row as fields and writes it to the database through IG_Data, using a
' connection and transaction the caller supplies. Text setters store each value already wrapped in
' quotes with apostrophes doubled. The insert and update methods paste those stored strings
' straight into their SQL, so getters return the quoted form rather than the raw input.
' InsertActivity and UpdateMemberActivity first clear PrimaryEntity on the profile's rows when
' this row claims it, then write every field. DeleteActivity needs ActivityID, which
' InsertActivity fills from IG_Data's insert result, while InactivateMemberActivity and the
' profile check work from their arguments instead.
Imports System
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Globalization
Imports System.Configuration


Public Class IG_MemberActivity
    Inherits System.ComponentModel.Component


#Region " Component Designer generated code "

    ''' <summary>
    ''' Adds the component to the container, so disposing the container also disposes this object.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' InitializeComponent also switches the current thread's culture to en-US, which affects all
    ''' later culture-sensitive formatting on that thread, not just this object.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Dim AppSettings As New System.Configuration.AppSettingsReader

        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection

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

    ''' <summary>
    ''' Text fields hold ready-made SQL literals: the default "''" is a quoted empty string, so an
    ''' unset field is written as an empty string value.
    ''' </summary>
    Private mstr_Descr As String = "''"
    Private mint_ActivityID As Integer = 0
    ''' <summary>
    ''' DateCreated, DateChanged and ActivityDate default to a truly empty string, unlike the other
    ''' text fields. Each must be assigned before InsertActivity builds its VALUES list, and
    ''' DateChanged and ActivityDate before UpdateMemberActivity; otherwise that position in the SQL
    ''' is blank.
    ''' </summary>
    Private mstr_DateCreated As String = ""
    Private mstr_DateChanged As String = ""
    Private mstr_ActivityType As String = "''"
    Private mstr_ChangedBy As String = "''"
    Private mstr_ActivityDate As String = ""
    ''' <summary>
    ''' Integer fields go into the SQL unquoted through ToString. ProfileID also scopes the
    ''' PrimaryEntity reset, so it must be set before saving a row that claims PrimaryEntity.
    ''' </summary>
    Private mint_ProfileID As Integer = 0
    Private mint_ActivityTypeID As Integer = 0
    Private mint_EntityID As Integer = 0
    Private mstr_ExternalID As String = "''"
    Private mint_PrimaryEntity As Integer = 0
    Private mint_Member As Integer = 0
    Private mint_Prospect As Integer = 0
    Private mstr_Source As String = "''"
    Private mstr_Status As String = "''"
    Private mstr_MemberSince As String = "''"
    Private mstr_ActivityStartDate As String = "''"
    Private mstr_ActivityEndDate As String = "''"
    Private mint_BillingID As Integer = 0
    Private mint_Inactive As Integer = 0
    ''' <summary>
    ''' Already a quoted literal, so an activity that was never inactivated still sends this value
    ''' for DateInactive on insert and update.
    ''' </summary>
    Private mstr_DateInactive As String = "'1/1/1900'"
    Private mstr_ActivityValue As String = "''"


    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            ' Example: assigning "Bob's shop" stores 'Bob''s shop' with outer quotes, and the
            ' getter returns that stored form. Reading a property and assigning it back therefore
            ' quotes it a second time.
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Filled by InsertActivity from IG_Data's insert result. UpdateMemberActivity and
    ''' DeleteActivity use it as their WHERE key.
    ''' </summary>
    Public Property ActivityID() As Integer
        Get
            Return mint_ActivityID
        End Get
        Set(ByVal Value As Integer)
            mint_ActivityID = Value
        End Set
    End Property

    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property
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
    Public Property ActivityDate() As String
        Get
            Return mstr_ActivityDate
        End Get
        Set(ByVal Value As String)
            mstr_ActivityDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ActivityType() As String
        Get
            Return mstr_ActivityType
        End Get
        Set(ByVal Value As String)
            mstr_ActivityType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ActivityTypeID() As Integer
        Get
            Return mint_ActivityTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_ActivityTypeID = Value
        End Set
    End Property
    Public Property EntityID() As Integer
        Get
            Return mint_EntityID
        End Get
        Set(ByVal Value As Integer)
            mint_EntityID = Value
        End Set
    End Property
    Public Property ExternalID() As String
        Get
            Return mstr_ExternalID
        End Get
        Set(ByVal Value As String)
            mstr_ExternalID = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property PrimaryEntity() As Integer
        Get
            Return mint_PrimaryEntity
        End Get
        Set(ByVal Value As Integer)
            mint_PrimaryEntity = Value
        End Set
    End Property
    Public Property Member() As Integer
        Get
            Return mint_Member
        End Get
        Set(ByVal Value As Integer)
            mint_Member = Value
        End Set
    End Property
    Public Property Prospect() As Integer
        Get
            Return mint_Prospect
        End Get
        Set(ByVal Value As Integer)
            mint_Prospect = Value
        End Set
    End Property
    Public Property Source() As String
        Get
            Return mstr_Source
        End Get
        Set(ByVal Value As String)
            mstr_Source = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Status() As String
        Get
            Return mstr_Status
        End Get
        Set(ByVal Value As String)
            mstr_Status = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property MemberSince() As String
        Get
            Return mstr_MemberSince
        End Get
        Set(ByVal Value As String)
            mstr_MemberSince = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ActivityStartDate() As String
        Get
            Return mstr_ActivityStartDate
        End Get
        Set(ByVal Value As String)
            mstr_ActivityStartDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ActivityEndDate() As String
        Get
            Return mstr_ActivityEndDate
        End Get
        Set(ByVal Value As String)
            mstr_ActivityEndDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property BillingID() As Integer
        Get
            Return mint_BillingID
        End Get
        Set(ByVal Value As Integer)
            mint_BillingID = Value
        End Set
    End Property
    Public Property Inactive() As Integer
        Get
            Return mint_Inactive
        End Get
        Set(ByVal Value As Integer)
            mint_Inactive = Value
        End Set
    End Property
    Public Property DateInactive() As String
        Get
            Return mstr_DateInactive
        End Get
        Set(ByVal Value As String)
            mstr_DateInactive = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ActivityValue() As String
        Get
            Return mstr_ActivityValue
        End Get
        Set(ByVal Value As String)
            mstr_ActivityValue = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' The caller's connection and transaction are passed to each IG_Data call here, both for the
    ''' PrimaryEntity reset and for the insert.
    ''' </summary>
    Public Sub InsertActivity(ByVal TransactionConnection As System.Data.SqlClient.SqlConnection, ByVal TransactionObject As System.Data.SqlClient.SqlTransaction)
        Dim SQLstr As String

        If mstr_ActivityType.Replace("'", "").Trim = "''" Then
            Throw New Exception("ActivityType may not be blank")
        End If

        Try
            Dim lobj_Data As New IG_Data("")

            ' The reset clears PrimaryEntity on every existing row for this ProfileID, and it must
            ' run before the insert, since running it after would also clear the new row. Example:
            ' profile 42 has rows A with 1 and B with 0; inserting C with PrimaryEntity 1 leaves A
            ' 0, B 0 and C 1. With PrimaryEntity 0 nothing is reset.
            If mint_PrimaryEntity > 0 Then
                'if there are now entities that this activity is for
                'then make sure to set primaryentity to 0 on  this new activity
                'and then check to see if there is an activity with primaryEntity marked true for this prospect already
                'if so, set it to false
                lobj_Data.ExecuteUpdateCommand("Update MemberActivity Set PrimaryEntity = 0 Where ProfileID = " & mint_ProfileID.ToString, TransactionConnection, TransactionObject)
            End If
            ' The column list and the value list must match one for one. Text fields are
            ' concatenated without added quotes because their setters already supplied them, and
            ' integers are unquoted. DateCreated is written only here, never by
            ' UpdateMemberActivity.
            SQLstr = "Insert Into MemberActivity" & _
            "(ProfileID, ActivityTypeID, ActivityType, ActivityDate, Descr, DateCreated, DateChanged, ChangedBy, " & _
            "EntityID, ExternalID, PrimaryEntity, Member, Prospect, Source, Status, MemberSince, ActivityStartDate, ActivityEndDate, BillingID, Inactive, DateInactive, ActivityValue" & _
             ")" & _
            "VALUES" & _
            "(" & mint_ProfileID.ToString & ", " & mint_ActivityTypeID.ToString & ", " & _
            "" & mstr_ActivityType & ", " & _
            "" & mstr_ActivityDate & ", " & _
            "" & mstr_Descr & ", " & _
            "" & mstr_DateCreated & ", " & _
            "" & mstr_DateChanged & ", " & _
            "" & mstr_ChangedBy & ", " & _
            "" & mint_EntityID.ToString & ", " & _
            "" & mstr_ExternalID & ", " & _
            "" & mint_PrimaryEntity.ToString & ", " & _
            "" & mint_Member.ToString & ", " & _
            "" & mint_Prospect.ToString & ", " & _
            "" & mstr_Source & ", " & _
            "" & mstr_Status & ", " & _
            "" & mstr_MemberSince & ", " & _
            "" & mstr_ActivityStartDate & ", " & _
            "" & mstr_ActivityEndDate & ", " & _
            "" & mint_BillingID.ToString & ", " & _
            "" & mint_Inactive.ToString & ", " & _
            "" & mstr_DateInactive & ", " & _
            "" & mstr_ActivityValue & _
            ")"

            ' The value IG_Data returns from the insert becomes ActivityID, so a later
            ' UpdateMemberActivity or DeleteActivity on this same object targets that value.
            mint_ActivityID = lobj_Data.ExecuteInsertCommand(SQLstr, TransactionConnection, TransactionObject)
            lobj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column except ActivityID and DateCreated for the row whose ActivityID
    ''' matches. There is no check on ActivityID, so with the default 0 the WHERE clause targets
    ''' ActivityID = 0.
    ''' </summary>
    Public Sub UpdateMemberActivity(ByVal TransactionConnection As System.Data.SqlClient.SqlConnection, ByVal TransactionObject As System.Data.SqlClient.SqlTransaction)

        Try
            Dim lobj_Data As New IG_Data("")

            ' This is the same reset as in InsertActivity, and it also clears this row. While
            ' ProfileID is unchanged, the update below writes PrimaryEntity back from the field,
            ' leaving this row as the profile's only flagged one.
            If mint_PrimaryEntity > 0 Then
                'if there are now entities that this activity is for
                'then make sure to set primaryentity to 0 on  this new activity
                'and then check to see if there is an activity with primaryEntity marked true for this prospect already
                'if so, set it to false
                lobj_Data.ExecuteUpdateCommand("Update MemberActivity Set PrimaryEntity = 0 Where ProfileID = " & mint_ProfileID.ToString, TransactionConnection, TransactionObject)
            End If

            lobj_Data.ExecuteUpdateCommand("Update MemberActivity Set ProfileID = " & mint_ProfileID.ToString & " , " & _
            "ActivityTypeID = " & mint_ActivityTypeID.ToString & " , " & _
            "ActivityType = " & mstr_ActivityType & " , " & _
            "ActivityDate = " & mstr_ActivityDate & " , " & _
            "Descr = " & mstr_Descr & " , " & _
            "DateChanged = " & mstr_DateChanged & " , " & _
            "ChangedBy = " & mstr_ChangedBy & " , " & _
            "EntityID = " & mint_EntityID.ToString & " , " & _
            "ExternalID = " & mstr_ExternalID & " , " & _
            "PrimaryEntity = " & mint_PrimaryEntity.ToString & " , " & _
            "Member = " & mint_Member.ToString & " , " & _
            "Prospect = " & mint_Prospect.ToString & " , " & _
            "Source = " & mstr_Source & " , " & _
            "Status = " & mstr_Status & " , " & _
            "MemberSince = " & mstr_MemberSince & " , " & _
            "ActivityStartDate = " & mstr_ActivityStartDate & " , " & _
            "ActivityEndDate = " & mstr_ActivityEndDate & ", " & _
            "BillingID = " & mint_BillingID.ToString & ", " & _
            "Inactive = " & mint_Inactive.ToString & ", " & _
            "DateInactive = " & mstr_DateInactive & ", " & _
            "ActivityValue = " & mstr_ActivityValue & " " & _
            "Where ActivityID = " & mint_ActivityID.ToString, TransactionConnection, TransactionObject)
            lobj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteActivity(ByVal TransactionConnection As System.Data.SqlClient.SqlConnection, ByVal TransactionObject As System.Data.SqlClient.SqlTransaction)
        Dim SqlStr As String

        ' Refusing 0 stops the delete from running against the default, unassigned ID.
        If mint_ActivityID = 0 Then
            Throw New Exception("ActivityID Property Must Be set")
        End If

        Try
            Dim lobj_Data As New IG_Data("")

            SqlStr = " Delete From MemberActivity" & _
          " Where ActivityID = " & mint_ActivityID.ToString
            lobj_Data.ExecuteDeleteCommand(SqlStr, TransactionConnection, TransactionObject)
            lobj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Works from its arguments, not the object's fields. The date text is quoted here because it
    ''' never passed through a property setter, DateChanged comes from the server clock through
    ''' GetDate(), and ChangedBy is the application's current user name with apostrophes doubled.
    ''' </summary>
    Public Sub InactivateMemberActivity(ByVal iActivityID As Integer, ByVal sDateInactive As String)
        ' Any exception is caught and discarded, so the caller gets no sign of whether the row was
        ' updated.
        Try
            Dim lobj_Data As New IG_Data("")

            ' Nothing is passed for both connection and transaction, so this statement is not
            ' given any caller transaction.
            lobj_Data.ExecuteUpdateCommand("Update MemberActivity " & _
            "Set Inactive = 1, " & _
            "DateInactive = '" & Replace(sDateInactive, "'", "''") & "', " & _
            "DateChanged = GetDate(), " & _
            "ChangedBy = '" & BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username.Replace("'", "''") & "' " & _
            "Where ActivityID = " & iActivityID.ToString, Nothing, Nothing)
            lobj_Data.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Counts this profile's active rows (Inactive = 0) whose activity type has AddCode or DropCode
    ''' set to 1, and returns True when the count is above zero. Example: an inactive row of an
    ''' AddCode type plus an active row whose type has only ChangeCode set give a count of 0, so the
    ''' result is False.
    ''' </summary>
    Public Function ProfileHasActivityRecordThatRequiresThemToHaveTheMemberProfileFlag(ByVal iProfileID As Integer, ByVal TransactionConnection As System.Data.SqlClient.SqlConnection, ByVal TransactionObject As System.Data.SqlClient.SqlTransaction) As Boolean
        Dim bvalue As Boolean = False
        Try
            Dim lobj_Data As New IG_Data("")

            ' The scalar result is converted with CType to Integer before it is compared with
            ' zero.
            If CType(lobj_Data.ExecuteScalarCommand("Select Count(*) " & _
                "From MemberActivity " & _
                "Inner Join MemberActivityType On MemberActivity.ActivityTypeID = MemberActivityType.ActivityTypeID  " & _
                "Where ProfileID = " & iProfileID.ToString & " " & _
                "AND Inactive = 0 " & _
                "AND (MemberActivityType.AddCode = 1 or MemberActivityType.DropCode = 1)", IG_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject), Integer) > 0 Then
                bvalue = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return bvalue
    End Function

End Class
