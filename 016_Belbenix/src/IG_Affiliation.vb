' Wraps one row of the Affiliation table as a designer component whose properties hold column
' values ready for SQL text. String setters store a single-quoted literal with embedded quotes
' doubled, and integers are kept as they are. A caller sets AffCode (the new code) and AffCodeOLD
' (the stored code being replaced) along with the other fields, then calls InsertAffiliation,
' UpdateAffiliation or DeleteAffiliation. Insert runs through IG_Data. Update and Delete send one
' multi-statement batch through the component's own SqlCommand1 and SqlConnection1, which are
' opened and closed within the call. The 'ALL' and 'MEMBER' codes are guarded in every write, and
' Update and Delete also refuse rows whose stored IsAffinity is set.
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Configuration
Imports System.Text.RegularExpressions
Imports System.Math
Imports System.Data
Imports System.Data.Common
Imports BelreNo


Public Class IG_Affiliation
    Inherits System.ComponentModel.Component

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Lets a designer container own this component, so disposing the container also disposes it.
    ''' Construction runs the parameterless constructor first, so the command and connection are
    ''' wired before Add.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' Calls InitializeComponent, so every instance has SqlCommand1 bound to SqlConnection1 before
    ''' any property is set.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer container is released only on an explicit Dispose. A finalizer call passes
        ' False and skips it.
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
    Friend WithEvents SqlCommand1 As SqlClient.SqlCommand
    ''' <summary>
    ''' UpdateAffiliation and DeleteAffiliation reuse SqlCommand1 and SqlConnection1.
    ''' InitializeComponent points the command at this connection and takes the connection string
    ''' from WC_ApplicationManager.ApplicationInstance. It also switches the calling thread's
    ''' culture to en-US, which affects all later formatting on that thread.
    ''' </summary>
    Friend WithEvents SqlConnection1 As SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        'Setup the formatting for numerals and dates. This will override any regional settings and use the universal format
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        Dim AppReader As New AppSettingsReader

        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection

        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
    End Sub

#End Region

    ''' <summary>
    ''' Holds the new code as a SQL literal: setting O'Neil stores 'O''Neil', and the getter returns
    ''' that quoted form, not the raw text. The default '' is an empty literal, so an unset code
    ''' still yields valid SQL.
    ''' </summary>
    Private m_AffCode As String = "''"
    Public Property AffCode() As String
        Get
            Return Me.m_AffCode
        End Get
        Set(ByVal Value As String)
            Me.m_AffCode = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Uses the same literal form as AffCode. UpdateAffiliation also copies it into
    ''' AffinityGroup.Title.
    ''' </summary>
    Private m_Descr As String = "''"
    Public Property Descr() As String
        Get
            Return Me.m_Descr
        End Get
        Set(ByVal Value As String)
            Me.m_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Integer fields are concatenated without quotes, so the number goes straight into the
    ''' statement text. This field feeds the PublicDisplay column.
    ''' </summary>
    Private m_Public As Integer = 0
    Public Property PublicDisplay() As Integer
        Get
            Return Me.m_Public
        End Get
        Set(ByVal value As Integer)
            Me.m_Public = value
        End Set
    End Property

    ''' <summary>
    ''' Identifies the existing row: Update and Delete match on it, and Insert deletes any row with
    ''' this code before inserting. Left unset, it stays '', which matches rows whose AffCode is an
    ''' empty string.
    ''' </summary>
    Private m_AffCodeOLD As String = "''"
    Public Property AffCodeOLD() As String
        Get
            Return Me.m_AffCodeOLD
        End Get
        Set(ByVal Value As String)
            Me.m_AffCodeOLD = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private m_Icon As String = "''"
    Public Property Icon() As String
        Get
            Return Me.m_Icon
        End Get
        Set(ByVal Value As String)
            Me.m_Icon = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private m_AffCodeTypeID As Integer = 0
    Public Property AffCodeTypeID() As Integer
        Get
            Return Me.m_AffCodeTypeID
        End Get
        Set(ByVal value As Integer)
            Me.m_AffCodeTypeID = value
        End Set
    End Property

    Private m_IconText As String = "''"
    Public Property IconText() As String
        Get
            Return Me.m_IconText
        End Get
        Set(ByVal Value As String)
            Me.m_IconText = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private m_IconURL As String = "''"
    Public Property IconURL() As String
        Get
            Return Me.m_IconURL
        End Get
        Set(ByVal Value As String)
            Me.m_IconURL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private m_ListIsAvailableOnWebsite As Integer = 0
    Public Property ListIsAvailableOnWebsite() As Integer
        Get
            Return Me.m_ListIsAvailableOnWebsite
        End Get
        Set(ByVal Value As Integer)
            Me.m_ListIsAvailableOnWebsite = Value
        End Set
    End Property

    ''' <summary>
    ''' Update and Delete read the IsAffinity flag from the stored row, not from this field, to
    ''' decide whether to refuse.
    ''' </summary>
    Private m_IsAffinity As Integer = 0
    Public Property IsAffinity() As Integer
        Get
            Return Me.m_IsAffinity
        End Get
        Set(ByVal Value As Integer)
            Me.m_IsAffinity = Value
        End Set
    End Property

    Private m_IsEntity As Integer = 0
    Public Property IsEntity() As Integer
        Get
            Return Me.m_IsEntity
        End Get
        Set(ByVal value As Integer)
            Me.m_IsEntity = value
        End Set
    End Property

    ''' <summary>
    ''' Rejects the reserved codes and any code already present, then deletes the row under
    ''' AffCodeOLD and inserts a fresh one, returning a confirmation string. Unlike Update and
    ''' Delete, rejections here surface as exceptions rather than return strings.
    ''' </summary>
    Public Function InsertAffiliation() As String
        Try
            Dim ADOBelbenix As New IG_Data("")

            'Verify that this affiliation does not exist before inserting a new one
            If UCase(Me.m_AffCode) = "'ALL'" Then Throw New Exception("You cannot insert or change the 'All' affiliation code")
            If UCase(Me.m_AffCode) = "'MEMBER'" Then Throw New Exception("You cannot insert or change the 'Member' affiliation code")

            ' The count runs on the new code. Re-saving a row under its own code (AffCode equal to
            ' AffCodeOLD) therefore throws here, because that row still exists.
            Dim AffCodeExists As Integer = ADOBelbenix.ExecuteScalarCommand("Select Count(*) From Affiliation Where AffCode = " & Me.m_AffCode, IG_Data.ExpectedType.NumberType)
            ' Replace strips every quote for the message, so 'O''Neil' is shown as ONeil.
            If AffCodeExists > 0 Then Throw New Exception("There is already an affiliation code with the name " & Me.m_AffCode.Replace("'", "").Trim & " please specify a unique name.")

            'delete the affiliation if it already exists
            Dim Delete_String As String = " Delete From Affiliation Where AffCode = " & Me.m_AffCodeOLD.ToString

            'Insert the Affiliation
            Dim Insert_String As String = " Insert Into Affiliation(AffCode, Descr, PublicDisplay, Icon, AffCodeTypeID, IconText, IconURL, ListIsAvailableOnWebsite, IsAffinity, IsEntity)Values(" & _
                                          Me.m_AffCode & ", " & Me.m_Descr & ", " & Me.m_Public & ", " & _
                                          Me.m_Icon & ", " & Me.m_AffCodeTypeID.ToString & ", " & Me.m_IconText & ", " & Me.m_IconURL & ", " & _
                                          Me.m_ListIsAvailableOnWebsite.ToString & ", " & Me.m_IsAffinity.ToString & ", " & Me.m_IsEntity.ToString & ")"

            'Delete and Insert the affiliation record
            ADOBelbenix.ExecuteDeleteCommand(Delete_String)
            ADOBelbenix.ExecuteInsertCommand(Insert_String)

            ADOBelbenix.Dispose()

            Return "Affiliation Code Saved."
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the row found under AffCodeOLD with the current field values and carries a code
    ''' rename into AffPro, AffinityGroup and Committee. Guard failures come back as return strings
    ''' rather than exceptions, so callers must compare the result with the success text.
    ''' </summary>
    Public Function UpdateAffiliation() As String
        Try
            'The 'All' and 'Member' affiliation codes cannot be changed
            If UCase(Me.m_AffCodeOLD) = "'ALL'" Then Return "You cannot insert or change the 'All' affiliation code"
            If UCase(Me.m_AffCodeOLD) = "'MEMBER'" Then Return "You cannot insert or change the 'Member' affiliation code"


            'Community (Social Network) affiliation codes cannot be updated
            Dim ADOBelbenix As New IG_Data("")
            ' Checks the stored row under the old code. A separate IG_Data is used and released
            ' before the batch runs.
            Dim IsAffinity As Boolean = ADOBelbenix.ExecuteScalarCommand("Select IsAffinity From Affiliation Where AffCode = " & Me.m_AffCodeOLD, IG_Data.ExpectedType.BooleanType)
            ADOBelbenix.Dispose()

            If IsAffinity = True Then Return "You cannot update Community (Social Network) affiliation codes"

            ' Each statement begins with a space, so the four strings join into one batch. Every
            ' WHERE clause uses the old code, and Affiliation is updated first.
            Dim Update_String As String = " UPDATE Affiliation Set AffCode = " & Me.m_AffCode & " , Descr = " & Me.m_Descr & " , PublicDisplay = " & Me.m_Public.ToString & _
                                          ", Icon = " & Me.m_Icon & ", AffCodeTypeID = " & Me.m_AffCodeTypeID.ToString & ", IconText = " & Me.m_IconText & ", IconURL = " & Me.m_IconURL & _
                                          ", ListIsAvailableOnWebsite = " & Me.m_ListIsAvailableOnWebsite.ToString & ", IsAffinity = " & Me.m_IsAffinity.ToString & ", IsEntity = " & Me.m_IsEntity.ToString & _
                                          " WHERE AffCode = " & Me.m_AffCodeOLD
            Dim AffProUpdate As String = " UPDATE AffPro Set AffCode = " & Me.m_AffCode & " WHERE AffCode = " & Me.m_AffCodeOLD
            ' Overwrites the affinity group's Title with the affiliation's Descr, keeping the two
            ' in step.
            Dim AffinGrpUpdate As String = " UPDATE AffinityGroup Set AffCode = " & Me.m_AffCode & ", Title = " & Me.m_Descr & " WHERE AffCode = " & Me.m_AffCodeOLD
            Dim CmteUpdate As String = " UPDATE Committee Set AffCode = " & Me.m_AffCode & " WHERE AffCode = " & Me.m_AffCodeOLD

            'Update the Affiliation
            Me.SqlCommand1.CommandText = Update_String + AffProUpdate + AffinGrpUpdate + CmteUpdate

            ' Closing a connection left open lets the call start from a known state. The Finally
            ' block closes it again whether or not the batch succeeds.
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()

            Return "Affiliation Saved"
        Catch ex As Exception
            Throw ex
        Finally
            Me.SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Removes the affiliation under AffCodeOLD together with its profile links and the affinity
    ''' group data tied to it, in one batch through SqlConnection1. It uses the same
    ''' string-returning guards as UpdateAffiliation.
    ''' </summary>
    Public Function DeleteAffiliation() As String
        Try
            'The 'All' and 'Member' affiliation codes cannot be deleted
            If UCase(Me.m_AffCodeOLD) = "'ALL'" Then Return "You cannot delete the 'All' affiliation code"
            If UCase(Me.m_AffCodeOLD) = "'MEMBER'" Then Return "You cannot delete the 'Member' affiliation code"


            'Community (Social Network) affiliation codes cannot be deleted
            Dim ADOBelbenix As New IG_Data("")
            Dim IsAffinity As Boolean = ADOBelbenix.ExecuteScalarCommand("Select IsAffinity From Affiliation Where AffCode = " & Me.m_AffCodeOLD, IG_Data.ExpectedType.BooleanType)
            ADOBelbenix.Dispose()

            If IsAffinity = True Then Return "You cannot delete Community (Social Network) affiliation codes"

            'Delete the corresponding Affinity Group, Invitations, Work Groups and Members
            Dim Delete_String As String = " Delete From Affiliation Where AffCode = " & Me.m_AffCodeOLD
            Dim Delete_String_AffPro As String = " Delete From AffPro Where AffCode = " & Me.m_AffCodeOLD
            ' These rows are found through AffinityGroup.AffinityID, so they must be deleted
            ' before AffinityGroup itself, which goes last. ISNULL turns a missing group into '',
            ' which matches only when AffCodeOLD is the empty literal.
            Dim Delete_String_AffinityInvitationBatchHeader As String = " Delete From AffinityInvitationBatchHeader Where ISNULL((Select AffinityGroup.AffCode from affinitygroup Where AffinityGroup.AffinityID = AffinityInvitationBatchHeader.AffinityID), '') = " & Me.m_AffCodeOLD
            Dim Delete_String_AffinityInvitations As String = " Delete From AffinityInvitations Where ISNULL((Select AffinityGroup.AffCode from affinitygroup Where AffinityGroup.AffinityID = AffinityInvitations.AffinityID), '') = " & Me.m_AffCodeOLD
            Dim Delete_String_AffinityMember As String = " Delete From AffinityMember Where ISNULL((Select AffinityGroup.AffCode from affinitygroup Where AffinityGroup.AffinityID = AffinityMember.AffinityID), '') = " & Me.m_AffCodeOLD
            Dim Delete_String_AffinityWorkGroup As String = " Delete From AffinityWorkGroup Where ISNULL((Select AffinityGroup.AffCode from affinitygroup Where AffinityGroup.AffinityID = AffinityWorkGroup.AffinityID), '') = " & Me.m_AffCodeOLD
            ' Runs after AffinityWorkGroup is cleared and removes every member whose work group no
            ' longer exists, including members unrelated to this affiliation.
            Dim Delete_String_AffinityWorkGroupMembers As String = " Delete From AffinityWorkGroupMembers Where ISNULL((Select Count(*) From AffinityWorkGroup Where AffinityWorkGroup.WorkGroupID = AffinityWorkGroupMembers.WorkGroupID), 0) = 0 "
            ' Comes last because the earlier subqueries still look up these AffinityGroup rows.
            Dim Delete_String_AffinityGroup As String = " Delete From AffinityGroup Where AffCode = " & Me.m_AffCodeOLD

            'delete the affiliation
            Me.SqlCommand1.CommandText = Delete_String + Delete_String_AffPro + Delete_String_AffinityInvitationBatchHeader + Delete_String_AffinityInvitations + Delete_String_AffinityMember + Delete_String_AffinityWorkGroup + Delete_String_AffinityWorkGroupMembers + Delete_String_AffinityGroup
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()


            Return "Affiliation Deleted"
        Catch ex As Exception
            Throw ex
        Finally
            Me.SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Takes a raw code and quotes and escapes it here, unlike the properties above. It returns the
    ''' stored IsEntity flag as converted by IG_Data.
    ''' </summary>
    Public Function IsEntityAffCode(sAffCode As String) As Boolean
        Dim mblnIsEntity As Boolean = False
        Try
            Dim ADOBelbenix As New IG_Data("")
            mblnIsEntity = ADOBelbenix.ExecuteScalarCommand("Select IsEntity From Affiliation Where AffCode = '" & sAffCode.Replace("'", "''") & "'", IG_Data.ExpectedType.BooleanType)
            ADOBelbenix.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return mblnIsEntity
    End Function

    ''' <summary>
    ''' Returns the EntityID of the Entity row that shares the given raw code, found by joining
    ''' Affiliation to Entity on AffCode. The code is quoted and escaped here.
    ''' </summary>
    Public Function AffCodeEntityID(sAffCode As String) As Integer
        Dim mint_EntityID As Integer = 0
        Try
            Dim ADOBelbenix As New IG_Data("")
            mint_EntityID = ADOBelbenix.ExecuteScalarCommand("Select EntityID from Affiliation Inner Join Entity On Affiliation.AffCode = Entity.AffCode Where Affiliation.AffCode = '" & sAffCode.Replace("'", "''") & "'", IG_Data.ExpectedType.NumberType)
            ADOBelbenix.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return mint_EntityID
    End Function

End Class
