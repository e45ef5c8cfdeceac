' Keeps one committee row in fields that are already formatted as SQL text literals, and builds
' INSERT, UPDATE and DELETE statements by joining those fields into command text. Each string
' setter wraps its value in single quotes and doubles any embedded quotes, so the save methods can
' concatenate fields without quoting them again. InsertCommittee checks the type and the
' affiliation code, then stores the new key in CommitteeID, which UpdateCommittee and
' DeleteCommittee use to find the row. DeleteCommittee clears affiliation codes from member
' profiles first, then removes the committee, meeting, member and attendee rows in one
' transaction.
Imports System.Data.SqlClient


Public Class IG_Committee
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Calls the parameterless constructor so InitializeComponent runs, then joins the container so
    ''' that disposing the container also disposes this component.
    ''' </summary>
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
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' InitializeComponent binds SqlCommand1 to SqlConnection1 and gives it the application-wide
    ''' connection string. It also sets the calling thread's culture to en-US, which affects all
    ''' later date and number formatting on that thread, not just this component. UpdateCommittee
    ''' uses this pair when no transaction is passed.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appSettings As New System.Configuration.AppSettingsReader()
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
    ''' Text fields start as "''", the SQL literal for an empty string, so an unset field still
    ''' fills its slot in VALUES and SET. InsertCommittee treats "''" in CommitteeType as unset.
    ''' </summary>
    Private mstr_CommitteeType As String = "''"
    Private mstr_AffCode As String = "''"
    ''' <summary>
    ''' Zero means no saved row. InsertCommittee replaces it with the key returned by the data
    ''' layer, and DeleteCommittee refuses to run while it is zero.
    ''' </summary>
    Private mint_CommitteeID As Integer = 0
    Private mstr_Descr As String = "''"
    Private mstr_Name As String = "''"
    ''' <summary>
    ''' Both timestamps are taken when the object is constructed and are quoted in the thread
    ''' culture in effect at that moment.
    ''' </summary>
    Private mstr_DateCreated As String = "'" & Date.Now.ToString & "'"
    Private mstr_DateChanged As String = "'" & Date.Now.ToString & "'"
    Private mint_Active As Integer = 0
    Private mint_OnGoing As Integer = 0
    ''' <summary>
    ''' StartDate and EndDate have no quoted default, so callers should set both before
    ''' InsertCommittee or UpdateCommittee to give those columns a literal.
    ''' </summary>
    Private mstr_StartDate As String
    Private mstr_EndDate As String
    Private mstr_ChangedBy As String = "''"
    Private mstr_AssignedTo As String = "''"
    Private mstr_Notes As String = "''"
    Private mint_IsPublic As Integer = 0
    Private mstr_Address1 As String = "''"
    Private mstr_Address2 As String = "''"
    Private mstr_City As String = "''"
    Private mstr_State As String = "''"
    Private mstr_Zip As String = "''"
    Private mstr_ZipExt As String = "''"
    ''' <summary>
    ''' Getters return the stored literal with its quotes. Setting A'B stores 'A''B', and assigning
    ''' that value back to a setter quotes it again as '''A''''B'''.
    ''' </summary>
    Public Property AssignedTo() As String
        Get
            Return mstr_AssignedTo
        End Get
        Set(ByVal Value As String)
            mstr_AssignedTo = "'" & Replace(Value, "'", "''") & "'"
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
    Public Property IsPublic() As Integer
        Get
            Return mint_IsPublic
        End Get
        Set(ByVal Value As Integer)
            mint_IsPublic = Value
        End Set
    End Property

    Public Property CommitteeType() As String
        Get
            Return mstr_CommitteeType
        End Get
        Set(ByVal Value As String)
            mstr_CommitteeType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property AffCode() As String
    Get
            Return mstr_AffCode
        End Get
        Set(ByVal Value As String)
            mstr_AffCode = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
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

    Public Property OnGoing() As Integer
        Get
            Return mint_OnGoing
        End Get
        Set(ByVal Value As Integer)
            mint_OnGoing = Value
        End Set
    End Property

    Public Property StartDate() As String
        Get
            Return mstr_StartDate
        End Get
        Set(ByVal Value As String)
            mstr_StartDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property EndDate() As String
        Get
            Return mstr_EndDate
        End Get
        Set(ByVal Value As String)
            mstr_EndDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal Value As String)
            mstr_Name = "'" & Replace(Value, "'", "''") & "'"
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


    Public Property Address1() As String
        Get
            Return mstr_Address1
        End Get
        Set(ByVal Value As String)
            mstr_Address1 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Address2() As String
        Get
            Return mstr_Address2
        End Get
        Set(ByVal Value As String)
            mstr_Address2 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal Value As String)
            mstr_City = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal Value As String)
            mstr_State = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal Value As String)
            mstr_Zip = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ZipExt() As String
        Get
            Return mstr_ZipExt
        End Get
        Set(ByVal Value As String)
            mstr_ZipExt = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Throws before any insert when CommitteeType is unset or when any committee row already has
    ''' the same affiliation code. On success, CommitteeID holds the new key.
    ''' </summary>
    Public Sub InsertCommittee()
        ' Setting CommitteeType to an empty string also stores "''", so it fails this check just
        ' as if it had never been set.
        If mstr_CommitteeType = "''" Then
            Throw New Exception("Commitee Type must be set")
        End If
        ' Removes the apostrophes from the stored literal, because the check adds its own quoting.
        ' With the default AffCode the check looks for an empty code, so a second committee
        ' without a code is refused once one already exists.
        If AffCodeIsAlreadyTakenByAnotherCommittee(mstr_AffCode.Replace("'", "")) Then
            Throw New Exception("Committee Affiliation Codes must be unique.  A Committee already has an affiliation code of " & mstr_AffCode.Replace("'", "") & ".")
        End If

        ' The column list and the VALUES list must stay in the same order. String fields already
        ' carry their quotes, and the integer fields are added unquoted as decimal text.
        Dim SQL As String = "INSERT INTO COMMITTEE " & _
                              "(AffCode, " & _
                              "CommitteeType, " & _
                              "Name, " & _
                              "Descr, " & _
                              "Active, " & _
                              "OnGoing, " & _
                              "StartDate, " & _
                              "EndDate, " & _
                              "DateCreated, " & _
                              "DateChanged, " & _
                              "ChangedBy, " & _
                              "AssignedTo, " & _
                              "Notes, " & _
                              "IsPublic, " & _
                              "MeetAddress1, " & _
                              "MeetAddress2, " & _
                              "MeetCity, " & _
                              "MeetState, " & _
                              "MeetZip, " & _
                              "MeetZipExt) " & _
                              "Values(" & _
                              mstr_AffCode & ", " & _
                              mstr_CommitteeType & ", " & _
                              mstr_Name & ", " & _
                              mstr_Descr & ", " & _
                              mint_Active.ToString & ", " & _
                              mint_OnGoing.ToString & ", " & _
                              mstr_StartDate & ", " & _
                              mstr_EndDate & ", " & _
                              mstr_DateCreated & ", " & _
                              mstr_DateChanged & ", " & _
                              mstr_ChangedBy & ", " & _
                              mstr_AssignedTo & ", " & _
                              mstr_Notes & ", " & _
                              mint_IsPublic.ToString & ", " & _
                              mstr_Address1 & ", " & _
                              mstr_Address2 & ", " & _
                              mstr_City & ", " & _
                              mstr_State & ", " & _
                              mstr_Zip & ", " & _
                              mstr_ZipExt & ")"

        Try
            Dim oData As New IG_Data("")
            ' The value that ExecuteInsertCommand returns becomes CommitteeID, so UpdateCommittee
            ' and DeleteCommittee can target the new row without reloading it.
            mint_CommitteeID = oData.ExecuteInsertCommand(SQL, Nothing, Nothing)
            oData.Dispose()

        Catch ex As Exception

            Throw ex
        End Try


    End Sub
    ''' <summary>
    ''' With a transaction, the command runs on the caller's connection and transaction, which the
    ''' caller opens, commits and closes. Without one, the method opens and closes SqlConnection1
    ''' itself. SqlCommand1 keeps the caller's connection and transaction after the call returns.
    ''' </summary>
    Public Sub UpdateCommittee(Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing)
        Try
            If TransactionObject IsNot Nothing Then
                SqlCommand1.Transaction = TransactionObject
                SqlCommand1.Connection = TransactionConnection
            Else
                SqlConnection1.Open()
            End If

            ' Every column is overwritten from the fields, DateCreated included, so any field not
            ' loaded from the existing row replaces the stored value with its default.
            SqlCommand1.CommandText = "UPDATE Committee " & _
                 "SET AffCode = " & mstr_AffCode & ", " & _
                 "CommitteeType = " & mstr_CommitteeType & ", " & _
                 "Name = " & mstr_Name & ", " & _
                 "Descr = " & mstr_Descr & ", " & _
                 "Active = " & mint_Active & ", " & _
                 "OnGoing = " & mint_OnGoing & ", " & _
                 "StartDate = " & mstr_StartDate & ", " & _
                 "EndDate = " & mstr_EndDate & ", " & _
                 "DateCreated = " & mstr_DateCreated & ", " & _
                 "DateChanged = " & mstr_DateChanged & ", " & _
                 "ChangedBy = " & mstr_ChangedBy & ", " & _
                 "AssignedTo = " & mstr_AssignedTo & ", " & _
                 "Notes = " & mstr_Notes & ", " & _
                 "IsPublic = " & mint_IsPublic & ", " & _
                 "MeetAddress1 = " & mstr_Address1 & ", " & _
                 "MeetAddress2 = " & mstr_Address2 & ", " & _
                 "MeetCity = " & mstr_City & ", " & _
                 "MeetState = " & mstr_State & ", " & _
                 "MeetZip = " & mstr_Zip & ", " & _
                 "MeetZipExt = " & mstr_ZipExt & _
                 "WHERE CommitteeID = " & mint_CommitteeID

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
                SqlConnection1.Open()
            End If


            SqlCommand1.ExecuteNonQuery()
        Catch ex As Exception
            Throw ex
        Finally
            ' Only the connection this method opened is closed here. A caller's transactional
            ' connection stays open for the rest of its work.
            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the committee and its dependent rows by CommitteeID after clearing affiliation codes
    ''' from member profiles. The deletes commit together in one transaction.
    ''' </summary>
    Public Sub DeleteCommittee()
        If mint_CommitteeID = 0 Then
            Throw New Exception("Committee ID Property Must Be set")
        End If
        'This delete exists here and needs to exist bc we do not have a ProfileAffCommittee table and we do not want to store the aff record on the commitee. If we do not add this, the aff code would become orphaned on the profiles assigned to this committee

        Dim SQL As String = " DELETE FROM COMMITTEE WHERE CommitteeID = " & mint_CommitteeID
        Dim SQL1 As String = " DELETE FROM COMMITTEEMEETING WHERE CommitteeID = " & mint_CommitteeID
        Dim SQL2 As String = " DELETE FROM COMMITTEEMEMBER WHERE CommitteeID = " & mint_CommitteeID
        Dim SQL3 As String = " DELETE FROM COMMITTEEMEETINGATTENDEE WHERE CommitteeID = " & mint_CommitteeID

        Dim objData As New IG_Data("")
        objData.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            ' The cleanup must come before the delete batch, because it reads the AffCode from the
            ' Committee row and the member list from CommitteeMember, and the batch removes both.
            RemoveAllCommitteAffCodesOnCommitteeDelete(mint_CommitteeID, objData.Connection, objData.Transaction)
            ' Each statement begins with a space, so the joined text runs as one batch. For
            ' CommitteeID 7 it reads " DELETE FROM COMMITTEE WHERE CommitteeID = 7 DELETE FROM
            ' COMMITTEEMEETING WHERE CommitteeID = 7" and so on through the attendee table.
            objData.ExecuteDeleteCommand(SQL & SQL1 & SQL2 & SQL3, objData.Connection, objData.Transaction)
            objData.CommitTransaction()
            objData.Dispose()
        Catch ex As Exception

            Throw ex
        End Try


    End Sub


    ''' <summary>
    ''' Reads the committee's AffCode and, when it is not empty, calls DeleteAffCode for each
    ''' profile listed in CommitteeMember for that committee. Reads go through a separate IG_Data
    ''' instance, and DeleteAffCode receives that instance's transaction and connection.
    ''' </summary>
    Public Sub RemoveAllCommitteAffCodesOnCommitteeDelete(ByVal CommitteeID As Integer, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction)
        Try
            Dim oData As New IG_Data("")
            Dim NewAffCode As String = oData.ExecuteScalarCommand("Select AffCode From Committee Where CommitteeID = " & CommitteeID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
            If NewAffCode <> "" Then
                Dim oProfileAffCode As New IG_ProfileAffCode
                oData.OpenDataReader("Select ProfileID From CommitteeMember Where CommitteeID = " & CommitteeID.ToString)
                ' One IG_ProfileAffCode object is reused for every member row, with AffCode and
                ' ProfileID reset on each pass before DeleteAffCode runs.
                Do While oData.DataReader.Read
                    oProfileAffCode.ActionFromCommitteeArea = True
                    oProfileAffCode.AffCode = NewAffCode
                    oProfileAffCode.ProfileID = oData.DataReader.GetInt32(0)
                    oProfileAffCode.DeleteAffCode(oData.Transaction, oData.Connection)
                Loop
                oProfileAffCode.AffCode = NewAffCode
            End If
            oData.Dispose()
        Catch ex As Exception

            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Counts every Committee row with the given code, including any row for this committee, and
    ''' returns True when the count is above zero. The code must be passed unquoted, because quoting
    ''' is applied here.
    ''' </summary>
    Public Function AffCodeIsAlreadyTakenByAnotherCommittee(ByVal AffCode As String) As Boolean
        Dim returnVal As Boolean = False
        Try
            Dim oData As New IG_Data("")
            Dim CheckAffCode As String = "'" & AffCode.Replace("'", "''") & "'"
            Dim counter As Integer = CInt(oData.ExecuteScalarCommand("Select Count(*) From Committee Where AffCode = " & CheckAffCode, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            If counter > 0 Then returnVal = True
            oData.Dispose()

        Catch ex As Exception

            Throw ex
        End Try
        Return returnVal
    End Function

End Class
