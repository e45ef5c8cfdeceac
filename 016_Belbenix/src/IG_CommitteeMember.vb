' Manages one row in CommitteeMember and keeps the member profile's affiliation code in step with
' that membership. Most methods read the committee's AffCode from Committee and count the matching
' AffPro rows for the profile. They then hand adding or removing that code to IG_ProfileAffCode
' before writing the membership change through SqlCommand1. Insert and delete use the component's
' own connection, while the activate and inactivate methods can run on a caller's transaction and
' connection instead. ChangeAllCommitteeMemberAffCodes passes the caller's transaction arguments
' to every code change. String properties hold ready-made SQL literals that the statements join in
' directly.
Imports System.Data.SqlClient

Public Class IG_CommitteeMember
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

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
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' As in the other data components, InitializeComponent sets the thread culture to en-US and
    ''' binds the command to a connection built from the application's connection string.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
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

    ''' <summary>
    ''' CommitteeID and CommitteeMemberID are required by the methods that check them. A ProfileID
    ''' of 0 skips every affiliation code step.
    ''' </summary>
    Private mint_CommitteeID As Integer = 0
    Private mint_CommitteeMemberID As Integer = 0
    Private mstr_Title As String = "''"
    Private mint_ProfileID As Integer = 0
    Private mint_OrgProfileID As Integer = 0
    ''' <summary>
    ''' Date defaults hold the construction time as a quoted literal, so an unset DateInactive or
    ''' TermExpires is still written as that time rather than as an empty value.
    ''' </summary>
    Private mstr_MemberSince As String = "'" & DateTime.Now.ToString() & "'"
    Private mstr_DateCreated As String = "'" & DateTime.Now.ToString() & "'"
    Private mstr_DateChanged As String = "'" & DateTime.Now.ToString() & "'"
    Private mstr_ChangedBy As String = "''"
    ''' <summary>
    ''' Active is written as a plain integer by the insert only. The inactive and active methods
    ''' write 0 and 1 directly instead of using this field.
    ''' </summary>
    Private mint_Active As Integer = 0
    Private mstr_Notes As String = "''"
    Private Mstr_DateInactive As String = "'" & DateTime.Now.ToString & "'"
    Private mstr_TermExpires As String = "'" & DateTime.Now.ToString & "'"

    ''' <summary>
    ''' The custom fields default to an empty SQL string literal until their setters are used.
    ''' </summary>
    Private mstr_Custom1 As String = "''"
    Private mstr_Custom2 As String = "''"
    Private mstr_Custom3 As String = "''"
    Private mstr_Custom4 As String = "''"
    Private mstr_Custom5 As String = "''"

    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal Value As String)
            ' This setter quotes the same way as every other string setter here: setting it's
            ' stores 'it''s', and the getter returns that literal.
            mstr_Title = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal Value As String)
            mstr_Notes = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property CommitteeMemberID() As Integer
        Get
            Return mint_CommitteeMemberID
        End Get
        Set(ByVal Value As Integer)
            mint_CommitteeMemberID = Value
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

    Public Property OrgProfileID() As Integer
        Get
            Return mint_OrgProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_OrgProfileID = Value
        End Set
    End Property


    Public Property CommitteeID() As Integer
        Get
            Return mint_CommitteeID
        End Get
        Set(ByVal Value As Integer)
            mint_CommitteeID = Value
        End Set
    End Property


    Public Property Active() As Integer
        Get
            Return mint_Active
        End Get
        Set(ByVal Value As Integer)
            mint_Active = Value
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

    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property DateInactive() As String
        Get
            Return Mstr_DateInactive
        End Get
        Set(ByVal Value As String)
            Mstr_DateInactive = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    Public Property TermExpires() As String
        Get
            Return mstr_TermExpires
        End Get
        Set(ByVal Value As String)
            mstr_TermExpires = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Custom1() As String
        Get
            Return mstr_Custom1
        End Get
        Set(ByVal Value As String)
            mstr_Custom1 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Custom2() As String
        Get
            Return mstr_Custom2
        End Get
        Set(ByVal Value As String)
            mstr_Custom2 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Custom3() As String
        Get
            Return mstr_Custom3
        End Get
        Set(ByVal Value As String)
            mstr_Custom3 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Custom4() As String
        Get
            Return mstr_Custom4
        End Get
        Set(ByVal Value As String)
            mstr_Custom4 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Custom5() As String
        Get
            Return mstr_Custom5
        End Get
        Set(ByVal Value As String)
            mstr_Custom5 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ' - To Insert A Committee Member not using tranactions
    Public Function InsertCommitteeMember() As String
        ' CommitteeID is checked inside the Try, so any later failure also comes back as a message
        ' rather than an exception.
        Try
            If mint_CommitteeID = 0 Then
                Return "Commitee ID must be set"
            End If

            ' - Add the Committee affiliated code if it doesn't yet exist for the profiile
            If Not mint_ProfileID = 0 Then
                ' When a profile is given, the committee's AffCode is added to it first unless an
                ' AffPro row already holds it. This runs as its own open and close before the
                ' member insert, so a later insert failure leaves the added code in place.
                Dim sAffCode As String = ""
                Dim intCount As Integer = 0

                SqlCommand1.CommandText = "Select AffCode From Committee Where CommitteeID = " & mint_CommitteeID.ToString()
                SqlConnection1.Open()

                ' If no Committee row matches, ExecuteScalar returns Nothing and ToString throws.
                ' The Catch then returns that message, and no member row is inserted.
                sAffCode = SqlCommand1.ExecuteScalar.ToString()
                SqlCommand1.CommandText = "Select Count(AffCode)From AffPro Where AffPro.ProfileID = " & mint_ProfileID.ToString() & " AND AffCode = '" & Replace(sAffCode, "'", "''") & "'"
                ' The count comes back as an Object and is converted implicitly to Integer.
                intCount = SqlCommand1.ExecuteScalar
                SqlConnection1.Close()

                If intCount = 0 Then
                    ' The helper gets ActionFromCommitteeArea set to True before the call, and no
                    ' transaction is passed to it.
                    Dim objIG_ProfileAffCode As New IG_ProfileAffCode
                    objIG_ProfileAffCode.ActionFromCommitteeArea = True
                    objIG_ProfileAffCode.ProfileID = mint_ProfileID
                    objIG_ProfileAffCode.AffCode = sAffCode
                    objIG_ProfileAffCode.InsertAffCode(Nothing, Nothing)
                    objIG_ProfileAffCode = Nothing
                End If
            End If

            ' The column list and the value list must stay in the same order. String fields go in
            ' unquoted because they already hold literals.
            Dim strSQL As String = "INSERT INTO COMMITTEEMEMBER(" _
                                    & "CommitteeID, " _
                                    & "ProfileID, " _
                                    & "OrgProfileID, " _
                                    & "Title, " _
                                    & "MemberSince, " _
                                    & "Active, " _
                                    & "Notes, " _
                                    & "DateCreated, " _
                                    & "DateChanged, " _
                                    & "ChangedBy, " _
                                    & "DateInactive, " _
                                    & "TermExpires, " _
                                    & "Custom1, " _
                                    & "Custom2, " _
                                    & "Custom3, " _
                                    & "Custom4, " _
                                    & "Custom5" _
                                    & ")VALUES(" _
                                    & mint_CommitteeID.ToString() & ", " _
                                    & mint_ProfileID.ToString() & ", " _
                                    & mint_OrgProfileID.ToString() & ", " _
                                    & mstr_Title & ", " _
                                    & mstr_MemberSince & ", " _
                                    & mint_Active.ToString() + ", " _
                                    & mstr_Notes & ", " _
                                    & mstr_DateCreated & ", " _
                                    & mstr_DateChanged & ", " _
                                    & mstr_ChangedBy & ", " _
                                    & Mstr_DateInactive & ", " _
                                    & mstr_TermExpires & ", " _
                                    & mstr_Custom1 & ", " _
                                    & mstr_Custom2 & ", " _
                                    & mstr_Custom3 & ", " _
                                    & mstr_Custom4 & ", " _
                                    & mstr_Custom5 _
                                    & ")"
            SqlCommand1.CommandText = strSQL

            ' Open throws on an already open connection, so any open state is reset first.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Committee Member Saved"

        Catch ex As Exception
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function
    ' - Delete a committee member and remove the Commitee membership affiliation code
    ' - as long as following AffCode for the Committee is not also an Event, a Book ,or another Committee and the Profile is not already connected to that code through its original insertion
    Public Sub DeleteCommitteeMember()

        ' Unlike the insert, this method throws when the ID is unset.
        If mint_CommitteeMemberID = 0 Then
            Throw New Exception("Committee Member ID Property Must Be set")
        End If

        Dim sAffCode As String = ""
        Dim intSourceCount As Integer = 0
        Dim intProfileID As Integer = 0
        Dim intCommitteeID As Integer = 0

        ' ProfileID and CommitteeID are read from the stored row rather than from this object's
        ' properties, so only CommitteeMemberID has to be set.
        SqlConnection1.Open()
        SqlCommand1.CommandText = "Select ProfileID From CommitteeMember Where CommitteeMemberID = " & mint_CommitteeMemberID.ToString()
        ' With no matching row, ExecuteScalar returns Nothing, which converts to 0. The
        ' affiliation branch is then skipped, and the connection stays open until the reset below.
        ' A NULL ProfileID column returns DBNull, which does not convert to Integer and throws.
        intProfileID = SqlCommand1.ExecuteScalar
        SqlCommand1.CommandText = "Select CommitteeID From CommitteeMember Where CommitteeMemberID = " & mint_CommitteeMemberID.ToString()
        intCommitteeID = SqlCommand1.ExecuteScalar

        If Not intProfileID = 0 Then

            ' - Get the AffCode for the Commitee
            SqlCommand1.CommandText = "Select AffCode From Committee Where CommitteeID = " & intCommitteeID.ToString()
            sAffCode = SqlCommand1.ExecuteScalar.ToString

            ' - Determine if the Profile already has that related CommiteeCode
            SqlCommand1.CommandText = "Select Count(AffCode)From AffPro Where AffPro.ProfileID = " & intProfileID.ToString _
                & " AND AffCode = '" & Replace(sAffCode, "'", "''") & "'"
            intSourceCount = SqlCommand1.ExecuteScalar
            SqlConnection1.Close()

            ' - If profile already has affcode in the Commitee need to delete the AffCode
            ' - But first verify the Code is not used by any other sources. Otherwise we will get an error saying that is a bad AffCode
            If intSourceCount > 0 Then
                ' The code is removed only when the profile holds it. The removal runs on its own,
                ' before the member row is deleted.
                Dim objIG_ProfileAffCode As New IG_ProfileAffCode
                objIG_ProfileAffCode.ActionFromCommitteeArea = True
                objIG_ProfileAffCode.ProfileID = intProfileID
                objIG_ProfileAffCode.AffCode = sAffCode
                objIG_ProfileAffCode.DeleteAffCode(Nothing, Nothing)
                objIG_ProfileAffCode = Nothing
            End If

        End If


        ' The delete is keyed only on CommitteeMemberID and runs whether or not the lookups above
        ' found a row.
        SqlCommand1.CommandText = "DELETE FROM CommitteeMember WHERE CommitteeMemberID = " & mint_CommitteeMemberID

        Try
            ' The connection is still open here when the profile branch was skipped, so it is
            ' closed before being reopened.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

        Catch ex As Exception
            ' Errors are rethrown after Finally has closed the connection.
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    'sets the commiteemember to inactive
    Public Sub SetCommitteeMemberAsInactive(Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing, _
                                            Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing)

        If mint_CommitteeMemberID = 0 Then
            Throw New Exception("Committee Member ID Property Must Be set")
        End If

        Dim sAffCode As String = ""
        Dim intSourceCount As Integer = 0
        Dim intProfileID As Integer = 0
        Dim intCommitteeID As Integer = 0

        ' - 6/3/08 
        If Not TransactionObject Is Nothing Then
            ' With a transaction, SqlCommand1 is pointed at the caller's connection and
            ' transaction, and the caller owns opening and closing them. Only TransactionObject is
            ' tested, so both arguments must be passed together, and the reassignment stays on
            ' SqlCommand1 after the method returns.
            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.Connection = TransactionConnection
        Else
            SqlConnection1.Open()
        End If


        ' These reads run on whichever connection the command was just bound to.
        SqlCommand1.CommandText = "Select ProfileID From CommitteeMember Where CommitteeMemberID = " & mint_CommitteeMemberID.ToString()
        intProfileID = SqlCommand1.ExecuteScalar
        SqlCommand1.CommandText = "Select CommitteeID From CommitteeMember Where CommitteeMemberID = " & mint_CommitteeMemberID.ToString()
        intCommitteeID = SqlCommand1.ExecuteScalar

        If Not intProfileID = 0 Then

            ' - Get the AffCode for the Commitee
            SqlCommand1.CommandText = "Select AffCode From Committee Where CommitteeID = " & intCommitteeID.ToString()
            sAffCode = SqlCommand1.ExecuteScalar.ToString

            ' - Determine if the Profile already has that related CommiteeCode
            SqlCommand1.CommandText = "Select Count(AffCode)From AffPro Where AffPro.ProfileID = " & intProfileID.ToString _
                & " AND AffCode = '" & Replace(sAffCode, "'", "''") & "'"
            intSourceCount = SqlCommand1.ExecuteScalar

            ' - 6/3/08
            If TransactionObject Is Nothing Then
                ' Only the component's own connection is closed here. A caller's connection stays
                ' open for the rest of its transaction.
                SqlConnection1.Close()
            End If

            ' - If profile already has affcode in the Commitee need to delete the AffCode
            ' - But first verify the Code is not used by any other sources. Otherwise we will get an error saying that is a bad AffCode
            If intSourceCount > 0 Then
                Dim objIG_ProfileAffCode As New IG_ProfileAffCode
                objIG_ProfileAffCode.ActionFromCommitteeArea = True
                objIG_ProfileAffCode.ProfileID = intProfileID
                objIG_ProfileAffCode.AffCode = sAffCode
                ' - 6/3/08
                If Not TransactionObject Is Nothing Then
                    ' Passing the caller's transaction keeps the code removal in the same unit of
                    ' work as the update below.
                    objIG_ProfileAffCode.DeleteAffCode(TransactionObject, TransactionConnection)
                Else
                    objIG_ProfileAffCode.DeleteAffCode(Nothing, Nothing)
                End If
                objIG_ProfileAffCode = Nothing
            End If

        End If

        ' The update writes this object's DateInactive, DateChanged and ChangedBy literals. If
        ' they were never set, the construction-time defaults and an empty ChangedBy are written.
        SqlCommand1.CommandText = "Update CommitteeMember Set Active = 0, DateInactive = " & Mstr_DateInactive & ", DateChanged = " & mstr_DateChanged & ", ChangedBy = " & mstr_ChangedBy & " WHERE CommitteeMemberID = " & mint_CommitteeMemberID

        Try
            ' - 6/3/08
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                SqlConnection1.Open()
            End If

            ' With a transaction, this runs on the caller's connection, which must already be
            ' open.
            SqlCommand1.ExecuteNonQuery()

        Catch ex As Exception
            Throw ex
        Finally
            ' - 6/3/08
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            End If
        End Try
    End Sub

    ' - Set the commitee memeber to be active, with code change
    Public Sub SetCommitteeMemberAsActive(Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing, _
                                                           Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing)


        ' Unlike the inactive method, the whole body sits inside the Try, so even the missing-ID
        ' exception passes through the Catch and is rethrown.
        Try
            If mint_CommitteeMemberID = 0 Then
                Throw New Exception("Committee Member ID Property Must Be set")
            End If

            Dim sAffCode As String = ""
            Dim intSourceCount As Integer = 0
            Dim intProfileID As Integer = 0
            Dim intCommitteeID As Integer = 0

            ' - 6/3/08 
            If Not TransactionObject Is Nothing Then
                SqlCommand1.Transaction = TransactionObject
                SqlCommand1.Connection = TransactionConnection
            Else
                SqlConnection1.Open()
            End If


            SqlCommand1.CommandText = "Select ProfileID From CommitteeMember Where CommitteeMemberID = " & mint_CommitteeMemberID.ToString()
            intProfileID = SqlCommand1.ExecuteScalar
            SqlCommand1.CommandText = "Select CommitteeID From CommitteeMember Where CommitteeMemberID = " & mint_CommitteeMemberID.ToString()
            intCommitteeID = SqlCommand1.ExecuteScalar

            If Not intProfileID = 0 Then

                ' - Get the AffCode for the Commitee
                SqlCommand1.CommandText = "Select AffCode From Committee Where CommitteeID = " & intCommitteeID.ToString()
                sAffCode = SqlCommand1.ExecuteScalar.ToString

                ' - Determine if the Profile already has that related CommiteeCode
                SqlCommand1.CommandText = "Select Count(AffCode)From AffPro Where AffPro.ProfileID = " & intProfileID.ToString _
                    & " AND AffCode = '" & Replace(sAffCode, "'", "''") & "'"
                intSourceCount = SqlCommand1.ExecuteScalar
                ' Close is unconditional here. On the transaction path SqlConnection1 was never
                ' opened, and closing an already closed connection does nothing.
                SqlConnection1.Close()

                ' - If the Profile doesn't have the AffCode for the Commitee need to add the code
                If intSourceCount = 0 Then
                    ' This is the reverse of the inactive method: a missing code is added, and an
                    ' existing one is left alone.
                    Dim objIG_ProfileAffCode As New IG_ProfileAffCode
                    objIG_ProfileAffCode.ActionFromCommitteeArea = True
                    objIG_ProfileAffCode.ProfileID = intProfileID
                    objIG_ProfileAffCode.AffCode = sAffCode
                    ' - 6/3/08
                    If Not TransactionObject Is Nothing Then
                        objIG_ProfileAffCode.InsertAffCode(TransactionObject, TransactionConnection)
                    Else
                        objIG_ProfileAffCode.InsertAffCode(Nothing, Nothing)
                    End If
                    objIG_ProfileAffCode = Nothing
                End If

            End If

            ' Only Active and the change fields are updated. DateInactive keeps whatever value it
            ' had.
            SqlCommand1.CommandText = "Update CommitteeMember Set Active = 1, DateChanged = " & mstr_DateChanged & ", ChangedBy = " & mstr_ChangedBy & " WHERE CommitteeMemberID = " & mint_CommitteeMemberID

            ' - 6/3/08
            If TransactionObject Is Nothing Then
                ' Without a transaction, the connection is reset and reopened, because the lookup
                ' branch may have closed it or left it open.
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                SqlConnection1.Open()
            End If

            SqlCommand1.ExecuteNonQuery()

        Catch ex As Exception
            Throw ex
        Finally
            ' - 6/3/08
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Finds the membership that links a profile to the committee carrying sAffCode by joining
    ''' Committee to CommitteeMember. Quotes in the code are doubled, so codes containing
    ''' apostrophes still match. The result starts at 0 and is replaced by whatever
    ''' ExecuteScalarCommand returns, with no transaction passed.
    ''' </summary>
    Public Function GetCommitteeMemberID(ByVal iProfileID As Integer, ByVal sAffCode As String) As Integer
        Dim intCommitteeMemberID As Integer = 0
        Try
            Dim objIG_Data As New IG_Data("")
            intCommitteeMemberID = objIG_Data.ExecuteScalarCommand("Select CommitteeMember.CommitteeMemberID " & _
                                                 "from Committee Inner Join CommitteeMember ON Committee.CommitteeID = CommitteeMember.CommitteeID  " & _
                                                 "Where Committee.AffCode = '" & sAffCode.Replace("'", "''") & "' and CommitteeMember.ProfileID = " & iProfileID.ToString(), IG_Data.ExpectedType.NumberType, Nothing, Nothing)
            objIG_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return intCommitteeMemberID
    End Function

    ''' <summary>
    ''' Replaces OldAffCode with NewAffCode on every profile listed as a member of CommitteeID,
    ''' using the caller's transaction for each delete and insert. The CommitteeMember rows
    ''' themselves are not changed.
    ''' </summary>
    Public Sub ChangeAllCommitteeMemberAffCodes(ByVal CommitteeID As Integer, ByVal OldAffCode As String, ByVal NewAffCode As String, _
    ByVal TransactionObject As SqlTransaction, ByVal TransactionConnection As SqlConnection)

        Try

            Dim objIG_Data As New IG_Data("")
            ' One helper instance is reused for every row, so ProfileID and AffCode are reassigned
            ' before each call.
            Dim objIG_ProfileAffCode As New IG_ProfileAffCode()
            Dim strSQL As String = ""

            ' - Select the Profile ID then delete the Old AffCode and then insert the new AffCode
            objIG_Data.OpenDataReader("Select ProfileID From CommitteeMember Where CommitteeID = " & CommitteeID.ToString)

            ' - Remove the Old AffCode from the Profile
            While objIG_Data.DataReader.Read()
                ' GetInt32 needs ProfileID to be a non-NULL integer. A NULL value in any member
                ' row throws and ends the loop.
                objIG_ProfileAffCode.ProfileID = objIG_Data.DataReader.GetInt32(0)
                objIG_ProfileAffCode.AffCode = OldAffCode
                objIG_ProfileAffCode.DeleteAffCode(TransactionObject, TransactionConnection)
                ' ActionFromCommitteeArea is first set after the first DeleteAffCode call. That
                ' first delete therefore runs with the instance's initial flag value, and every
                ' later call runs with True.
                objIG_ProfileAffCode.ActionFromCommitteeArea = True

                ' - Insert the New AffCode for the Profile
                objIG_ProfileAffCode.ProfileID = objIG_Data.DataReader.GetInt32(0)
                objIG_ProfileAffCode.AffCode = NewAffCode
                objIG_ProfileAffCode.InsertAffCode(TransactionObject, TransactionConnection)
                objIG_ProfileAffCode.ActionFromCommitteeArea = True

            End While

            ' - Close the datareader
            objIG_Data.CloseDataReader()

            ' - Dispose of the objects
            objIG_Data.Dispose()

        Catch ex As Exception
            ' Any failure inside the loop leaves the changes already made to the caller's
            ' transaction, which decides whether to roll them back.
            Throw ex
        End Try

    End Sub

End Class
