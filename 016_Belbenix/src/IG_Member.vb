Imports BelreNo.WC_ApplicationManager

Public Class IG_Member
    Inherits System.ComponentModel.Component


    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand

    Private components As System.ComponentModel.IContainer

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()

    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appReader As New System.Configuration.AppSettingsReader()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1.ConnectionString = ApplicationInstance.ConnectionString
        Me.SqlCommand1.Connection = Me.SqlConnection1

    End Sub

#End Region

#Region "Properties & Variables"
    'Variable that read the property
    Private m_ProfileID As Integer = 0
    Private m_DateCreated As String = "'" + Date.Now.ToShortDateString() + "'"
    Private m_DateChanged As String = "'" + Date.Now.ToShortDateString() + "'"
    Private mstr_MemberType As String = "''"
    Private mstr_MemberSince As String = "''"
    Private mstr_MemberSource As String = "''"
    Private mstr_DuesType As String = "''"
    Private mstr_DuesCycle As String = "''"
    Private mdec_DuesBasePrice As Decimal = 0.0
    Private mdec_DuesFLatFee As Decimal = 0.0
    Private mdec_DuesPayingUnits As Decimal = 0.0
    Private mdec_DuesAmountPerCycle As Decimal = 0.0
    Private mint_DuesCalcMonth As Integer = 0
    Private mdec_YearlyAmount As Decimal = 0.0
    Private mstr_Notes As String = "''"
    Private mbol_Inactive As Boolean = False

    Public Property ProfileID() As Integer
        Get
            ProfileID = m_ProfileID
        End Get
        Set(ByVal Value As Integer)
            m_ProfileID = Value
        End Set
    End Property

    Public Property DateCreated() As String
        Get
            DateCreated = m_DateCreated
        End Get
        Set(ByVal Value As String)
            m_DateCreated = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property DateChanged() As String
        Get
            DateChanged = m_DateChanged
        End Get
        Set(ByVal Value As String)
            m_DateChanged = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property MemberSince() As String
        Get
            MemberSince = mstr_MemberSince
        End Get
        Set(ByVal Value As String)
            mstr_MemberSince = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property MemberType() As String
        Get
            MemberType = mstr_MemberType
        End Get
        Set(ByVal Value As String)
            mstr_MemberType = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property MemberSource() As String
        Get
            MemberSource = mstr_MemberSource
        End Get
        Set(ByVal Value As String)
            mstr_MemberSource = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property DuesType() As String
        Get
            DuesType = mstr_DuesType
        End Get
        Set(ByVal Value As String)
            mstr_DuesType = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property DuesBasePrice() As Decimal
        Get
            DuesBasePrice = mdec_DuesBasePrice
        End Get
        Set(ByVal Value As Decimal)
            mdec_DuesBasePrice = Value
        End Set
    End Property

    Public Property DuesFlatFee() As Decimal
        Get
            DuesFlatFee = mdec_DuesFLatFee
        End Get
        Set(ByVal Value As Decimal)
            mdec_DuesFLatFee = Value
        End Set
    End Property

    Public Property DuesAmountPerCycle() As Decimal
        Get
            DuesAmountPerCycle = mdec_DuesAmountPerCycle
        End Get
        Set(ByVal Value As Decimal)
            mdec_DuesAmountPerCycle = Value
        End Set
    End Property

    Public Property DuesCycle() As String
        Get
            DuesCycle = mstr_DuesCycle
        End Get
        Set(ByVal Value As String)
            mstr_DuesCycle = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property DuesCalcMonth() As Integer
        Get
            DuesCalcMonth = mint_DuesCalcMonth
        End Get
        Set(ByVal Value As Integer)
            mint_DuesCalcMonth = Value
        End Set
    End Property

    Public Property YearlyAmount() As Decimal
        Get
            YearlyAmount = mdec_YearlyAmount
        End Get
        Set(ByVal Value As Decimal)
            mdec_YearlyAmount = Value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Notes = mstr_Notes
        End Get
        Set(ByVal Value As String)
            mstr_Notes = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property Inactive() As Boolean
        Get
            Inactive = mbol_Inactive
        End Get
        Set(ByVal Value As Boolean)
            mbol_Inactive = Value
        End Set
    End Property
#End Region

#Region "Methods to Edit Record"

    '''<summary>This method inserts the member record for this profile</summary>
    '''<remarks>
    ''' This method will run the proper code to delete and insert the 
    ''' AffPro record necessary as well.  In theory all of this should
    ''' take place within a transaction, but this method will be called
    ''' from the Profileinfo object and should be wrapped in a transaction
    ''' there.
    ''' </remarks>
    Public Function InsertMemberRecord(ByVal TransactionConnection As Data.SqlClient.SqlConnection, ByVal TransactionObject As Data.SqlClient.SqlTransaction) As String
        'First create this method so that there is a delete query
        'executed first so we do not error out should this record
        'for this program already exist.
        Dim DeleteMembership As String = " Delete From Member Where ProfileID = " + m_ProfileID.ToString
        Dim strInsertMembership As String = " Insert Into Member(ProfileID, DateCreated, DateChanged) VALUES(" + m_ProfileID.ToString + ", " + m_DateCreated + ", " + m_DateChanged + ")"
        Dim DeleteAffPro As String = " Delete From AffPro Where ProfileID = " + m_ProfileID.ToString + " AND AffCode = 'Member'"
        Dim strInsertAffPro As String = " Insert Into AffPro(AffCode, ProfileID)Values('Member', " + m_ProfileID.ToString + ")"
        Dim strSQL As String = ""
        Try
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject

            'First, insert the record into the member table
            strSQL = DeleteMembership + strInsertMembership
            SqlCommand1.CommandText = strSQL
            SqlCommand1.ExecuteNonQuery()

            'Second, delete an existing record in the affpro table
            'with the member affiliate
            strSQL = DeleteAffPro + strInsertAffPro
            SqlCommand1.CommandText = strSQL
            SqlCommand1.ExecuteNonQuery()
            Return "Member set as active"
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    '''<summary>Makes a member as inactive</summary>
    '''<remarks>
    ''' The system allows for Memberships to just be made inactive.  By 
    ''' doing this, the determination of Members and Former Members is 
    ''' made and allows the user the flexibility to still store information
    ''' but no longer make these people active in the list.
    ''' </remarks>
    Public Function MakeMemberInactive(ByVal TransactionConnection As System.Data.SqlClient.SqlConnection, ByVal TransactionObject As Data.SqlClient.SqlTransaction) As String
        Dim UpdateMember As String = "Update Member Set Inactive = 1 where ProfileID = " + m_ProfileID.ToString
        Dim DeleteAffPro As String = " Delete From AffPro Where ProfileID = " + m_ProfileID.ToString + " AND AffCode = 'Member'"
        Try
            'Set the new connection and transaction objects up
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject
            'First check to see if the profile is currently a Member.
            'if so, then just update it to make it inactive
            If IsCurrentlyAMember(m_ProfileID, TransactionConnection, TransactionObject) = True Then
                SqlCommand1.CommandText = UpdateMember
                SqlCommand1.ExecuteNonQuery()

                'Now remove them from the Member AffPro
                SqlCommand1.CommandText = DeleteAffPro
                SqlCommand1.ExecuteNonQuery()
                Return "Member set as inactive"
            Else
                Return "Profile is not a Member, so it does not need to be set as inactive"
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    '''<summary>Makes a member active</summary>
    '''<remarks>
    ''' This method inserts the Member record when the profile is not yet
    ''' a Member, clears the inactive flag and adds the profile to the
    ''' Member AffPro.
    ''' </remarks>
    Public Function MakeMemberActive(ByVal TransactionConnection As Data.SqlClient.SqlConnection, ByVal TransactionObject As Data.SqlClient.SqlTransaction) As String
        Dim UpdateMember As String = "Update Member Set Inactive = 0 where ProfileID = " + m_ProfileID.ToString
        Dim DeleteAffPro As String = " Delete From AffPro Where ProfileID = " + m_ProfileID.ToString + " AND AffCode = 'Member'"
        Dim strInsertAffPro As String = " Insert Into AffPro(AffCode, ProfileID)Values('Member', " + m_ProfileID.ToString + ")"
        Dim strSQL As String = ""
        Try
            'Set the new connection and transaction objects up
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject
            'First check to see if the profile is currently a Member.
            'if not, then insert the Member record
            If IsCurrentlyAMember(m_ProfileID, TransactionConnection, TransactionObject) = False Then
                InsertMemberRecord(TransactionConnection, TransactionObject)
            End If

            'Update the Member record to make it active
            SqlCommand1.CommandText = UpdateMember
            SqlCommand1.ExecuteNonQuery()

            'Now remove them from the Member AffPro, then add them as a Member
            strSQL = DeleteAffPro + strInsertAffPro
            SqlCommand1.CommandText = strSQL
            SqlCommand1.ExecuteNonQuery()
            Return "Member Saved"
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    '''<summary>Checks to see if the member exists in the program</summary>
    '''<remarks>
    ''' This method will be used to check if the Member exists in the database.
    ''' It will be used any time data is saved to insert or edit the record when 
    ''' necessary and minimize the amount of programming necessary to have that
    ''' logic to check if it does or does not exist prior to run the necessary code.
    ''' </remarks>
    Public Function IsCurrentlyAMember(ByVal iProfileID As Integer, ByVal TransactionConnection As Data.SqlClient.SqlConnection, ByVal TransactionObject As Data.SqlClient.SqlTransaction) As Boolean
        Try
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject

            SqlCommand1.CommandText = "Select ISNULL(Count(MemberID), 0) From Member Where ProfileID = " + iProfileID.ToString
            Dim ReturnValue As Integer = CInt(SqlCommand1.ExecuteScalar)
            If ReturnValue > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    '''<summary>Deletes a Member flag</summary>
    '''<remarks>
    ''' Based on a class-level variable it deletes any existing Member
    ''' record and deletes from the AffPro table as well.
    ''' </remarks>
    Public Function DeleteMember(ByVal TransactionConnection As Data.SqlClient.SqlConnection, ByVal TransactionObject As Data.SqlClient.SqlTransaction) As String
        Dim strDeleteMember As String = "Delete From Member where ProfileID = " + m_ProfileID.ToString
        Dim DeleteAffPro As String = " Delete From AffPro Where ProfileID = " + m_ProfileID.ToString + " AND AffCode = 'Member'"
        Try
            'Set the new connection and transaction objects up
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject

            'First, delete the record in the Member Table
            SqlCommand1.CommandText = strDeleteMember
            SqlCommand1.ExecuteNonQuery()

            'Second, delete an existing record in the affpro table
            'with the member affiliate
            SqlCommand1.CommandText = DeleteAffPro
            SqlCommand1.ExecuteNonQuery()
            Return "Member Flag Removed"

        Catch ex As Exception
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    '''<summary>Updates a Member Record into the database</summary>
    '''<remarks>
    ''' This method will update a record in the Member table.  It assumes
    ''' that the calling program has already verified that there exists
    ''' such a record prior to calling this method.
    ''' </remarks>
    Public Function UpdateMemberRecord(ByVal TransactionConnection As System.Data.SqlClient.SqlConnection, ByVal TransactionObject As System.Data.SqlClient.SqlTransaction) As String
        Try
            'Set the new connection and transaction under common objects
            'so that it can easily be added to the database or removed
            'if necessary
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject

            'Create the sql statement necessary to update
            'the Member record buiding the record changedate string.
            Dim strSQL As String = "Update Member Set " + _
                "MemberSince = " + mstr_MemberSince + ", " + _
                "DuesType = " + mstr_DuesType + ", " + _
                "MemberType = " + mstr_MemberType + ", " + _
                "MemberSource = " + mstr_MemberSource + ", " + _
                "DuesCycleAmount = " & mdec_DuesAmountPerCycle & ", " + _
                "DuesCycle = " + mstr_DuesCycle + ", " + _
                "YearlyAmount = " + mdec_YearlyAmount.ToString + ", " + _
                "Notes = " + mstr_Notes + ", " + _
                "DuesPayingUnits = " + mdec_DuesPayingUnits.ToString + ", " + _
                "DuesBasePrice = " + mdec_DuesBasePrice.ToString + ", " + _
                "DuesFlatFee = " + mdec_DuesFLatFee.ToString + ", " + _
                "DuesCalcMonth = " + mint_DuesCalcMonth.ToString + ", " + _
                "DateChanged = " + m_DateChanged + " " + _
                "Where ProfileID = " & m_ProfileID

            'put the update string into the command object
            SqlCommand1.CommandText = strSQL

            'Execute the update
            SqlCommand1.ExecuteNonQuery()

            'Save or make inactive
            If Me.mbol_Inactive = True Then
                Me.MakeMemberInactive(TransactionConnection, TransactionObject)
            Else
                Me.MakeMemberActive(TransactionConnection, TransactionObject)
            End If

            Return "Member Record Saved"

        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region


End Class
