' Moves event sign-ups and their attendees out of the EventSignUpsHT and EventAttendeesHT tables
' into the regular sign-up and attendee records, deletes HT rows, and updates the profile on an HT
' sign-up. AcceptHTSignUpAndAttendees reads each matching HT sign-up on SqlConnection1 and inserts
' an IG_EventSignUp for it. It then reads that sign-up's HT attendees on SqlConnection2, inserts
' an IG_EventAttendee for each, and calls DeleteEventSignUpHT on a fresh instance to remove the HT
' rows. The EventSignUpID field is shared state: DeleteEventSignUpHT reads it, and
' AcceptHTSignUpAndAttendees overwrites it with the ID of the last sign-up it inserted. All SQL is
' built by joining integer IDs and, for OrgName, quote-doubled text into the command string.
Imports System.Data.SqlClient
Imports BelreNo.WC_Enumerations
Public Class IG_EventSignUpHT
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Builds the component and registers it with the given container, so disposing the container
    ''' also disposes this instance.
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
        ' The designer's component list is released only on a managed dispose; the base class is
        ' called in either case.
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
    ''' SqlCommand1 and SqlConnection1 carry the delete batch and the outer HT sign-up reader; the
    ''' second pair lets attendees be read while that reader still holds the first connection open.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection2 As System.Data.SqlClient.SqlConnection
    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim appSettings As New System.Configuration.AppSettingsReader()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection2 = New System.Data.SqlClient.SqlConnection()
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        '
        'SqlCommand2
        '
        Me.SqlCommand2.Connection = Me.SqlConnection2
        '
        'SqlConnection2
        '
        Me.SqlConnection2.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
    End Sub

#End Region


    ''' <summary>
    ''' Key of the HT sign-up that DeleteEventSignUpHT removes; AcceptHTSignUpAndAttendees also
    ''' writes the newly inserted sign-up's ID here.
    ''' </summary>
    Private mint_EventSignUpID As Integer


    Public Property EventSignUpID() As Integer
        Get
            Return mint_EventSignUpID
        End Get
        Set(ByVal Value As Integer)
            mint_EventSignUpID = Value
        End Set
    End Property

    ''' <summary>
    ''' Uses the EventSignUpID property, which must be set first, to delete the HT sign-up, its HT
    ''' attendees, and the survey answers found through the sign-up's SurveyResponseID. Errors are
    ''' not thrown: the exception message plus the base exception text come back as the result, so
    ''' callers must compare the result with the success text.
    ''' </summary>
    Public Function DeleteEventSignUpHT() As String

        Dim l_String_Sql As String
        l_String_Sql = " DELETE FROM EVENTSIGNUPSHT WHERE EventSignUpID = " & mint_EventSignUpID.ToString
        Dim l_String_SqlEventAttendees As String
        l_String_SqlEventAttendees = " DELETE FROM EVENTATTENDEESHT WHERE EventSignUpID = " & mint_EventSignUpID.ToString

        ' The statements are separated only by spaces and sent as one batch; with EventSignUpID 42
        ' the text begins " DELETE FROM EVENTSIGNUPSHT WHERE EventSignUpID = 42 DELETE FROM
        ' EVENTATTENDEESHT ...".
        l_String_SqlEventAttendees = l_String_SqlEventAttendees & " DELETE from SurveyAnswers Where ResponseID = (Select SurveyResponseID From EventSignUpsHT Where EventSignUpsHT.EventSignUpID = " & mint_EventSignUpID.ToString & ")"
        SqlCommand1.CommandText = l_String_Sql & l_String_SqlEventAttendees


        Try
            ' Open throws on a connection that is already open, so a connection left open by an
            ' earlier call is closed first.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            Return "Event Holding Tank Sign Up Deleted"

        Catch ex As Exception
            Return ex.Message & ex.GetBaseException.ToString
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Accepts and moves the HT EventSignUp and Attendees to actual EventSignUp and Attendees table and deletes from the HT table
    ''' </summary>
    ''' <param name="EventSignUpID">The EventSignUpID from the EventSignUpsHT table</param>
    ''' <param name="PaymentTypeIDToApplyForCreditCards">When a Credit Card is processed by the AO user PaymentTypeID will determine which fund credit card deposits will go into</param>
    Public Function AcceptHTSignUpAndAttendees(ByVal EventSignUpID As Integer, ByVal PaymentTypeIDToApplyForCreditCards As Integer, ByVal PaymentOption As IG_EventSignUp.PaymentOptions) As String


        ' Any failure is rethrown to the caller, unlike the other methods here, which return
        ' messages. If no HT row matches the ID, the loop body never runs and nothing is inserted
        ' or deleted.
        Try
            'Insert into all tables populating EventSignUp and EventAttendee
            'Get the EventSignUp row into Variables.
            'Insert into EventSignUps table
            SqlCommand1.CommandText = "Select * From EventSignUpsHT where EventSignUpID = " & EventSignUpID.ToString
            SqlConnection1.Open()

            Dim SignUpReader As SqlDataReader
            SignUpReader = SqlCommand1.ExecuteReader

            ' Each matching row is processed in full: the sign-up is inserted, then its attendees
            ' are inserted, then its HT rows are deleted.
            While SignUpReader.Read
                Dim EventSignUp As New IG_EventSignUp
                EventSignUp.Address1 = SignUpReader.Item("Address1").ToString
                EventSignUp.Address2 = SignUpReader.Item("Address2").ToString
                ' Columns read without ToString are assigned as raw values, so a NULL in any of
                ' them (Amount, Attendees, EventID and the like) fails the conversion and aborts
                ' the move. The ToString columns turn NULL into an empty string.
                EventSignUp.Amount = SignUpReader.Item("Amount")
                EventSignUp.Attended = 0
                EventSignUp.Attendees = SignUpReader.Item("Attendees")
                EventSignUp.City = SignUpReader.Item("City").ToString
                EventSignUp.Comments = SignUpReader.Item("Comments").ToString
                ' Timestamps are text in the en-US format that InitializeComponent sets on the
                ' current thread.
                EventSignUp.DateChanged = DateTime.Now.ToString
                EventSignUp.DateCreated = DateTime.Now.ToString
                EventSignUp.Email = SignUpReader.Item("Email").ToString
                EventSignUp.EventID = SignUpReader.Item("EventID")
                EventSignUp.EventPriceID = SignUpReader.Item("EventPriceID")
                EventSignUp.Ext = SignUpReader.Item("Ext").ToString
                EventSignUp.FirstName = SignUpReader.Item("FName").ToString
                EventSignUp.LastName = SignUpReader.Item("LName").ToString
                EventSignUp.OrgInd = SignUpReader.Item("OrgInd")
                EventSignUp.OrgName = SignUpReader.Item("OrgName").ToString
                EventSignUp.OrgProfileID = 0
                EventSignUp.Paid = SignUpReader.Item("Paid")
                EventSignUp.PhoneNumber = SignUpReader.Item("Phone").ToString
                EventSignUp.Prefix = SignUpReader.Item("Prefix").ToString
                EventSignUp.ProfileID = SignUpReader.Item("ProfileID")
                EventSignUp.Quantity = SignUpReader.Item("Quantity")
                EventSignUp.ReminderType = ""
                EventSignUp.State = SignUpReader.Item("State").ToString
                EventSignUp.Suffix = SignUpReader.Item("Suffix").ToString
                EventSignUp.Zip = SignUpReader.Item("Zip").ToString
                EventSignUp.ZipExt = SignUpReader.Item("ZipExt").ToString
                EventSignUp.CCBillingAddress = SignUpReader.Item("CC_BillingAddress").ToString
                EventSignUp.CCCardNumber = SignUpReader.Item("CC_CardNumber").ToString
                EventSignUp.CCCity = SignUpReader.Item("CC_City").ToString
                EventSignUp.CCNameOnCard = SignUpReader.Item("CC_NameOnCard").ToString
                EventSignUp.CCSecurityCode = SignUpReader.Item("CC_SecurityCode").ToString
                EventSignUp.CCState = SignUpReader.Item("CC_State").ToString
                EventSignUp.CCZip = SignUpReader.Item("CC_Zip").ToString
                EventSignUp.CCMonthExpire = SignUpReader.Item("CC_MonthExpire")
                EventSignUp.CCYearExpire = SignUpReader.Item("CC_YearExpire")
                EventSignUp.CCTypeOfCard = SignUpReader.Item("CC_TypeOfCard").ToString
                ' The caller's payment type ID is applied to every moved sign-up, whatever its HT
                ' row holds.
                EventSignUp.PaymentTypeID = PaymentTypeIDToApplyForCreditCards
                EventSignUp.CheckNum = ""
                EventSignUp.PaymentOption = PaymentOption
                EventSignUp.SurveyResponseID = SignUpReader.Item("SurveyResponseID")
                ' The HT PaymentType text picks the option: "BillSignUp" gives
                ' PayLaterSendInvoice, "PayAtDoor" or an empty value (including NULL, via
                ' ToString) gives PayAtDoor, and any other text gives PayInAdvance.
                Select Case SignUpReader.Item("PaymentType").ToString
                    Case "BillSignUp"
                        EventSignUp.PaymentOption = IG_EventSignUp.PaymentOptions.PayLaterSendInvoice
                    Case "PayAtDoor"
                        EventSignUp.PaymentOption = IG_EventSignUp.PaymentOptions.PayAtDoor
                    Case ""
                        EventSignUp.PaymentOption = IG_EventSignUp.PaymentOptions.PayAtDoor
                    Case Else
                        EventSignUp.PaymentOption = IG_EventSignUp.PaymentOptions.PayInAdvance
                End Select


                ' The ID read back from EventSignUp after the insert becomes the parent key for
                ' the attendees below and is kept in mint_EventSignUpID.
                EventSignUp.InsertEventSignUp()
                mint_EventSignUpID = EventSignUp.EventSignUpID
                Dim AttendeeReader As SqlDataReader
                ' Attendees are still selected by the HT sign-up ID passed in, not the new one. A
                ' second connection is needed because SignUpReader still holds SqlConnection1, and
                ' a connection with an open reader cannot run another command.
                SqlCommand2.CommandText = "Select * From EventAttendeesHT Where EventSignUpID = " & EventSignUpID.ToString
                SqlConnection2.Open()
                'Insert Attendees
                AttendeeReader = SqlCommand2.ExecuteReader

                While AttendeeReader.Read


                    Dim EventAttendee As New IG_EventAttendee
                    EventAttendee.Address1 = AttendeeReader.Item("Address1").ToString
                    EventAttendee.Address2 = AttendeeReader.Item("Address2").ToString
                    EventAttendee.Attended = AttendeeReader.Item("Attended")
                    EventAttendee.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                    EventAttendee.City = AttendeeReader.Item("City").ToString
                    EventAttendee.Custom1 = ""
                    EventAttendee.Custom2 = ""
                    EventAttendee.Custom3 = ""
                    EventAttendee.Custom4 = ""
                    EventAttendee.Custom5 = ""
                    EventAttendee.DateChanged = DateTime.Now.ToString
                    EventAttendee.DateCreated = DateTime.Now.ToString
                    EventAttendee.Email = AttendeeReader.Item("Email").ToString
                    EventAttendee.EventID = AttendeeReader.Item("EventID")
                    ' Links each attendee to the newly inserted sign-up rather than to the HT one.
                    EventAttendee.EventSignUpID = EventSignUp.EventSignUpID
                    EventAttendee.FirstName = AttendeeReader.Item("FName").ToString
                    EventAttendee.LastName = AttendeeReader.Item("LName").ToString
                    EventAttendee.MI = AttendeeReader.Item("MI").ToString
                    EventAttendee.Notes = AttendeeReader.Item("Notes").ToString
                    EventAttendee.Phone = AttendeeReader.Item("Phone").ToString
                    EventAttendee.Prefix = AttendeeReader.Item("Prefix").ToString
                    EventAttendee.ProfileID = AttendeeReader.Item("ProfileID")
                    ' Both notification flags are cleared for moved attendees.
                    EventAttendee.SendEmailNotificationToAssociation = False
                    EventAttendee.SendEmailNotificationToAttendee = False
                    EventAttendee.State = AttendeeReader.Item("State").ToString
                    EventAttendee.Suffix = AttendeeReader.Item("Suffix").ToString
                    EventAttendee.Title = AttendeeReader.Item("Title").ToString
                    EventAttendee.Zip = AttendeeReader.Item("Zip").ToString
                    EventAttendee.ZipExt = AttendeeReader.Item("ZipExt").ToString
                    EventAttendee.OrgName = AttendeeReader.Item("OrgName").ToString
                    EventAttendee.SurveyResponseID = AttendeeReader.Item("SurveyResponseID")
                    EventAttendee.InsertEventAttendee()

                End While
                ' The reader and the second connection are closed on each pass so the next sign-up
                ' row can reopen SqlConnection2.
                AttendeeReader.Close()
                SqlConnection2.Close()

                'Delete from EventSignUpsHT
                'Delete from EventAttendeesHT
                Dim HTSignUp As New IG_EventSignUpHT
                ' A separate instance does the delete because this instance's SqlConnection1 is
                ' still busy with SignUpReader; the HT key comes from the current row.
                ' DeleteEventSignUpHT returns errors as text rather than throwing, and its result
                ' is discarded here.
                HTSignUp.EventSignUpID = SignUpReader.Item("EventSignUpID")
                HTSignUp.DeleteEventSignUpHT()

            End While

            SignUpReader.Close()
            SqlConnection1.Close()

        Catch ex As Exception
            ' The exception is rethrown to the caller, and the Finally block still closes
            ' SqlConnection1.
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

        ' Success is signalled by Nothing, not by a status string.
        Return Nothing
    End Function
    ''' <summary>
    ''' this one is used by AO working at the Events desk
    ''' </summary>
    Public Function UpdateEventSignUpHTProfileID(ByVal EventSignUpID As Integer, ByVal ProfileID As Integer, Optional ByVal OrgName As String = Nothing) As String

        ' Sets ProfileID on one HT sign-up and, when OrgName is given, sets OrgName too, running
        ' the update through IG_Data rather than this component's connections. A failure returns
        ' the exception message in place of the success text.
        Try
            Dim l_Data As New IG_Data("")
            Dim l_String_OrgName As String = ""
            ' Nothing leaves OrgName unchanged, while an empty string sets it to ''. Quotes are
            ' doubled, so Ace's Club becomes ", OrgName = 'Ace''s Club'".
            If OrgName IsNot Nothing Then
                l_String_OrgName = ", OrgName = '" & OrgName.Replace("'", "''") & "'"
            End If
            Dim l_String_Sql As String
            ' With ProfileID 7, EventSignUpID 42 and no OrgName, the text is "Update
            ' EventSignUpsHT Set ProfileID = 7 Where EventSignUpID = 42".
            l_String_Sql = "Update EventSignUpsHT Set ProfileID = " & ProfileID.ToString & l_String_OrgName & " Where EventSignUpID = " & EventSignUpID.ToString
            l_Data.ExecuteUpdateCommand(l_String_Sql, Nothing, Nothing)
            l_Data.Dispose()
            Return "Event Sign Up HT Profile ID Updated"
        Catch ex As Exception
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

End Class
