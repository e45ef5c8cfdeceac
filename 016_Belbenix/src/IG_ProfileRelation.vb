' Stores and maintains relations between profiles in the ProfileRelations table, where each
' relation is kept as a pair of rows, one per direction, with ProfileID and RelProfileID swapped
' and the type and inverse-type columns swapped. The string properties hold values already
' formatted as SQL literals, which InsertProfileRelation concatenates directly into its two INSERT
' statements. Update and delete find the partner row through GetInverseRelationID and change both
' rows in one batched command. Most writing methods share SqlCommand1 and SqlConnection1,
' overwriting CommandText and opening and closing the connection on each call, so one instance
' must not run two calls at the same time. Insert and the read methods rethrow errors, while the
' other writers return the error text as their result string.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Configuration


''' <summary>
''' Derives from Component so that a designer container can own it; both constructors build the
''' command and connection through InitializeComponent.
''' </summary>
Public Class IG_ProfileRelation
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Shared by every method that talks to the database directly; each call replaces CommandText,
    ''' so a value set by one method never survives into the next.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Adds the new instance to the container, so disposing the container disposes this component
    ''' too.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' InitializeComponent also sets the calling thread's culture to en-US, which fixes the format
    ''' of Date.Now.ToString in UpdateProfileRelation and of any number or date the caller formats
    ''' afterwards on that thread.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the designer's component list is disposed here; SqlConnection1 is closed by each
        ' method's Finally block rather than here.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    'Can be modified using the Component Designer.
    'Do not modify using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        'create the object to hold the application settings.
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        Dim appReader As AppSettingsReader = New AppSettingsReader
        '
        'SqlCommand1
        '
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        '
        'SqlConnection1
        '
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


    ''' <summary>
    ''' The string fields start as "''", an SQL empty-string literal, so an insert made without
    ''' setting a property writes an empty string instead of producing broken SQL.
    ''' </summary>
    Private m_RelationID As Integer = 0 'Int Primary Key
    Private m_ProfileID As Integer = 0 'Int
    Private m_RelProfileID As Integer = 0 'Int
    ''' <summary>
    ''' Like every string field, holds a quoted literal such as 'Parent', never the raw text.
    ''' </summary>
    Private m_RelationType As String = "''" 'Varchar 55
    Private m_InvRelationType As String = "''" 'Varchar 55
    Private m_MainContact As Integer = 0 'int
    ''' <summary>
    ''' Dates are kept as quoted strings and left to SQL Server to convert, so the text must be in a
    ''' format the server accepts under its own language settings.
    ''' </summary>
    Private m_DateCreated As String = "''" 'DateTime
    Private m_DateChanged As String = "''" 'DateTime
    Private m_ReceivesCommunication As Integer = 0 'int
    Private m_Title As String = "''" 'varchar(255)
    Private m_RoleID As Integer = 0
    ''' <summary>
    ''' Numeric type IDs written next to the text RelationType and InvRelationType columns;
    ''' InsertProfileRelation swaps the two pairs for the inverse row.
    ''' </summary>
    Private mint_RelationTypeID As Integer = 0
    Private mint_InvRelationTypeID As Integer = 0
    Private m_OLDProfileIDForUpdate As Integer
    Private m_OLDRelProfileIDForUpdate As Integer
    Private m_OLDRelationTypeForUpdate As String = "''"
    Private m_OLDInvRelationTypeForUpdate As String = "''"


    Public Property RelationID() As Integer
        Get
            Return m_RelationID
        End Get
        Set(ByVal Value As Integer)
            m_RelationID = Value
        End Set
    End Property

    Public Property ProfileID() As Integer
        Get
            Return m_ProfileID
        End Get
        Set(ByVal Value As Integer)
            m_ProfileID = Value
        End Set
    End Property

    Public Property RelProfileID() As Integer
        Get
            Return m_RelProfileID
        End Get
        Set(ByVal Value As Integer)
            m_RelProfileID = Value
        End Set
    End Property

    Public Property RelationType() As String
        Get
            Return m_RelationType
        End Get
        Set(ByVal Value As String)
            ' Wraps the value in quotes and doubles embedded quotes, e.g. O'Neil becomes
            ' 'O''Neil'. The getter returns this quoted form, so assigning the getter's result
            ' back wraps it a second time.
            m_RelationType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property InvRelationType() As String
        Get
            Return m_InvRelationType
        End Get
        Set(ByVal Value As String)
            m_InvRelationType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property MainContact() As Integer
        Get
            Return m_MainContact
        End Get
        Set(ByVal Value As Integer)
            m_MainContact = Value
        End Set
    End Property


    Public Property DateCreated() As String
        Get
            Return m_DateCreated
        End Get
        Set(ByVal Value As String)
            ' The value is not checked as a date here; any text becomes a quoted literal and fails
            ' only when the INSERT runs.
            m_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property DateChanged() As String
        Get
            Return m_DateChanged
        End Get
        Set(ByVal Value As String)
            m_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    ''' <summary>
    ''' Backed by m_ReceivesCommunication, which the forward INSERT writes; the inverse row always
    ''' gets 0.
    ''' </summary>
    Public Property ReceviesCommunication() As Integer
        Get
            Return m_ReceivesCommunication
        End Get
        Set(ByVal Value As Integer)
            m_ReceivesCommunication = Value
        End Set
    End Property

    ''' <summary>
    ''' These OLD...ForUpdate properties only store values; none of the methods shown reads them.
    ''' </summary>
    Public Property OLDProfileIDForUpdate() As Integer
        Get
            Return m_OLDProfileIDForUpdate
        End Get
        Set(ByVal Value As Integer)
            m_OLDProfileIDForUpdate = Value
        End Set
    End Property

    Public Property OLDRelProfileIDForUpdate() As Integer
        Get
            Return m_OLDRelProfileIDForUpdate
        End Get
        Set(ByVal Value As Integer)
            m_OLDRelProfileIDForUpdate = Value
        End Set
    End Property

    Public Property OLDRelationTypeForUpdate() As String
        Get
            Return m_OLDRelationTypeForUpdate
        End Get
        Set(ByVal Value As String)
            m_OLDRelationTypeForUpdate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property OLDInvRelationTypeForUpdate() As String
        Get
            Return m_OLDInvRelationTypeForUpdate
        End Get
        Set(ByVal Value As String)
            m_OLDInvRelationTypeForUpdate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Title() As String
        Get
            Return m_Title
        End Get
        Set(ByVal Value As String)
            m_Title = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Written to the forward row's RelationTypeID and to the inverse row's InvRelationTypeID.
    ''' </summary>
    Public Property RelationTypeID() As Integer
        Get
            Return mint_RelationTypeID
        End Get
        Set(ByVal value As Integer)
            mint_RelationTypeID = value
        End Set
    End Property

    Public Property InvRelationTypeID() As Integer
        Get
            Return mint_InvRelationTypeID
        End Get
        Set(ByVal value As Integer)
            mint_InvRelationTypeID = value
        End Set
    End Property


    ''' <summary>
    ''' Any value of 0 or below is written as NULL by InsertProfileRelation.
    ''' </summary>
    Public Property RoleID() As Integer
        Get
            Return m_RoleID
        End Get
        Set(ByVal Value As Integer)
            m_RoleID = Value
        End Set
    End Property

    ''' <summary>
    ''' Inserts the forward row from the current property values, reads back its identity into
    ''' RelationID, then inserts the inverse row. Pass both optional arguments to run inside a
    ''' caller's transaction, in which case the caller's connection is used and left open.
    ''' </summary>
    Public Function InsertProfileRelation(Optional TransactionObject As SqlTransaction = Nothing, Optional TransactionConnection As SqlConnection = Nothing) As String


        Try


            Dim strUpdateMainContact As String

            ' When this relation is the main contact, an UPDATE that clears MainContact on every
            ' existing row of the same ProfileID is prefixed to the INSERT, so after the batch the
            ' new row is the only main contact for that profile.
            If m_MainContact = 1 Then
                strUpdateMainContact = "Update ProfileRelations Set MainContact = 0 Where ProfileID = " & m_ProfileID.ToString
            Else
                strUpdateMainContact = ""
            End If

            Dim strSQL As String
            Dim strRelationUpdateSQL As String
            Dim strConverseRoleID As String = ""
            ' RoleID is nullable in the table; 0 or a negative value is written as the literal
            ' null rather than as a number.
            If m_RoleID <= 0 Then
                strConverseRoleID = "null"
            Else
                strConverseRoleID = m_RoleID.ToString
            End If


            strSQL = " INSERT INTO ProfileRelations(ProfileID, RelProfileID,RelationType, InvRelationType, DateCreated, DateChanged, MainContact, ReceivesCommunication, Title, RoleID, RelationTypeID, InvRelationTypeID) " & _
                    "VALUES(" & m_ProfileID.ToString & ", " & m_RelProfileID.ToString & ", " & m_RelationType & ", " & m_InvRelationType & ", " & _
                    m_DateCreated & ", " & m_DateChanged & ", " & m_MainContact.ToString & ", " & m_ReceivesCommunication.ToString & ", " & m_Title & ", " & strConverseRoleID & ", " & mint_RelationTypeID.ToString & ", " & mint_InvRelationTypeID.ToString & ")"

            ' The inverse row swaps ProfileID with RelProfileID, RelationType with InvRelationType
            ' and the two type IDs; e.g. forward (5, 8, 'Parent', 'Child', 2, 3) gives inverse (8,
            ' 5, 'Child', 'Parent', 3, 2). MainContact and ReceivesCommunication are 0, Title is
            ' empty and RoleID is null on that row.
            strRelationUpdateSQL = " INSERT INTO ProfileRelations(ProfileID, RelProfileID,RelationType, InvRelationType, DateCreated, DateChanged, MainContact, ReceivesCommunication, Title, RoleID, RelationTypeID, InvRelationTypeID) " & _
                               "VALUES(" & m_RelProfileID & ", " & m_ProfileID & ", " & m_InvRelationType & ", " & m_RelationType & ", " & _
                                              m_DateCreated & ", " & m_DateChanged & ", " & "0, " & "0" & ",''" & ", null, " & mint_InvRelationTypeID.ToString & ", " & mint_RelationTypeID.ToString & ")"

            ' Both TransactionObject and TransactionConnection must be given together; SqlCommand1
            ' stays bound to them after this method returns.
            If Not TransactionObject Is Nothing Then
                SqlCommand1.Transaction = TransactionObject
                SqlCommand1.Connection = TransactionConnection

            Else

                ' Closing first guarantees Open is not called on an already open connection, which
                ' would throw.
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
                SqlConnection1.Open()

            End If

            ' The optional clear statement and the INSERT run as one batch, so the clear always
            ' happens before the new row exists and cannot reset it.
            SqlCommand1.CommandText = strUpdateMainContact & strSQL
            SqlCommand1.ExecuteNonQuery()

            ' Must run on the same connection and before the inverse INSERT; otherwise @@Identity
            ' would return the inverse row's ID instead of the forward row's.
            SqlCommand1.CommandText = "Select @@Identity"
            m_RelationID = CType(SqlCommand1.ExecuteScalar(), Integer)

            'Insert Inverse Record
            SqlCommand1.CommandText = strRelationUpdateSQL
            SqlCommand1.ExecuteNonQuery()

            ' The same text is returned on every successful path; failures throw instead.
            Return "Profile Relation Saved"


        Catch ex As System.Exception

            ' Rethrows to the caller; only the Finally block runs before that.
            Throw ex

        Finally
            ' Closes only SqlConnection1; in transaction mode the caller's connection remains open
            ' for the caller to commit or roll back.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Changes one relation and its inverse: the forward row gets the new type, title, role and
    ''' optional flags, the inverse row gets only the swapped types and the change date. Returns
    ''' "Profile Relation Saved" or the error text, never throws from the database work.
    ''' </summary>
    Public Function UpdateProfileRelation(RelationID As Integer,
                                          NewRelationTypeID As Integer,
                                          NewRelationType As String,
                                          Title As String,
                                          ProfileID As Integer,
                                          RelProfileID As Integer,
                                          RoleID As Integer,
                                          Optional strBolMainContact As String = "",
                                          Optional strBolReceivesCommunication As String = "",
                                          Optional BillingContact As Boolean? = Nothing,
                                          Optional WasPrimaryRelationType As Boolean = False
                                          ) As String

        ' The inverse type ID and name are looked up from NewRelationTypeID, so the caller
        ' supplies only the forward type; the inverse name is quoted the same way as the property
        ' setters do.
        Dim relTypeCtrl As New IG_RelationType()
        Dim NEWInvRelationTypeID As Integer = relTypeCtrl.GetInvRelationTypeID(NewRelationTypeID)
        Dim newInvRelationType As String = "'" & Replace(relTypeCtrl.GetInvRelationType(NewRelationTypeID), "'", "''") & "'"
        Dim strNewRelationType As String = "'" & Replace(NewRelationType, "'", "''") & "'"
        Dim strTitle As String = "'" & Replace(Title, "'", "''") & "'"
        ' Formatted with the current thread culture, which this component's constructor sets to
        ' en-US.
        Dim strDateChanged As String = "'" & Date.Now.ToString & "'"

        Dim bolMainContact As Boolean = False
        Dim bolReceivesComm As Boolean = False
        Dim strOptionalMainContactTurnOffUpdate As String = ""
        Dim strOptionalReceivesCommUpdate As String = ""
        Dim lBoolSuccess As Boolean
        Dim listTurnMainContactOff As New List(Of String)

        Dim strConverseRoleID As String = ""
        If RoleID <= 0 Then
            strConverseRoleID = "null"
        Else
            strConverseRoleID = RoleID.ToString
        End If

        ' An empty string leaves MainContact unchanged; "True" or "False" in any letter case sets
        ' it; any other text also leaves it unchanged because TryParse fails. Setting it to true
        ' also queues an UPDATE that clears MainContact on the other rows sharing this relation's
        ' ProfileID.
        If strBolMainContact <> "" Then
            lBoolSuccess = Boolean.TryParse(strBolMainContact, bolMainContact)
            If lBoolSuccess Then
                If bolMainContact Then
                    strOptionalMainContactTurnOffUpdate = ", MainContact=1 "
                    listTurnMainContactOff.Add(String.Format("UPDATE ProfileRelations SET MainContact = 0 WHERE (RelationID <> {0}) AND ProfileId in (SELECT ProfileId FROM ProfileRelations WHERE RelationID = {0})",
                                                             RelationID))
                Else
                    strOptionalMainContactTurnOffUpdate = ", MainContact=0 "
                End If
            End If
        End If


        ' Follows the same rules as strBolMainContact but touches only this row's
        ' ReceivesCommunication.
        If strBolReceivesCommunication <> "" Then
            Dim lBoolSuccessReceivesComm As Boolean = Boolean.TryParse(strBolReceivesCommunication, bolReceivesComm)
            If lBoolSuccessReceivesComm Then
                If bolReceivesComm Then
                    ' in New code the check box no longer updates all relations for the selected contact, it is done explicitly by the user
                    ' for the given individual relation
                    strOptionalReceivesCommUpdate = ", ReceivesCommunication=1 "
                Else
                    strOptionalReceivesCommUpdate = ", ReceivesCommunication=0 "
                End If
            End If
        End If

        Dim strOptionalBillingContactStatusUpdate As String = ""
        ' Nothing leaves BillingContact unchanged; True sets 1 and queues clearing BillingContact
        ' on the other rows of the same ProfileID; False just sets 0. The clear goes into the same
        ' list as the MainContact clear.
        If BillingContact.HasValue Then
            strOptionalBillingContactStatusUpdate = $", BillingContact = {If(BillingContact.Value, 1, 0)} "
            If BillingContact.Value Then
                listTurnMainContactOff.Add(String.Format("UPDATE ProfileRelations SET BillingContact = 0 WHERE (RelationID <> {0}) AND ProfileId in (SELECT ProfileId FROM ProfileRelations WHERE RelationID = {0})",
                                                             RelationID))
            End If
        End If

        ' Title, RoleID and the optional flag columns are set only on the forward row.
        Dim strRelationSQL As String = " Update ProfileRelations   " &
                                       " Set RelationTypeID = " & NewRelationTypeID.ToString() &
                                       ", RelationType = " & strNewRelationType &
                                       ", InvRelationTypeID = " & NEWInvRelationTypeID.ToString() &
                                       ", InvRelationType = " & newInvRelationType &
                                       ", Title = " & strTitle &
                                       ", RoleID = " & strConverseRoleID &
                                       ", DateChanged = " & strDateChanged &
                                       strOptionalMainContactTurnOffUpdate &
                                       strOptionalReceivesCommUpdate &
                                       strOptionalBillingContactStatusUpdate &
                                       " Where RelationID = " & RelationID.ToString

        ' GetInverseRelationID runs here, before CommandText is assigned, because it overwrites
        ' SqlCommand1.CommandText and opens and closes the connection. If no inverse row is found
        ' it returns 0, and this UPDATE matches no row unless a row with RelationID 0 exists.
        Dim strInvRelationSQL As String = " Update ProfileRelations" &
                                          " Set RelationTypeID = " & NEWInvRelationTypeID.ToString() &
                                          ", RelationType = " & newInvRelationType &
                                          ", InvRelationTypeID = " & NewRelationTypeID.ToString() &
                                          ", InvRelationType = " & strNewRelationType &
                                          ",                           DateChanged = " & strDateChanged &
                                          " Where RelationID = " & GetInverseRelationID(RelationID).ToString()
        Try

            ' Both UPDATEs are concatenated without a separator; T-SQL accepts consecutive
            ' statements in one batch.
            SqlCommand1.CommandText = strRelationSQL & strInvRelationSQL
            If listTurnMainContactOff.Any Then
                ' The queued clear statements are joined with semicolons and placed in front, so
                ' the whole change runs in one ExecuteNonQuery call with no explicit transaction.
                SqlCommand1.CommandText = String.Join("; ", listTurnMainContactOff) & "; " & SqlCommand1.CommandText
            End If
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()

            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            Return "Profile Relation Saved"

        Catch ex As System.Exception
            ' Callers must compare the returned text with "Profile Relation Saved" to detect
            ' failure.
            Return ex.Message & vbCrLf & ex.GetBaseException().ToString()

        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Reads the given row's two profile IDs and two type IDs, then searches for the row with both
    ''' pairs swapped. Example: row 10 with ProfileID 5, RelProfileID 8, RelationTypeID 2,
    ''' InvRelationTypeID 3 leads to a search for ProfileID 8, RelProfileID 5, RelationTypeID 3,
    ''' InvRelationTypeID 2. Returns 0 when nothing matches.
    ''' </summary>
    Public Function GetInverseRelationID(CurrentRelationID As Integer) As Integer
        Try

            ' Any of these four columns being NULL makes CInt throw, because DBNull cannot be
            ' converted to Integer.
            SqlCommand1.CommandText = "Select ProfileID, RelProfileID, RelationTypeID, InvRelationTypeID From ProfileRelations Where RelationID = " & CurrentRelationID.ToString
            Dim dReader As SqlDataReader

            Dim iInvRelationID As Integer = 0
            Dim iProfileID As Integer = 0
            Dim iRelatedProfileID As Integer = 0
            Dim iRelationTypeID As Integer = 0
            Dim iInvRelationTypeID As Integer = 0

            ' Opened without checking its state, so SqlConnection1 must be closed when this method
            ' is called; the callers in this class call it while the connection is closed.
            SqlConnection1.Open()

            dReader = SqlCommand1.ExecuteReader()

            ' RelationID is unique, so at most one row is read; if the row is missing all four
            ' values stay 0 and the second query searches for zeros.
            Do While dReader.Read()
                iProfileID = CInt(dReader("ProfileID"))
                iRelatedProfileID = CInt(dReader("RelProfileID"))
                iRelationTypeID = CInt(dReader("RelationTypeID"))
                iInvRelationTypeID = CInt(dReader("InvRelationTypeID"))
            Loop

            dReader.Close()
            SqlConnection1.Close()

            ' The connection is closed and reopened between the two queries because the first
            ' reader has to be closed before the command can run again.
            SqlCommand1.CommandText = "Select RelationID From ProfileRelations Where ProfileID = " & iRelatedProfileID.ToString() _
                                        & " AND RelProfileID = " & iProfileID.ToString _
                                        & " AND RelationTypeID = " & CType(iInvRelationTypeID, String) _
                                        & " AND InvRelationTypeID = " & iRelationTypeID.ToString

            SqlConnection1.Open()

            Dim drnInverseRel As SqlDataReader = SqlCommand1.ExecuteReader()

            ' If several rows match, the last one read wins.
            Do While drnInverseRel.Read()
                iInvRelationID = CInt(drnInverseRel("RelationID"))
            Loop

            drnInverseRel.Close()
            SqlConnection1.Close()

            Return iInvRelationID


        Catch ex As System.Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try
    End Function

    ''' <summary>
    ''' Deletes both directions of a relation together with the ProfilePermission rows whose
    ''' ProfileId and TargetProfileId match each direction. Returns "Profile Relation Deleted" or
    ''' the error text.
    ''' </summary>
    Public Function DeleteProfileRelation(CurrentRelationID As Integer) As String
        'Need to Delete from other table as we now have two records, one to represent each direction of relation (changed 11/2014)
        Dim iInverseRelationID As Integer = Me.GetInverseRelationID(CurrentRelationID)

        ' The permission deletes come first because they find their rows through a join on the
        ' ProfileRelations rows that the last two statements remove; run afterwards they would
        ' match nothing.
        Dim strPermissionSQLNormal As String = " DELETE ProfilePermission FROM ProfilePermission JOIN ProfileRelations ON ProfileRelations.ProfileID = ProfilePermission.ProfileId AND ProfileRelations.RelProfileID = ProfilePermission.TargetProfileId WHERE ProfileRelations.RelationID = " & CurrentRelationID.ToString
        Dim strPermissionSQLInverse As String = " DELETE ProfilePermission FROM ProfilePermission JOIN ProfileRelations ON ProfileRelations.ProfileID = ProfilePermission.ProfileId AND ProfileRelations.RelProfileID = ProfilePermission.TargetProfileId WHERE ProfileRelations.RelationID = " & iInverseRelationID.ToString
        Dim strRelationSQL As String = " Delete From ProfileRelations Where RelationID = " & CurrentRelationID.ToString
        ' When no inverse exists iInverseRelationID is 0, and this delete and the inverse
        ' permission delete match nothing unless a row with RelationID 0 exists.
        Dim strInvRelationSQL As String = " Delete From ProfileRelations Where RelationID = " & iInverseRelationID.ToString

        Try

            ' All four deletes run as one batch in a single ExecuteNonQuery call.
            SqlCommand1.CommandText = strPermissionSQLNormal & strPermissionSQLInverse & strRelationSQL & strInvRelationSQL
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()

            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            Return "Profile Relation Deleted"

        Catch ex As System.Exception
            ' Errors are returned as text, including the base exception details.
            Return ex.Message & vbCrLf & ex.GetBaseException().ToString()

        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Clears MainContact on every row of ProfileID, then sets it on the given RelationID. The code
    ''' does not check that RelationID belongs to ProfileID; if it does not, ProfileID is left with
    ''' no main contact.
    ''' </summary>
    Public Function SetRelatedProfileAsMainContact(ProfileID As Integer, RelationID As Integer) As String

        Dim strClearMainContact As String = " Update ProfileRelations Set MainContact = 0 Where ProfileID = " & ProfileID.ToString
        Dim strSetMainContact As String = " Update ProfileRelations Set MainContact = 1 Where RelationID = " & RelationID.ToString

        Try
            ' The clear must come before the set in the batch; in the reverse order the clear
            ' would reset the row just set whenever it has the same ProfileID.
            SqlCommand1.CommandText = strClearMainContact & strSetMainContact

            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()

            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            ' fire the clear cache
            Dim controlForFireAndForgetCacheItemRemover As New BelreNo.WC_DirectoryManager()

            ' The cache for the profile's directory pages is cleared only after the database
            ' update succeeded; an exception in the update skips it.
            controlForFireAndForgetCacheItemRemover.ClearDirectoryPagesCacheForProfileListFireAndForget(BelreNo.WC_ListHelper.ConvertIntegerToListOfInteger(ProfileID))

            Return "Profile Set As Main Contact"

        Catch ex As System.Exception
            ' Only the message is returned, without the base exception text that
            ' UpdateProfileRelation includes.
            Return ex.Message

        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try



    End Function

    ''' <summary>
    ''' Leaves the profile with no main contact; the inverse rows, where this profile is
    ''' RelProfileID, are not changed.
    ''' </summary>
    Public Function ClearProfileMainContacts(ProfileID As Integer) As String

        Dim strClearMainContact As String = " Update ProfileRelations Set MainContact = 0 Where ProfileID = " & ProfileID.ToString

        Try
            SqlCommand1.CommandText = strClearMainContact

            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()

            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()


            Return "Profile Main Contacts Cleared"

        Catch ex As System.Exception
            Return ex.Message

        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Sets ReceivesCommunication to 1 or 0 on this single row only; the inverse row keeps its
    ''' value.
    ''' </summary>
    Public Function UpdateRelationReceivesCommunicationStatus(RelationID As Integer, ReceivesCommunication As Boolean) As String

        Dim intReceivesComm As Integer = 0

        If ReceivesCommunication Then
            intReceivesComm = 1
        Else
            intReceivesComm = 0
        End If
        Dim strReceivesComm As String = " Update ProfileRelations Set ReceivesCommunication = " & intReceivesComm.ToString & "  Where RelationID = " & RelationID.ToString

        Try
            SqlCommand1.CommandText = strReceivesComm

            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()


            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()


            Return "Profile Receives Communication Status Changed"

        Catch ex As System.Exception
            Return ex.Message

        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Returns the profiles this profile points to, as ReportName and ProfileID. Columns are
    ''' defined up front so Fill matches them by name, and the optional "None" row with ID 0 is
    ''' added before Fill so it stays first.
    ''' </summary>
    Public Function GetRelatedProfiles(ByVal iProfileID As Integer, ByVal IncludeBlankRow As Boolean) As DataTable

        Dim dtbProfiles As New DataTable
        Dim ctlData As IG_Data

        Try
            ctlData = New IG_Data("")

            Dim colprofileName As New DataColumn("ReportName", GetType(String))
            Dim colProfileID As New DataColumn("ProfileID", GetType(Integer))


            dtbProfiles.Columns.Add(colprofileName)
            dtbProfiles.Columns.Add(colProfileID)

            If IncludeBlankRow = True Then

                Dim drBlankRow As DataRow = dtbProfiles.NewRow
                drBlankRow(0) = "None"
                drBlankRow(1) = 0

                dtbProfiles.Rows.Add(drBlankRow)

            End If

            ' Sorted with main contacts first, then by ProfileMain.ASF ascending.
            ctlData.GetDataAdapter("Select ProfileMain.ReportName, ProfileMain.ProfileID From ProfileRelations Inner Join Profile ProfileMain On ProfileRelations.RelProfileID = ProfileMain.ProfileID Where ProfileRelations.ProfileID = " & iProfileID.ToString & " Order By  MainContact DESC, ProfileMain.ASF ASC").Fill(dtbProfiles)

            ' This is skipped if Fill throws, since the call is inside Try without a Finally.
            ctlData.Dispose()

        Catch ex As System.Exception

            Throw ex

        End Try

        Return dtbProfiles

    End Function

    ''' <summary>
    ''' Same lookup as the overload above, but adds RelationTypeID, has no blank row and no ORDER
    ''' BY, so row order is whatever SQL Server returns.
    ''' </summary>
    Public Function GetRelatedProfiles(iProfileID As Integer) As DataTable
        Dim dtbProfiles As New DataTable

        Dim ctlData As IG_Data


        Try

            ctlData = New IG_Data("")
            Dim colprofileName As New DataColumn("ReportName", GetType(String))
            Dim colProfileID As New DataColumn("ProfileID", GetType(Integer))
            Dim colRelationTypeID As New DataColumn("RelationTypeID", GetType(Integer))

            dtbProfiles.Columns.Add(colprofileName)
            dtbProfiles.Columns.Add(colProfileID)
            dtbProfiles.Columns.Add(colRelationTypeID)

            ctlData.GetDataAdapter("Select ProfileMain.ReportName, ProfileMain.ProfileID, ProfileRelations.RelationTypeID From ProfileRelations Inner Join Profile ProfileMain On ProfileRelations.RelProfileID = ProfileMain.ProfileID Where ProfileRelations.ProfileID = " & iProfileID.ToString).Fill(dtbProfiles)

            ctlData.Dispose()


        Catch ex As System.Exception
            Throw ex

        End Try

        Return dtbProfiles

    End Function

    ''' <summary>
    ''' Returns the related profiles marked MainContact = 1 for iProfileID. The table can hold zero
    ''' rows or more than one, since nothing in this query limits the count. Note the optional
    ''' arguments come in the opposite order to InsertProfileRelation.
    ''' </summary>
    Public Function GetMainRelatedProfile(ByVal iProfileID As Integer, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing) As DataTable
        Dim strSQL As String

        Dim dtbProfiles As New DataTable
        Dim ctlData As IG_Data


        Try

            ctlData = New IG_Data("")
            Dim colprofileName As New DataColumn("ReportName", GetType(String))
            Dim colProfileID As New DataColumn("ProfileID", GetType(Integer))
            Dim colRelationTypeID As New DataColumn("RelationTypeID", GetType(Integer))

            dtbProfiles.Columns.Add(colprofileName)
            dtbProfiles.Columns.Add(colProfileID)
            dtbProfiles.Columns.Add(colRelationTypeID)

            strSQL = "Select ProfileMain.ReportName, ProfileMain.ProfileID, ProfileRelations.RelationTypeID From ProfileRelations Inner Join Profile ProfileMain On ProfileRelations.RelProfileID = ProfileMain.ProfileID" & _
                                         " Where ProfileRelations.MainContact = 1 And ProfileRelations.ProfileID = " & iProfileID.ToString

            ' The transaction path needs both arguments; a transaction given without its
            ' connection is still passed to IG_Data.
            If Not TransactionObject Is Nothing Then
                ctlData.GetDataAdapter(strSQL, TransactionObject, TransactionConnection).Fill(dtbProfiles)
            Else
                ctlData.GetDataAdapter(strSQL).Fill(dtbProfiles)
            End If

            ctlData.Dispose()


        Catch ex As System.Exception
            Throw ex

        End Try

        Return dtbProfiles

    End Function

    ''' <summary>
    ''' Finds relations of iProfileID whose relation type has the given InvRelationType text and
    ''' deletes each one, with its inverse row and permissions, through DeleteProfileRelation.
    ''' </summary>
    Public Sub DeleteRelatedProfiles(ByVal iProfileID As Integer, ByVal RelationType As String)
        'for now just delete the contact relationships when deleting a profile.....
        'Delete any relations in which the current profile is the RelationType
        Dim dtbProfiles As New DataTable
        Dim ctlData As IG_Data


        Try

            ctlData = New IG_Data("")

            Dim strSQL As String
            ' The RelationType value goes through BelreNo.WC_Data.GetStringSQLValue before being
            ' embedded; the SELECT's first column is RelationID, which the loop reads by position.
            strSQL = "Select ProfileRelations.RelationID, ProfileMain.ReportName, ProfileMain.ProfileID, ProfileRelations.RelationTypeID From ProfileRelations Inner Join Profile ProfileMain On ProfileRelations.RelProfileID = ProfileMain.ProfileID" & _
                     " Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID" & _
                     " Where (ProfileRelations.ProfileID = " & iProfileID.ToString & ") AND (RelationType.InvRelationType = " & BelreNo.WC_Data.GetStringSQLValue(RelationType) & ")"

            ctlData.OpenDataReader(strSQL)

            Do While ctlData.DataReader.Read()
                ' Each delete uses SqlConnection1 while the reader from IG_Data is still open; a
                ' failure inside is returned as text by DeleteProfileRelation, so the loop keeps
                ' going.
                DeleteProfileRelation(ctlData.DataReader.GetInt32(0))
            Loop

            ctlData.Dispose()


        Catch ex As System.Exception
            Throw ex

        End Try

    End Sub

End Class
