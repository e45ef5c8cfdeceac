' Stores pairs of relation types in the RelationType table, where each relation has an inverse
' relation and each row of a pair holds the other row's ID in InvRelationTypeID. The String
' property setters store their values as quoted SQL literals, and the save methods concatenate
' those literals straight into INSERT and UPDATE text. InsertCode creates both rows of a pair and
' links them to each other. UpdateCode and DeleteCode take one ID and also reach its partner row.
' The lookup functions read single columns by ID. Every method shares the one SqlCommand1, which
' is bound to SqlConnection1, and opens and closes that connection itself.
Option Strict On
Option Explicit On
Option Compare Binary

Imports System.Configuration
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Mail
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Text
Imports BelreNo
Imports BelreNo.WC_Global

Public Class IG_RelationType
    Inherits System.ComponentModel.Component

    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    ''' <summary>
    ''' The "''" default is the quoted empty literal, and it also marks the code as not set for
    ''' InsertCode. Assigning an empty string through the property produces the same "''", so an
    ''' empty code also counts as not set.
    ''' </summary>
    Private mstr_RelationType As String = "''"
    ''' <summary>
    ''' Unlike the code fields, the description and date fields start as Nothing rather than a
    ''' quoted literal, and they are concatenated into the SQL as whatever text they hold.
    ''' </summary>
    Private mstr_RelationTypeDescr As String
    Private mstr_InvRelationType As String = "''"
    Private mstr_InvRelationTypeDescr As String
    Private mstr_DateCreated As String
    Private mstr_DateChanged As String
    ''' <summary>
    ''' InsertCode fills this with the identity of the new forward row. UpdateCode and DeleteCode
    ''' take the ID as a parameter and don't read this field.
    ''' </summary>
    Private mint_RelationTypeID As Integer = 0
    Private mint_PrimaryRelation As Integer = 0
    Private mstr_CodeOLD As String = "''"
    Private mstr_CodeInvOLD As String = "''"
    ''' <summary>
    ''' This value is written into the forward row on insert. It is then replaced, both in memory
    ''' and in the table, by the identity of the inverse row once that row exists.
    ''' </summary>
    Private mint_InvRelationTypeID As Integer = 0
    Private mint_ViewMembersOnly As Int32 = 0
    Private mbol_IsPublic As Boolean

#Region " Component Designer generated code "

    ''' <summary>
    ''' Because the component adds itself to the container, disposing the container also disposes
    ''' this component.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' Each instance switches the current thread's culture to en-US in InitializeComponent. It also
    ''' reads the connection string from WC_ApplicationManager.ApplicationInstance once, at
    ''' construction.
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

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it 
    'using the code editor.
    <DebuggerStepThrough()>
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim AppReader As New System.Configuration.AppSettingsReader()

        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()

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

    Public Property RelationType() As String
        Set(Value As String)
            ' The value is stored as a ready-to-paste SQL string literal: quotes are doubled and
            ' the whole value is wrapped in quotes, so O'Hara becomes 'O''Hara'. The getter
            ' returns this quoted form, not the raw value, and the other String properties here
            ' follow the same pattern.
            mstr_RelationType = "'" & Microsoft.VisualBasic.Replace(Value, "'", "''") & "'"
        End Set
        Get
            Return mstr_RelationType
        End Get
    End Property

    Public Property RelationTypeDescr() As String
        Set(Value As String)
            mstr_RelationTypeDescr = "'" & Microsoft.VisualBasic.Replace(Value, "'", "''") & "'"
        End Set
        Get
            Return mstr_RelationTypeDescr
        End Get
    End Property

    Public Property InvRelationType() As String
        Set(Value As String)
            mstr_InvRelationType = "'" & Microsoft.VisualBasic.Replace(Value, "'", "''") & "'"
        End Set
        Get
            Return mstr_InvRelationType
        End Get
    End Property

    Public Property InvRelationTypeDescr() As String
        Set(Value As String)
            mstr_InvRelationTypeDescr = "'" & Microsoft.VisualBasic.Replace(Value, "'", "''") & "'"
        End Set
        Get
            Return mstr_InvRelationTypeDescr
        End Get
    End Property

    Public Property DateCreated() As String
        Set(Value As String)
            mstr_DateCreated = "'" & Microsoft.VisualBasic.Replace(Value, "'", "''") & "'"
        End Set
        Get
            Return mstr_DateCreated
        End Get
    End Property

    Public Property DateChanged() As String
        Set(Value As String)
            mstr_DateChanged = "'" & Microsoft.VisualBasic.Replace(Value, "'", "''") & "'"
        End Set
        Get
            Return mstr_DateChanged
        End Get
    End Property

    Public Property RelationTypeID() As Integer
        Set(Value As Integer)
            mint_RelationTypeID = Value
        End Set
        Get
            Return mint_RelationTypeID
        End Get
    End Property

    Public Property PrimaryRelation() As Integer
        Set(Value As Integer)
            mint_PrimaryRelation = Value
        End Set
        Get
            Return mint_PrimaryRelation
        End Get
    End Property

    Public Property CodeOLD() As String
        Set(Value As String)
            mstr_CodeOLD = "'" & Microsoft.VisualBasic.Replace(Value, "'", "''") & "'"
        End Set
        Get
            Return mstr_CodeOLD
        End Get
    End Property

    Public Property CodeInvOLD() As String
        Set(Value As String)
            mstr_CodeInvOLD = "'" & Microsoft.VisualBasic.Replace(Value, "'", "''") & "'"
        End Set
        Get
            Return mstr_CodeInvOLD
        End Get
    End Property

    Public Property InvRelationTypeID() As Integer
        Set(Value As Integer)
            mint_InvRelationTypeID = Value
        End Set
        Get
            Return mint_InvRelationTypeID
        End Get
    End Property

    Public Property ViewMembersOnly() As Int32
        Set(value As Int32)
            mint_ViewMembersOnly = value
        End Set
        Get
            Return mint_ViewMembersOnly
        End Get
    End Property

    Public Property IsPublic() As Boolean
        Get
            Return mbol_IsPublic
        End Get
        Set(value As Boolean)
            mbol_IsPublic = value
        End Set
    End Property

    ''' <summary>
    ''' Saves a new relation as two rows, forward and inverse, that point at each other. The outcome
    ''' is reported as a message string, not an exception, so callers compare the result with
    ''' "Relation Type Saved".
    ''' </summary>
    Public Function InsertCode() As String
        Try
            ' Both codes must have been set, because an unset or empty code still equals the "''"
            ' default.
            If mstr_RelationType = "''" Then
                Return "Please set a Relation to Save"
            End If
            If mstr_InvRelationType = "''" Then
                Return "Please set an Inverse Relation to Save"
            End If

            ' The forward row stores whatever InvRelationTypeID the object currently holds (0 by
            ' default). The real inverse ID is written by the Update further down.
            Dim InsertStatement As String = " Insert Into RelationType(RelationType, RelationDescr, InvRelationType, InvRelationDescr, DateCreated," _
            & " DateChanged, PrimaryRelation, InvRelationTypeID, ViewMembersOnly, IsPublic)" _
            & "Values(" & mstr_RelationType & ", " & mstr_RelationTypeDescr & ", " _
            & mstr_InvRelationType & ", " & mstr_InvRelationTypeDescr & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mint_PrimaryRelation.ToString & ", " & mint_InvRelationTypeID.ToString & ", " & ViewMembersOnly & ", " + WC_Data.GetBooleanSQLValue(mbol_IsPublic) + ")"
            SqlCommand1.CommandText = InsertStatement
            ' Open throws on a connection that is already open, so any open state left over is
            ' closed first.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            ' Now insert the Inverse Relation
            SqlCommand1.CommandText = "Select @@Identity"
            ' @@Identity is read on the same open connection right after the insert, so it gives
            ' the forward row's ID. This read has to happen before the next insert replaces that
            ' value.
            mint_RelationTypeID = CType(SqlCommand1.ExecuteScalar, Int32)
            ' The inverse row swaps the code and description pairs and stores the forward ID as
            ' its InvRelationTypeID. PrimaryRelation is not in the column list, so the table's
            ' default applies to it.
            SqlCommand1.CommandText = " Insert Into RelationType(RelationType, RelationDescr, InvRelationType, InvRelationDescr, DateCreated," _
            & " DateChanged, InvRelationTypeID, ViewMembersOnly, IsPublic)" _
            & "Values(" & mstr_InvRelationType & ", " & mstr_InvRelationTypeDescr & ", " _
            & mstr_RelationType & ", " & mstr_RelationTypeDescr & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mint_RelationTypeID.ToString & ", " & ViewMembersOnly & ", " + WC_Data.GetBooleanSQLValue(mbol_IsPublic) + ")"
            SqlCommand1.ExecuteNonQuery()

            ' Now get the last inserted ID so that you can update the inverse ID in this table.
            SqlCommand1.CommandText = "Select @@Identity"
            mint_InvRelationTypeID = CType(SqlCommand1.ExecuteScalar, Int32)
            ' Example: if the forward row got 41 and the inverse row got 42, the inverse row
            ' already holds InvRelationTypeID 41. This Update then sets the forward row's
            ' InvRelationTypeID to 42, so the pair links both ways. After success, both ID fields
            ' on the object hold these two identities.
            SqlCommand1.CommandText = "Update RelationType Set InvRelationTypeID = " & mint_InvRelationTypeID.ToString & " Where RelationTypeID = " & mint_RelationTypeID.ToString
            SqlCommand1.ExecuteNonQuery()

            SqlConnection1.Close()
            Return "Relation Type Saved"
        Catch ex As Exception
            ' Any database or cast failure is returned as its message text, and the Finally block
            ' still closes the connection.
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Rewrites a relation and its partner from the current field values. Creation and change dates
    ''' are left unchanged, and PrimaryRelation is written only to the row whose ID is passed.
    ''' </summary>
    Public Function UpdateCode(ByVal RelationTypeID As Integer) As String
        Try
            Dim UpdateStatement As String = " Update RelationType" _
            & " Set RelationType = " & mstr_RelationType & ", RelationDescr = " & mstr_RelationTypeDescr & ", InvRelationType = " _
            & mstr_InvRelationType & ", InvRelationDescr = " & mstr_InvRelationTypeDescr _
            & ", PrimaryRelation = " & mint_PrimaryRelation & ", ViewMembersOnly = " & ViewMembersOnly _
            & ", IsPublic = " + WC_Data.GetBooleanSQLValue(mbol_IsPublic) + " Where RelationTypeID = " & RelationTypeID.ToString

            ' The second statement targets the row whose InvRelationTypeID equals the passed ID,
            ' which is the partner row. It writes the code and description pairs swapped.
            Dim UpdateInvStatement As String = " Update RelationType" _
                & " Set RelationType = " & mstr_InvRelationType & ", RelationDescr = " & mstr_InvRelationTypeDescr & ", InvRelationType = " _
                & mstr_RelationType & ", InvRelationDescr = " & mstr_RelationTypeDescr & ", ViewMembersOnly = " & ViewMembersOnly _
                & ", IsPublic = " + WC_Data.GetBooleanSQLValue(mbol_IsPublic) + " Where InvRelationTypeID = " & RelationTypeID.ToString


            ' Both statements run as one batch. The leading space of the second statement keeps it
            ' apart from the first statement's trailing ID.
            SqlCommand1.CommandText = UpdateStatement & UpdateInvStatement

            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()

            SqlCommand1.ExecuteNonQuery()
            Return "Relation Type Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function

    Public Function DeleteCode(ByVal RelationTypeID As Integer) As String
        Try
            ' Removes a row and its partner in one statement. Each row of a pair stores the
            ' other's ID as InvRelationTypeID, so passing either ID deletes both: for example, 41
            ' matches row 41 by ID and row 42 by its InvRelationTypeID.
            Dim DeleteStatement As String = " Delete From RelationType Where RelationTypeID = " & RelationTypeID.ToString & " OR InvRelationTypeID = " & RelationTypeID.ToString

            SqlCommand1.CommandText = DeleteStatement
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Relation Type Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Unlike the save methods, these lookups rethrow errors to the caller and open the connection
    ''' without closing it first. When no row matches, the default result is returned (0, an empty
    ''' string or False). If several rows matched, the last one read would win.
    ''' </summary>
    Public Function GetInvRelationTypeID(ByVal RelationTypeID As Integer) As Integer
        Try
            SqlCommand1.CommandText = "Select InvRelationTypeID From RelationType Where RelationTypeID = " & RelationTypeID.ToString
            SqlConnection1.Open()

            Dim id_ As Integer = 0
            Dim rdr As SqlDataReader = SqlCommand1.ExecuteReader
            Do While rdr.Read()
                ' A NULL column value makes this cast throw.
                id_ = CType(rdr.Item(0), Integer)
            Loop
            rdr.Close()

            SqlConnection1.Close()
            Return id_
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function GetInvRelationType(ByVal RelationTypeID As Integer) As String
        Try
            SqlCommand1.CommandText = "Select InvRelationType From RelationType Where RelationTypeID = " & RelationTypeID.ToString
            SqlConnection1.Open()

            Dim InvRelationType As String = ""
            Dim rdr As SqlDataReader = SqlCommand1.ExecuteReader
            Do While rdr.Read()
                ' GetString throws when the column value is NULL.
                InvRelationType = rdr.GetString(0)
            Loop
            rdr.Close()

            SqlConnection1.Close()
            Return InvRelationType
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function GetRelationType(ByVal RelationTypeID As Integer) As String
        Try
            SqlCommand1.CommandText = "Select RelationType From RelationType Where RelationTypeID = " & RelationTypeID.ToString
            SqlConnection1.Open()

            Dim RType As String = ""
            Dim rdr As SqlDataReader = SqlCommand1.ExecuteReader
            Do While rdr.Read()
                RType = rdr.GetString(0)
            Loop
            rdr.Close()

            SqlConnection1.Close()
            Return RType
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' GetBoolean requires PrimaryRelation to come back as a bit value. False is returned when no
    ''' row has this ID.
    ''' </summary>
    Public Function GetRelationTypeIsPrimary(ByVal RelationTypeID As Integer) As Boolean
        Try
            SqlCommand1.CommandText = "Select PrimaryRelation From RelationType Where RelationTypeID = " & RelationTypeID.ToString
            SqlConnection1.Open()

            Dim IsPrimary As Boolean = False
            Dim rdr As SqlDataReader = SqlCommand1.ExecuteReader
            Do While rdr.Read()
                IsPrimary = rdr.GetBoolean(0)
            Loop
            rdr.Close()

            SqlConnection1.Close()
            Return IsPrimary
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
