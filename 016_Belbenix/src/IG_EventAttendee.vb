' Stores event attendees in a SQL Server database. One component holds one attendee's values and
' can insert them as a row, delete a row together with its survey answers, check how many
' attendees a sign-up allows, copy profile details onto an attendee, and bulk-update attendance or
' organisation name. String properties keep their values already quoted and escaped as SQL
' literals, so InsertEventAttendee can concatenate them straight into its statement. Each direct
' query shares the single SqlCommand1/SqlConnection1 pair built in InitializeComponent, while the
' three bulk updates go through IG_Data. After a successful insert, InsertEventAttendee can read
' event and association contact details and open prefilled mailer forms for the attendee, the
' association, or both.
Imports BelreNo
Imports System.Data.SqlClient
Public Class IG_EventAttendee
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Runs the parameterless constructor first and then adds this component to the given
    ''' container, which then owns its disposal.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' Field initializers, including the two timestamp strings, run inside this constructor after
    ''' MyBase.New and before InitializeComponent. InitializeComponent then sets the calling
    ''' thread's culture to en-US, which governs Date.ToString and CDate here and in any other code
    ''' on that thread. It also takes the connection string from
    ''' WC_ApplicationManager.ApplicationInstance.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the designer container is released here, and only on an explicit Dispose call
        ' rather than finalization.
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
    ''' Shared by every direct query in the class. Each method overwrites its CommandText before
    ''' executing, so one instance should not run two of these methods at the same time.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim AppReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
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
    ''' <summary>
    ''' Methods open this just before executing and close it afterwards. Insert and Delete first
    ''' close it if it is still open, because opening an already open SqlConnection throws.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

#End Region

    ''' <summary>
    ''' Only DeleteEventAttendee reads this. InsertEventAttendee neither writes it to the database
    ''' nor fills it in afterwards.
    ''' </summary>
    Dim mint_AttendeeID As Integer
    ''' <summary>
    ''' InsertEventAttendee refuses to run while this is below 1.
    ''' </summary>
    Dim mint_EventID As Integer = 0
    Dim mint_ProfileID As Integer = 0
    ''' <summary>
    ''' Each string field holds a ready SQL literal, with outer quotes included and inner
    ''' apostrophes doubled. The default "''" is the empty-string literal, so an unset property
    ''' inserts '' rather than NULL.
    ''' </summary>
    Dim mstr_Notes As String = "''"
    Dim mstr_OrgName As String = "''"
    Dim mstr_FName As String = "''"
    Dim mstr_LName As String = "''"
    Dim mstr_Address1 As String = "''"
    Dim mstr_Address2 As String = "''"
    Dim mstr_City As String = "''"
    Dim mstr_State As String = "''"
    Dim mstr_Zip As String = "''"
    Dim mstr_ZipExt As String = "''"
    Dim mstr_Phone As String = "''"
    Dim mstr_Email As String = "''"
    Dim mstr_Ext As String = "''"
    Dim mstr_Prefix As String = "''"
    Dim mstr_Suffix As String = "''"
    Dim mstr_MI As String = "''"
    ''' <summary>
    ''' Built from Date.Now when the object is constructed. Unless a setter replaces them, both
    ''' dates record the construction time rather than the insert time.
    ''' </summary>
    Dim mstr_DateCreated As String = "'" & Date.Now.ToString & "'"
    Dim mstr_DateChanged As String = "'" & Date.Now.ToString & "'"
    ''' <summary>
    ''' If either notification flag is True, InsertEventAttendee reads the event and association
    ''' details after the insert.
    ''' </summary>
    Dim mbol_SendEmailNotificationToAssociation As Boolean = False
    Dim mbol_SendEmailNotificationToAttendee As Boolean = False
    ''' <summary>
    ''' Has no initializer, so it stays 0 until set. It is inserted as an unquoted number.
    ''' </summary>
    Dim mint_EventSignUpID As Integer
    ''' <summary>
    ''' FlagAllAttendeesAsAttended writes 1 into this column and FlagAllAttendeesAsNotAttended
    ''' writes 0.
    ''' </summary>
    Dim mint_Attended As Integer = 0
    Dim mstr_Custom1 As String = "''"
    Dim mstr_Custom2 As String = "''"
    Dim mstr_Custom3 As String = "''"
    Dim mstr_Custom4 As String = "''"
    Dim mstr_Custom5 As String = "''"
    Dim mstr_Title As String = "''"
    Dim mstr_ChangedBy As String = "''"
    ''' <summary>
    ''' Inserted as is. DeleteEventAttendee later reads the stored column, not this field, to find
    ''' the survey answers to remove.
    ''' </summary>
    Dim mint_SurveyResponseID As Integer = 0

    Public Property AttendeeID() As Integer
        Get
            Return mint_AttendeeID
        End Get
        Set(ByVal Value As Integer)
            mint_AttendeeID = Value
        End Set
    End Property

    Public Property SendEmailNotificationToAssociation() As Boolean
        Get
            Return mbol_SendEmailNotificationToAssociation
        End Get
        Set(ByVal Value As Boolean)
            mbol_SendEmailNotificationToAssociation = Value
        End Set
    End Property

    Public Property SendEmailNotificationToAttendee() As Boolean
        Get
            Return mbol_SendEmailNotificationToAttendee
        End Get
        Set(ByVal Value As Boolean)
            mbol_SendEmailNotificationToAttendee = Value
        End Set
    End Property

    Public Property EventSignUpID() As Integer
        Get
            Return mint_EventSignUpID
        End Get
        Set(ByVal Value As Integer)
            mint_EventSignUpID = Value
        End Set
    End Property
    Public Property Attended() As Integer
        Get
            Return mint_Attended
        End Get
        Set(ByVal Value As Integer)
            mint_Attended = Value
        End Set
    End Property
    Public Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(ByVal Value As Integer)
            mint_EventID = Value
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
    ''' <summary>
    ''' The setter wraps the value in quotes and doubles its apostrophes, and the getter returns
    ''' that stored form. Setting O'Neil makes the getter return 'O''Neil', outer quotes included,
    ''' not the text that was assigned. Every string property in this class follows the same
    ''' pattern.
    ''' </summary>
    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal Value As String)
            mstr_Notes = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property OrgName() As String
        Get
            Return mstr_OrgName
        End Get
        Set(ByVal Value As String)
            mstr_OrgName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Stored in mstr_FName, which goes into the FName column. InsertEventAttendee also strips its
    ''' outer quotes to build the email greeting.
    ''' </summary>
    Public Property FirstName() As String
        Get
            Return mstr_FName
        End Get
        Set(ByVal Value As String)
            mstr_FName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mstr_LName
        End Get
        Set(ByVal Value As String)
            mstr_LName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property MI() As String
        Get
            Return mstr_MI
        End Get
        Set(ByVal Value As String)
            mstr_MI = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Prefix() As String
        Get
            Return mstr_Prefix
        End Get
        Set(ByVal Value As String)
            mstr_Prefix = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Suffix() As String
        Get
            Return mstr_Suffix
        End Get
        Set(ByVal Value As String)
            mstr_Suffix = "'" & Replace(Value, "'", "''") & "'"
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
    ''' InsertEventAttendee strips the quotes from this value to get the attendee's address. If that
    ''' address is blank, no confirmation mail is prepared.
    ''' </summary>
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal Value As String)
            mstr_Email = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Phone() As String
        Get
            Return mstr_Phone
        End Get
        Set(ByVal Value As String)
            mstr_Phone = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' The text is not parsed as a date here; it is quoted and passed into the INSERT unchanged.
    ''' </summary>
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
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal Value As String)
            mstr_Title = "'" & Replace(Value, "'", "''") & "'"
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
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property SurveyResponseID() As Integer
        Get
            Return mint_SurveyResponseID
        End Get
        Set(ByVal Value As Integer)
            mint_SurveyResponseID = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns a status string instead of throwing. That string is a validation message, "Event
    ''' Sign Up Saved" plus a newline on success, or the exception text on failure. Despite the note
    ''' below, no generated key is read back and AttendeeID is left unchanged.
    ''' </summary>
    Public Function InsertEventAttendee() As String
        'Creates a new Event Attendee and returns a db generated key for that Attendee.
        If mint_EventID < 1 Then
            Return "Event ID property must be set"
        End If

        Dim sSQLstring As String
        ' The values must line up one for one with the 29 listed columns. Integers go in unquoted
        ' via ToString, and strings go in as their pre-quoted literals, for example ..., 'Ann',
        ' '', ... for FirstName "Ann" with MI left unset.
        sSQLstring = "Insert Into EventAttendees(EventSignUpID, ProfileID, EventID, OrgName, Prefix, FName, MI, LName, Suffix, Title, Email, Phone, Address1, Address2, City, State, Zip, ZipExt, Attended, Custom1, Custom2, Custom3, Custom4, Custom5, Notes, DateCreated, DateChanged, ChangedBy, SurveyResponseID)values(" & mint_EventSignUpID.ToString & ", " & mint_ProfileID.ToString & ", " & mint_EventID.ToString & ", " & mstr_OrgName & ", " & mstr_Prefix & ", " & mstr_FName & ", " & mstr_MI & ", " & mstr_LName & ", " & mstr_Suffix & ", " & mstr_Title & ", " & mstr_Email & ", " & mstr_Phone & ", " & mstr_Address1 & ", " & mstr_Address2 & ", " & mstr_City & ", " & mstr_State & ", " & mstr_Zip & ", " & mstr_ZipExt & ", " & mint_Attended.ToString & ", " & mstr_Custom1 & ", " & mstr_Custom2 & ", " & mstr_Custom3 & ", " & mstr_Custom4 & ", " & mstr_Custom5 & ", " & mstr_Notes & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_ChangedBy & ", " & mint_SurveyResponseID.ToString & ")"

        Me.SqlCommand1.CommandText = sSQLstring
        Try
            ' A connection left open by an earlier call is closed here, because opening an open
            ' SqlConnection throws.
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
            Me.SqlConnection1.Open()
            ' The row is written at this point. Any failure in the notification code below still
            ' lands in the Catch and returns error text, even though the attendee row already
            ' exists.
            Me.SqlCommand1.ExecuteNonQuery()
            Dim sMsg As String = ""
            ' Either flag runs both lookups below. Each mail is then gated separately by its own
            ' flag.
            If mbol_SendEmailNotificationToAssociation = True Or mbol_SendEmailNotificationToAttendee = True Then
                'If a member of the association was signed up for an even they may wish to receive notifications that someone has signed up for an event
                Dim sEventName As String = ""
                Dim sEventEmail As String = ""
                Dim sEventDate As String = ""
                Dim sEventPhone As String = ""
                ' Reuses the connection that is still open from the insert. If several rows match,
                ' the last row's values remain; if none match, the strings stay empty. CDate
                ' throws when EventDate is null.
                Me.SqlCommand1.CommandText = "Select * From EventList Where EventID = " & mint_EventID
                Dim dr As SqlClient.SqlDataReader = Me.SqlCommand1.ExecuteReader
                Do While dr.Read
                    sEventName = dr("EventName").ToString
                    sEventEmail = dr("Email").ToString
                    sEventDate = CDate(dr("EventDate")).ToShortDateString
                    sEventPhone = dr("Phone").ToString
                Loop
                dr.Close()
                ' The connection is closed here and reopened for the association query.
                Me.SqlConnection1.Close()

                Dim sAssociationContactEmail As String = ""
                Dim sAssociationContactPhone As String = ""
                Dim sAssociationName As String = ""
                ' There is no filter, so if several rows exist, the last one read supplies the
                ' contact details.
                Me.SqlCommand1.CommandText = "Select * From AssociationInfo"
                Me.SqlConnection1.Open()
                Dim dra As SqlClient.SqlDataReader = Me.SqlCommand1.ExecuteReader
                Do While dra.Read
                    sAssociationContactEmail = dra("Email").ToString
                    sAssociationContactPhone = dra("Phone").ToString
                    sAssociationName = dra("OrgName").ToString
                Loop
                dra.Close()
                Me.SqlConnection1.Close()

                Dim sFromEmail As String = Mid(mstr_Email, 2, Len(mstr_Email) - 2)
                Dim sFName As String = Mid(mstr_FName, 2, Len(mstr_FName) - 2)
                Dim sLName As String = Mid(mstr_LName, 2, Len(mstr_LName) - 2)
                Dim sEmail As String = ""
                ' The event's own email and phone win when they are non-blank; otherwise the
                ' association's are used. sEmail becomes the sender of both mails and the
                ' recipient of the association mail.
                If Trim(sEventEmail) <> "" Then
                    sEmail = sEventEmail 'allow the event email to override the association default email for that event.
                Else
                    sEmail = sAssociationContactEmail
                End If
                Dim sPhone As String = ""
                If Trim(sEventPhone) <> "" Then
                    sPhone = sEventPhone 'allow the event phone to override the association default phone for that event.
                Else
                    sPhone = sAssociationContactPhone
                End If

                ' The attendee mail is prepared only when its flag is set and the attendee's
                ' stripped address is not blank.
                If mbol_SendEmailNotificationToAttendee = True And Trim(sFromEmail) <> "" Then
                    ' sEventDate is already in short-date form, using the en-US culture set in
                    ' InitializeComponent.
                    Dim sAttendeeMessage As String = "Hello " & sFName & " " & sLName & ", " & vbNewLine & vbNewLine & " This email confirms that you are now registered for the " & sEventName & " event on " & sEventDate & ".  " & vbNewLine & vbNewLine & "If you have any questions or need additional information about this event, please call us at " & sPhone & " or email us at " & sEmail & "." & vbNewLine & vbNewLine & "Thank You" & vbNewLine & sAssociationName
                    Dim frmMailer As New frmMailer
                    Dim lvwProfile As New ListViewItem
                    Dim lvsItemProfileName As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem
                    Dim lvsItemEmailAddress As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem
                    Dim lvsItemProfileID As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem
                    lvwProfile.SubItems.Add(lvsItemProfileName)
                    lvwProfile.SubItems.Add(lvsItemEmailAddress)
                    lvwProfile.SubItems.Add(lvsItemProfileID)
                    lvwProfile.SubItems(0).Text = sFName & " " & sLName
                    lvwProfile.SubItems(1).Text = sFromEmail
                    lvwProfile.SubItems(2).Text = mint_ProfileID.ToString
                    ' Adds the attendee as the single recipient row in the mailer's grid. The grid
                    ' must have ProfileName, Email, Fax and ProfileID cells.
                    Dim new_row11 As Xceed.Grid.DataRow = frmMailer.dgTo.DataRows.AddNew
                    new_row11.Cells("ProfileName").Value = sFName & " " & sLName
                    new_row11.Cells("Email").Value = sFromEmail
                    new_row11.Cells("Fax").Value = ""
                    new_row11.Cells("ProfileID").Value = mint_ProfileID.ToString
                    frmMailer.txtFrom.Text = sEmail
                    frmMailer.txtMessage.Text = sAttendeeMessage
                    frmMailer.chkCreateContact.Checked = True
                    frmMailer.txtSubject.Text = "Event Sign Up Notification"
                    frmMailer.WindowState = FormWindowState.Normal
                    ' This form is placed at (20,0) and the association form at (0,0), so the two
                    ' windows do not sit at the same position when both open.
                    frmMailer.Location = New Point(20, 0)
                    frmMailer.ShowInSelvaTix()
                    frmMailer.TabControl1.SelectedIndex = 1
                End If
                ' The check uses the association's own email, but the row below addresses sEmail,
                ' which is the event email whenever that is set.
                If mbol_SendEmailNotificationToAssociation = True And Trim(sAssociationContactEmail) <> "" Then
                    Dim sMessage As String = "This notification is to inform you that " & sFName & " " & sLName & " has just registered for " & sEventName & ".  " & vbNewLine & "They have automatically been recorded as an attendee for this event. " & vbNewLine & vbNewLine & "To see a complete list of your attendees for this or any other Event, logon to SyvaTix and go to the ""Events"" Module."
                    Dim frmMailer As New frmMailer
                    Dim lvwProfile As New ListViewItem
                    Dim lvsItemProfileName As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem
                    Dim lvsItemEmailAddress As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem
                    Dim lvsItemProfileID As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem
                    lvwProfile.SubItems.Add(lvsItemProfileName)
                    lvwProfile.SubItems.Add(lvsItemEmailAddress)
                    lvwProfile.SubItems.Add(lvsItemProfileID)
                    lvwProfile.SubItems(0).Text = sAssociationName
                    lvwProfile.SubItems(1).Text = sEmail
                    lvwProfile.SubItems(2).Text = "0"
                    ' The recipient row uses ProfileID 0 because no profile is looked up for the
                    ' association.
                    Dim new_row11 As Xceed.Grid.DataRow = frmMailer.dgTo.DataRows.AddNew
                    new_row11.Cells("ProfileName").Value = sAssociationName
                    new_row11.Cells("Email").Value = sEmail
                    new_row11.Cells("Fax").Value = ""
                    new_row11.Cells("ProfileID").Value = 0
                    frmMailer.txtFrom.Text = sEmail
                    frmMailer.txtMessage.Text = sMessage
                    frmMailer.chkCreateContact.Checked = True
                    frmMailer.txtSubject.Text = "Event Sign Up Notification"
                    frmMailer.WindowState = FormWindowState.Normal
                    frmMailer.Location = New Point(0, 0)
                    frmMailer.ShowInSelvaTix()
                    frmMailer.TabControl1.SelectedIndex = 1
                End If
            End If
            ' sMsg is never changed, so the success text is always "Event Sign Up Saved" followed
            ' by a newline.
            Return "Event Sign Up Saved" & vbNewLine & sMsg

        Catch ex As Exception
            ' Returns both the message and the full text of the base exception, including its
            ' stack trace, to the caller.
            Return ex.Message & ex.GetBaseException.ToString
        Finally
            'Make sure we close the db connection
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns a status string instead of throwing, and requires AttendeeID to be 1 or more.
    ''' </summary>
    Public Function DeleteEventAttendee() As String
        If mint_AttendeeID < 1 Then
            Return "Attendee ID Property Must Be set"
        End If
        Dim sSQL As String
        ' Both statements run as one batch. The answers are deleted first because the subquery
        ' reads SurveyResponseID from the attendee row that the second statement removes; in the
        ' reverse order the subquery would find nothing. If no attendee row matches, the subquery
        ' yields NULL and deletes no answers.
        sSQL = " DELETE from SurveyAnswers Where ResponseID = (Select SurveyResponseID From EventAttendees Where EventAttendees.AttendeeID = " & mint_AttendeeID.ToString & ")"
        sSQL = sSQL & " DELETE FROM EVENTATTENDEES WHERE AttendeeID = " & mint_AttendeeID.ToString
        Me.SqlCommand1.CommandText = sSQL

        Try
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Return "Event Attendee Deleted"
        Catch ex As Exception
            Return ex.Message & ex.GetBaseException.ToString
        Finally
            'Make sure we close the db connection
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns False only when the sign-up's price sets a positive AttendeesForItem and the sign-up
    ''' already has at least that many attendees. For example, a limit of 4 gives False with 4
    ''' attendees and True with 3. A missing sign-up leaves both numbers at 0 and returns True.
    ''' Unlike GetMaxNumOfAttendeesForEventItem, this limit is not multiplied by Quantity.
    ''' </summary>
    Public Function CanAddAttendeeToEventSignUp(ByVal EventSIgnUpID As Integer) As Boolean
        Dim boolValue As Boolean = True
        Dim dreader As SqlDataReader
        Dim intAttendeesForItem As Integer = 0
        Dim intAttendeeCount As Integer = 0
        ' ISNULL turns a missing price row into 0, which the check below treats as no limit.
        Me.SqlCommand1.CommandText = " Select ISNULL((Select count(AttendeeID) From EventAttendees Where EventAttendees.EventSignUpID = EventSignUps.EventSignUpID), 0) as AttendeeCount, ISNULL((Select EventPrice.AttendeesForItem From EventPrice Where EventPrice.EventPriceID = EventSignUps.EventPriceID), 0) as AttendeesForItem From EventSignUps  Where EventSignUps.EventSignUpID = " & EventSIgnUpID.ToString
        Me.SqlConnection1.Open()
        dreader = Me.SqlCommand1.ExecuteReader
        Do While dreader.Read
            intAttendeeCount = CInt(dreader("AttendeeCount"))
            intAttendeesForItem = CInt(dreader("AttendeesForItem"))
        Loop
        dreader.Close()
        Me.SqlConnection1.Close()
        If intAttendeesForItem > 0 Then
            If intAttendeeCount >= intAttendeesForItem Then
                boolValue = False
            End If
        End If
        Return boolValue
    End Function

    ''' <summary>
    ''' Returns the price's attendees per item times the sign-up's Quantity, so a limit of 2 with
    ''' quantity 3 gives 6. A missing price row gives 0, and a missing sign-up row leaves 0.
    ''' </summary>
    Public Function GetMaxNumOfAttendeesForEventItem(ByVal EventSIgnUpID As Integer) As Integer
        Dim dreader As SqlDataReader
        Dim intAttendeesForItem As Integer = 0
        Me.SqlCommand1.CommandText = " Select ISNULL((Select EventPrice.AttendeesForItem From EventPrice Where EventPrice.EventPriceID = EventSignUps.EventPriceID), 0) * EventSignUps.Quantity as AttendeesForItem From EventSignUps  Where EventSignUps.EventSignUpID = " & EventSIgnUpID.ToString
        Me.SqlConnection1.Open()
        dreader = Me.SqlCommand1.ExecuteReader
        Do While dreader.Read

            intAttendeesForItem = CInt(dreader("AttendeesForItem"))
        Loop
        dreader.Close()
        Me.SqlConnection1.Close()

        Return intAttendeesForItem
    End Function

    ''' <summary>
    ''' Copies the name and address from a Profile row onto an existing attendee and sets its
    ''' ProfileID. The values are quoted the same way the property setters quote them. On failure it
    ''' returns only ex.Message, without the base exception text that Insert and Delete add.
    ''' </summary>
    Public Function UpdateEventAttendeeProfileID(ByVal AttendeeID As Integer, ByVal ProfileID As Integer) As String
        Try
            Dim sPrefix As String
            Dim sFName As String
            Dim sMI As String
            Dim sLName As String
            Dim sSuffix As String
            Dim sAddress1 As String
            Dim sAddress2 As String
            Dim sCity As String
            Dim sState As String
            Dim sZip As String
            Dim sZipExt As String
            Dim sPhoneDefault As String

            Me.SqlCommand1.CommandText = "Select * From Profile Where ProfileID = " & ProfileID.ToString
            Me.SqlConnection1.Open()
            Dim dr As SqlClient.SqlDataReader = Me.SqlCommand1.ExecuteReader
            ' If several rows match, the last one wins. The locals are assigned only inside this
            ' loop, so they stay Nothing when no profile matches.
            Do While dr.Read
                sPrefix = "'" & Replace(dr("Prefix").ToString, "'", "''") & "'"
                sFName = "'" & Replace(dr("FirstName").ToString, "'", "''") & "'"
                sMI = "'" & Replace(dr("MI").ToString, "'", "''") & "'"
                sLName = "'" & Replace(dr("LastName").ToString, "'", "''") & "'"
                sSuffix = "'" & Replace(dr("Suffix").ToString, "'", "''") & "'"
                sAddress1 = "'" & Replace(dr("Address1").ToString, "'", "''") & "'"
                sAddress2 = "'" & Replace(dr("Address2").ToString, "'", "''") & "'"
                sCity = "'" & Replace(dr("City").ToString, "'", "''") & "'"
                sState = "'" & Replace(dr("State").ToString, "'", "''") & "'"
                sZip = "'" & Replace(dr("Zip").ToString, "'", "''") & "'"
                sZipExt = "'" & Replace(dr("ZipExt").ToString, "'", "''") & "'"
                If UCase(dr("PhoneDefault").ToString) = "WORK" Then
                    sPhoneDefault = dr("WorkPhone").ToString
                Else
                    sPhoneDefault = dr("HomePhone").ToString
                End If

            Loop
            dr.Close()
            Me.SqlConnection1.Close()

            ' Title, Email, Phone, OrgName and the custom fields are left as they were.
            Me.SqlCommand1.CommandText = "Update EventAttendees Set ProfileID = " & ProfileID.ToString & ", Prefix = " & sPrefix & ", FName = " & sFName & ", MI = " & sMI & ", LName = " & sLName & ", Suffix = " & sSuffix & ", Address1 = " & sAddress1 & ", Address2 = " & sAddress2 & ", City = " & sCity & ", State = " & sState & ", Zip = " & sZip & ", ZipExt = " & sZipExt & " Where AttendeeID = " & AttendeeID.ToString
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            ' Assigning to the function name sets the return value, and the Finally block still
            ' runs afterwards.
            UpdateEventAttendeeProfileID = "Event Attendee Profile ID Updated"
        Catch ex As Exception
            UpdateEventAttendeeProfileID = ex.Message
        Finally
            'Make sure we close the db connection
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Sets Attended to 1 for every attendee of the event through IG_Data rather than SqlCommand1.
    ''' Any exception is rethrown to the caller.
    ''' </summary>
    Public Sub FlagAllAttendeesAsAttended(ByVal iEventID As Integer)
        Try
            Dim objData As New IG_Data("")
            Dim strSQL As String = "Update EventAttendees Set Attended = 1 Where EventID = " & iEventID.ToString
            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Works the same as FlagAllAttendeesAsAttended but writes 0.
    ''' </summary>
    Public Sub FlagAllAttendeesAsNotAttended(ByVal iEventID As Integer)
        Try
            Dim objData As New IG_Data("")
            Dim strSQL As String = "Update EventAttendees Set Attended = 0 Where EventID = " & iEventID.ToString
            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Sets OrgName on every attendee row that shares the sign-up. The argument is quoted here, so
    ''' pass plain text; a value taken from a property getter is already quoted and would end up
    ''' quoted twice. A Nothing OrgName throws NullReferenceException at Replace, which is rethrown.
    ''' </summary>
    Public Sub UpdateEventAttendeeOrgNameForSpecifiedSignUpRecord(ByVal EventSignUpID As Integer, ByVal OrgName As String)
        Try
            Dim objData As New IG_Data("")
            Dim strOrgName As String = "'" & OrgName.Replace("'", "''") & "'"
            Dim strSQL As String = "Update EventAttendees Set OrgName = " & strOrgName & " Where EventSignUpID = " & EventSignUpID.ToString
            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
