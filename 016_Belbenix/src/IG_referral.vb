' Record referral activity and maintain the list of referral type codes in SQL Server, building
' each statement by splicing property values into SQL text. Every string setter stores its value
' already wrapped in single quotes with inner quotes doubled, so fields can be dropped straight
' into statements and an unset field reads as two quotes. IG_referral takes the caller's referral
' fields, copies them into an IG_ReferralSummary, and hands off to AddReferralSummaryEntry. That
' method either inserts a ReferralSummary row with a count of 1 or increments the count of the
' matching row. IG_ReferralType inserts, renames and deletes ReferralType rows, refuses codes
' shorter than three characters, and lists those short codes as system referrals.
Imports System.Configuration
Imports System.Threading
Imports System.Globalization
Imports System.Data.SqlClient
Imports BelreNo


''' <summary>
''' A designer-style component that gathers one referral's fields and records it through
''' IG_ReferralSummary; callers set the properties first and then call InsertReferral.
''' </summary>
Public Class IG_referral
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Registering with the container means disposing the container also disposes this component.
    ''' </summary>
    Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

#Region " Component Designer support "

    Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' InitializeComponent binds SqlCommand1 to SqlConnection1, takes the connection string from
    ''' WC_ApplicationManager.ApplicationInstance, and switches the current thread to en-US, which
    ''' governs later CDate parsing and Date.Now.ToString output on that thread.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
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

    'Common Properties

    Private mint_ReferralID As Integer = 0
    ''' <summary>
    ''' Integer fields go into SQL through ToString and need no quoting, unlike the string
    ''' properties below.
    ''' </summary>
    Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property
    Private mint_ProfileID As Integer = 0
    Property ReferralType() As String
        Get
            Return mstr_ReferralType
        End Get
        Set(ByVal Value As String)
            ' The getter returns the quoted form, not what was assigned: setting O'Neil yields
            ' 'O''Neil', and setting an empty string yields ''.
            mstr_ReferralType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' The default is the same text an empty assignment produces, so InsertReferral's blank check
    ''' catches both a type that was never set and one set to an empty string.
    ''' </summary>
    Private mstr_ReferralType As String = "''"

    Property ReferralDate() As String
        Get
            Return mstr_ReferralDate
        End Get
        Set(ByVal Value As String)
            ' The date is kept as text here and is only parsed later, when InsertReferral passes
            ' it through CDate.
            mstr_ReferralDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Private mstr_ReferralDate As String = "''"
    Property Username() As String
        Get
            Return mstr_Username
        End Get
        Set(ByVal Value As String)
            mstr_Username = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Private mstr_Username As String = "''"

    Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal Value As String)
            mstr_Notes = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Private mstr_Notes As String = "''"

    ''' <summary>
    ''' Returns a status message and never throws: a blank type gives a validation message, success
    ''' gives "Referral Saved", and any exception raised while building or saving the summary is
    ''' returned as its Message text.
    ''' </summary>
    Public Function InsertReferral() As String

        ' Compares against the quoted form, because the setter has already wrapped the value in
        ' quotes.
        If Trim(mstr_ReferralType) = "''" Then
            Return "Referral Type may not be blank"
        End If

        Dim strSQL As String
        ' The string fields already carry their quotes, so only commas are placed between the
        ' values.
        strSQL = "Insert Into MemberReferrals(ProfileID, ReferralType, Username, ReferralDate, ReferralNotes)" & _
        "VALUES(" + mint_ProfileID.ToString() + ", " + mstr_ReferralType + ", " + mstr_Username + ", " + mstr_ReferralDate + ", " + mstr_Notes + ")"

        SqlCommand1.CommandText = strSQL

        Try

            ' The summary setters quote their input again, so each field is first stripped of
            ' every apostrophe; a stored 'O''Neil' reaches the summary as ONeil.
            Dim objSummary As New IG_ReferralSummary

            objSummary.ProfileID = mint_ProfileID
            ' With en-US set on the thread, 'March 5, 2020' parses and becomes 3/5/2020; an unset
            ' date strips to an empty string, CDate throws, and the message is returned to the
            ' caller.
            objSummary.ReferralDate = CDate(mstr_ReferralDate.Replace("'", "")).ToShortDateString 'convert to short date only
            objSummary.ReferralNotes = mstr_Notes.Replace("'", "")
            objSummary.ReferralType = mstr_ReferralType.Replace("'", "")
            objSummary.UserName = mstr_Username.Replace("'", "")
            objSummary.ReferralNotes = mstr_Notes.Replace("'", "")
            ' Only the type, profile, date, notes and user name are set, so every other summary
            ' key stays at its default of 0 or an empty quoted string.
            objSummary.AddReferralSummaryEntry()


            Return "Referral Saved"

        Catch e As Exception
            Return e.Message
        Finally
            ' Closes the connection only if it is open.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try


    End Function

End Class


''' <summary>
''' Holds one ReferralSummary row's fields and writes them. Rows are keyed by type, profile, day,
''' target IDs, page, control and web input response, and repeat referrals with the same key raise
''' ReferralCount instead of adding rows.
''' </summary>
Public Class IG_ReferralSummary
    'Generic Referral Summary Class
    Public Property ReferralID() As Integer
        Get
            Return mint_ReferralID
        End Get
        Set(ByVal Value As Integer)
            mint_ReferralID = Value
        End Set
    End Property
    ''' <summary>
    ''' Used only by DeleteReferralSummary; the 0 default targets ReferralID 0.
    ''' </summary>
    Private mint_ReferralID As Integer = 0
    Property ReferralType() As String
        Get
            Return mstr_ReferralType
        End Get
        Set(ByVal Value As String)
            mstr_ReferralType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Private mstr_ReferralType As String = "''"
    Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)

            mint_ProfileID = Value
        End Set
    End Property
    Private mint_ProfileID As Integer = 0

    Property ReferralDate() As String
        Get
            Return mstr_ReferralDate
        End Get
        Set(ByVal Value As String)
            ' Normalises any parseable date to the en-US short form before quoting, for example
            ' 2020-03-05 14:30 becomes '3/5/2020'. This keeps the equality test in
            ' AddReferralSummaryEntry matching all referrals made on the same day. An unparseable
            ' value throws from the setter.
            Value = CDate(Value).ToShortDateString
            mstr_ReferralDate = "'" & Replace(Value, "'", "''") & "'"

        End Set
    End Property
    Private mstr_ReferralDate As String = "''"

    Property FirstReferralDateTime() As String
        Get
            Return mstr_FirstReferralDateTime
        End Get
        Set(ByVal Value As String)
            mstr_FirstReferralDateTime = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' VB runs field initializers before the body of Sub New, so this timestamp is formatted with
    ''' whatever culture the thread has at that moment.
    ''' </summary>
    Private mstr_FirstReferralDateTime As String = "'" & Date.Now.ToString & "'"

    Property LastReferralDateTime() As String
        Get
            Return mstr_LastReferralDateTime
        End Get
        Set(ByVal Value As String)
            mstr_LastReferralDateTime = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Inserted as the last referral time for a new row; when an existing row matches,
    ''' AddReferralSummaryEntry writes the current time instead.
    ''' </summary>
    Private mstr_LastReferralDateTime As String = "'" & Date.Now.ToString & "'"
    Property ReferralCount() As Integer
        Get
            Return mint_ReferralCount
        End Get
        Set(ByVal Value As Integer)
            mint_ReferralCount = Value
        End Set
    End Property
    Private mint_ReferralCount As Integer = 0
    Property ContentID() As Integer
        Get
            Return mint_ContentID
        End Get
        Set(ByVal Value As Integer)
            mint_ContentID = Value
        End Set
    End Property
    Private mint_ContentID As Integer = 0


    Property ListingID() As Integer
        Get
            Return mint_ListingID
        End Get
        Set(ByVal Value As Integer)
            mint_ListingID = Value
        End Set
    End Property
    Private mint_ListingID As Integer = 0
    Property CouponID() As Integer
        Get
            Return mint_CouponID
        End Get
        Set(ByVal Value As Integer)
            mint_CouponID = Value
        End Set
    End Property
    Private mint_CouponID As Integer = 0
    Property BCRequestID() As Integer
        Get
            Return mint_BCRequestID
        End Get
        Set(ByVal Value As Integer)
            mint_BCRequestID = Value
        End Set
    End Property
    Private mint_BCRequestID As Integer = 0
    Property InquiryID() As Integer
        Get
            Return mint_InquiryID
        End Get
        Set(ByVal Value As Integer)
            mint_InquiryID = Value
        End Set
    End Property
    Private mint_InquiryID As Integer = 0
    Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(ByVal Value As Integer)
            mint_EventID = Value
        End Set
    End Property
    Private mint_EventID As Integer = 0
    ''' <summary>
    ''' Stored on insert but not part of the match key, so a later referral with a different value
    ''' increments the existing row without changing it.
    ''' </summary>
    Property OKToShare() As Integer
        Get
            Return mint_OKToShare
        End Get
        Set(ByVal Value As Integer)
            mint_OKToShare = Value
        End Set
    End Property
    Private mint_OKToShare As Integer = 0
    Property MembersOnly() As Integer
        Get
            Return mint_MembersOnly
        End Get
        Set(ByVal Value As Integer)
            mint_MembersOnly = Value
        End Set
    End Property
    Private mint_MembersOnly As Integer = 0

    Property ReferralNotes() As String
        Get
            Return mstr_ReferralNotes
        End Get
        Set(ByVal Value As String)
            mstr_ReferralNotes = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Private mstr_ReferralNotes As String = "''"

    Property UserName() As String
        Get
            Return mstr_UserName
        End Get
        Set(ByVal Value As String)
            mstr_UserName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Private mstr_UserName As String = "''"

    Property PageName() As String
        Get
            Return mstr_PageName
        End Get
        Set(ByVal Value As String)
            mstr_PageName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Private mstr_PageName As String = "''"

    Property ControlName() As String
        Get
            Return mstr_ControlName
        End Get
        Set(ByVal Value As String)
            mstr_ControlName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Private mstr_ControlName As String = "''"

    ' Gives ability to record I_response ID from WebInputResponse table
    ' Introduced to get user responses in the user comment box on event
    ' registration form. So user comments will not go into ReferralSummary table.
    Property WebInputResponseID() As Integer
        Get
            Return mint_WebInputResponseID
        End Get
        Set(ByVal Value As Integer)
            mint_WebInputResponseID = Value
        End Set
    End Property
    Private mint_WebInputResponseID As Integer = 0


    ''' <summary>
    ''' Forces en-US on the calling thread, so the date parsing and formatting done by this class
    ''' use month-first order.
    ''' </summary>
    Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub


    ''' <summary>
    ''' Removes rows by ReferralID only; the ID must be set first, because nothing else in the class
    ''' assigns it.
    ''' </summary>
    Public Sub DeleteReferralSummary()

        Try
            Dim objData As IG_Data = New IG_Data("")
            objData.ExecuteDeleteCommand("Delete From ReferralSummary Where ReferralID = " + mint_ReferralID.ToString, Nothing, Nothing)
            objData.Dispose()
        Catch e As Exception
            Throw e
        End Try
    End Sub
    ''' <summary>
    ''' Upserts by hand. It looks for a row with the same key fields and inserts one with
    ''' ReferralCount 1 if none is found; otherwise it adds 1 to the count and stamps
    ''' LastReferralDateTime with the current time.
    ''' </summary>
    Public Sub AddReferralSummaryEntry()

        Try
            Dim objData As IG_Data = New IG_Data("")
            ' Sets the command timeout to 120, presumably seconds as with SqlCommand, giving the
            ' lookup and write longer than the usual default.
            objData.SetCommandTimeout(120)
            Dim strSelect As String = "Select Top 1 ReferralID From  ReferralSummary"
            ' The key leaves out OKToShare, MembersOnly, ReferralNotes and UserName, so two
            ' referrals that differ only in those fields count against the same row.
            Dim strWhere As String = " Where ReferralType = " + mstr_ReferralType + " And ProfileID = " + mint_ProfileID.ToString + " And ReferralDate = " + mstr_ReferralDate + " And ContentID = " + mint_ContentID.ToString + " And ListingID = " + CStr(mint_ListingID) + " And CouponID = " + mint_CouponID.ToString + " And BCRequestID = " + mint_BCRequestID.ToString + " And InquiryID = " + mint_InquiryID.ToString + " And EventID = " + mint_EventID.ToString + " And PageName = " + mstr_PageName + " And ControlName = " + mstr_ControlName + " AND WebInputResponseID = " + mint_WebInputResponseID.ToString

            ' A result of 0 is treated as no matching row.
            Dim oSummaryID As Integer = CInt(objData.ExecuteScalarCommand(strSelect + strWhere, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            If oSummaryID = 0 Then
                ' The count starts at 1, and the first and last times are the timestamps captured
                ' when this object was created, unless a caller set them.
                objData.ExecuteInsertCommand("Insert Into ReferralSummary(ReferralType, ProfileID, ReferralDate, FirstReferralDateTime, LastReferralDateTime, ReferralCount, ContentID, ListingID, CouponID, BCRequestID, InquiryID, EventID, OKToShare, MembersOnly, ReferralNotes, UserName, PageName, ControlName, WebInputResponseID)VALUES(" + mstr_ReferralType + ", " + mint_ProfileID.ToString + ", " + mstr_ReferralDate + ", " + mstr_FirstReferralDateTime + ", " + mstr_LastReferralDateTime + ", 1, " + mint_ContentID.ToString + ", " + mint_ListingID.ToString + ", " + mint_CouponID.ToString + ", " + mint_BCRequestID.ToString + ", " + mint_InquiryID.ToString + ", " + mint_EventID.ToString + ", " + mint_OKToShare.ToString + ", " + mint_MembersOnly.ToString + ", " + mstr_ReferralNotes + ", " + mstr_UserName + ", " + mstr_PageName + ", " + mstr_ControlName + ", " + mint_WebInputResponseID.ToString + ")", Nothing, Nothing)
            Else
                ' Reuses the lookup's where clause, so the update applies to every row with the
                ' same key, not only the ID that was found.
                objData.ExecuteUpdateCommand("Update ReferralSummary Set ReferralCount = ReferralCount + 1, LastReferralDateTime = '" + Date.Now.ToString + "'" + strWhere, Nothing, Nothing)

            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex

        End Try


    End Sub
    ''' <summary>
    ''' The clause is appended directly, so it must begin with a space and the Where keyword. Unlike
    ''' AddReferralSummaryEntry, this leaves LastReferralDateTime unchanged.
    ''' </summary>
    Private Sub UpdateReferralSummaryCount(ByVal WhereClause As String, ByVal objData As IG_Data)
        Try
            objData.ExecuteUpdateCommand("Update ReferralSummary Set ReferralCount = ReferralCount + 1 " + WhereClause, Nothing, Nothing)

        Catch ex As Exception
            Throw ex

        End Try
    End Sub


End Class


''' <summary>
''' A designer-style component for editing ReferralType rows. Each edit method returns a status
''' string rather than throwing, and rejects codes shorter than three characters, which are reserved
''' for the built-in system types.
''' </summary>
Public Class IG_ReferralType
    Inherits System.ComponentModel.Component

    Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

#Region " Component Designer support "

    Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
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

    Public Property Code() As String
        Get
            Return m_Code
        End Get
        Set(ByVal Value As String)
            ' Like the referral properties, the code is stored quoted and escaped;
            ' AllowActionForCode removes the quotes again before it measures the length.
            m_Code = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Private m_Code As String = "''"

    Public Property Descr() As String
        Get
            Return m_Descr
        End Get
        Set(ByVal Value As String)
            m_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Private m_Descr As String = "''"

    ''' <summary>
    ''' Identifies the existing row that InsertCode replaces and UpdateCode renames; it stays ''
    ''' unless set.
    ''' </summary>
    Public Property CodeOLD() As String
        Get
            Return m_CodeOLD
        End Get
        Set(ByVal Value As String)
            m_CodeOLD = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Private m_CodeOLD As String = "''"

    ''' <summary>
    ''' Replaces rather than purely inserts. One batch deletes the row whose type equals CodeOLD and
    ''' then inserts the new code and description, so with CodeOLD unset the delete targets an empty
    ''' type.
    ''' </summary>
    Public Function InsertCode() As String
        Try
            If m_Code = "''" Then
                Return "Please have a valid code to insert"
            End If
            ' This exception is caught below and its text returned, so callers only see the
            ' message.
            If Not AllowActionForCode(m_Code) Then
                Throw New Exception("All codes with less than 3 characters are reserved for system referrals.  Action canceled.")
            End If

            Dim strSQL As String
            strSQL = " Delete From ReferralType Where ReferralType = " & m_CodeOLD.ToString
            strSQL += " Insert Into ReferralType(ReferralType, ReferralTypeDescr, DateCreated, DateChanged)" & _
            "Values(" + m_Code + ", " + m_Descr + ", GetDate(), GetDate())"

            SqlCommand1.CommandText = strSQL

            ' Closes a connection left open by an earlier call before reopening it, because Open
            ' on an open SqlConnection throws.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            Return "Referral Type Saved"

        Catch e As Exception
            Return e.Message
        Finally
            ' Closing an already-closed SqlConnection is allowed, so this also runs when the early
            ' validation return leaves the connection closed.
            SqlConnection1.Close()

        End Try

    End Function

    ''' <summary>
    ''' Renames the row matching CodeOLD to Code, replaces its description, and refreshes
    ''' DateChanged; only the new code goes through the length check.
    ''' </summary>
    Public Function UpdateCode() As String
        Try
            If m_Code = "''" Then
                Return "Please have a valid code to insert"
            End If
            If Not AllowActionForCode(m_Code) Then
                Throw New Exception("All codes with less than 3 characters are reserved for system referrals.  Action canceled.")
            End If

            Dim strSQL As String
            strSQL = " Update ReferralType Set ReferralType = " + m_Code + ", ReferralTypeDescr=" + m_Descr + ", DateChanged = GetDate() Where ReferralType = " & _
            m_CodeOLD

            SqlCommand1.CommandText = strSQL

            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

            SqlConnection1.Open()

            SqlCommand1.ExecuteNonQuery()
            Return "Referral Type Saved"

        Catch e As Exception
            Return e.Message

        Finally
            SqlConnection1.Close()

        End Try

    End Function
    ''' <summary>
    ''' Deletes by the current Code, not CodeOLD, subject to the same blank and length checks as the
    ''' other edits.
    ''' </summary>
    Public Function DeleteCode() As String
        Try
            If m_Code = "''" Then
                Return "Please have a valid code to delete"
            End If
            If Not AllowActionForCode(m_Code) Then
                Throw New Exception("All codes with less than 3 characters are reserved for system referrals.  Action canceled.")
            End If

            Dim strSQL As String
            strSQL = " Delete From ReferralType Where ReferralType = " & m_Code

            SqlCommand1.CommandText = strSQL

            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            Return "Referral Type Deleted"

        Catch e As Exception
            Return e.Message

        Finally
            SqlConnection1.Close()

        End Try

    End Function

    ''' <summary>
    ''' Removes all apostrophes and then requires at least three characters: 'AC' gives AC (2,
    ''' refused) and 'ABC' is allowed. Escaped quotes are removed too, so 'O''K' shrinks to OK and
    ''' is refused.
    ''' </summary>
    Public Function AllowActionForCode(ByVal Code As String) As Boolean
        Dim bAllow As Boolean = True
        Dim m_CodeMod As String = Replace(Code, "'", "")
        If m_CodeMod.Length < 3 Then
            bAllow = False
        Else
            bAllow = True
        End If

        Return bAllow
    End Function

    ''' <summary>
    ''' Lists the reserved codes as "code - description" strings; every code has one or two
    ''' characters, which is why AllowActionForCode refuses any code under three.
    ''' </summary>
    Public Function GetSystemReferralCodes() As ArrayList
        Try
            Dim aList As New ArrayList
            aList.Add("AC - Banner Ad Click")
            aList.Add("AD - Banner Ad Display")
            aList.Add("BD - Business Connect Detail View")
            aList.Add("BV - Business Connect Request Listing View")
            aList.Add("CD - Coupon Detail View")
            aList.Add("CV - Coupon List View")
            aList.Add("D - Directory Display")
            aList.Add("DV - Daily Vacancy Referral")
            aList.Add("E - Email Sent")
            aList.Add("ED - Event Detail Displayed")
            aList.Add("EM - Event Reminder Set")
            aList.Add("ER - Event Registration Submitted")
            aList.Add("EV - Event Registration Viewed")
            aList.Add("M - Map Link Click")
            aList.Add("ML - Members Only Login")
            aList.Add("SC - Sponsor Image Click")
            aList.Add("SD - Sponsor Image Display")
            aList.Add("SM - Sponsor Message Display")
            aList.Add("_D - Web Content Display")

            Return aList
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Gives the same reserved types as a two-column table of ReferralType and Descr for binding,
    ''' with values added in column order. It has 17 rows, leaving out the M and _D entries that
    ''' GetSystemReferralCodes includes.
    ''' </summary>
    Public Function GetSystemReferralTypesDataTable() As DataTable
        Dim dtResults As New DataTable
        Try
            Dim dcRTCode As New DataColumn("ReferralType", GetType(System.String))
            Dim dcRTDescr As New DataColumn("Descr", GetType(System.String))
            dtResults.Columns.Add(dcRTCode)
            dtResults.Columns.Add(dcRTDescr)
            'Add Records
            dtResults.Rows.Add("AC", "Banner Ad Click")
            dtResults.Rows.Add("AD", "Banner Ad Display")
            dtResults.Rows.Add("BD", "Business Connect Detail View")
            dtResults.Rows.Add("BV", "Business Connect Request Listing View")
            dtResults.Rows.Add("CD", "Coupon Detail View")
            dtResults.Rows.Add("CV", "Coupon List View")
            dtResults.Rows.Add("D", "Directory Display")
            dtResults.Rows.Add("DV", "Daily Vacancy Referral")
            dtResults.Rows.Add("E", "Email Sent")
            dtResults.Rows.Add("ED", "Event Detail Displayed")
            dtResults.Rows.Add("EM", "Event Reminder Set")
            dtResults.Rows.Add("ER", "Event Registration Submitted")
            dtResults.Rows.Add("EV", "Event Registration Viewed")
            dtResults.Rows.Add("ML", "Members Only Login")
            dtResults.Rows.Add("SC", "Sponsor Image Click")
            dtResults.Rows.Add("SD", "Sponsor Image Display")
            dtResults.Rows.Add("SM", "Sponsor Message Display")
        Catch ex As Exception
            Throw ex
        End Try
        Return dtResults
    End Function


End Class
