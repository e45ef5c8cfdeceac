' Manages rows of the EventAttendeesHT table in three ways: it deletes one attendee along with
' that attendee's survey answers, it renames the organization on every attendee of one sign-up,
' and it copies name and address fields from a Profile row onto one attendee. Each statement is
' built as SQL text, with string values wrapped in single quotes and embedded apostrophes doubled.
' The delete and profile methods share the designer-built SqlConnection1 and SqlCommand1, opening
' the connection per call and closing it in Finally. Those two report failure as the exception
' message in their returned string, while the org-name update goes through an IG_Data instance and
' lets exceptions reach the caller.
Imports System.Configuration
Imports System.Data.SqlClient

Public Class IG_EventAttendeeHT
    Inherits System.ComponentModel.Component

#Region " Component Designer Generated Code "

    ''' <summary>
    ''' Bound to SqlConnection1 in InitializeComponent; each method overwrites CommandText before
    ''' running, so the last call decides what the command holds.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer


    Public Sub New(Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' InitializeComponent sets the calling thread's CurrentCulture to en-US, so creating this
    ''' component changes number and date formatting for everything else later run on that thread.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.
    ' Do not modify it using the code editor.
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
    ''' DeleteEventAttendeeHT refuses to run unless this is at least 1; the other two methods take
    ''' their IDs as parameters and ignore it.
    ''' </summary>
    Private mint_AttendeeID As Integer
    Public Property AttendeeID() As Integer
        Get
            Return mint_AttendeeID
        End Get
        Set(Value As Integer)
            mint_AttendeeID = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns a status text rather than throwing: the guard message when AttendeeID is below 1,
    ''' the success text, or the exception message.
    ''' </summary>
    Public Function DeleteEventAttendeeHT() As String
        If mint_AttendeeID < 1 Then
            DeleteEventAttendeeHT = "Attendee ID Property Must Be set"
            Exit Function
        End If
        Dim SQL As String = ""
        'Added this to kill SurveyAnswers associated with a deleted EventAttendeesHT record
        SQL = " DELETE from SurveyAnswers Where ResponseID = (Select SurveyResponseID From EventAttendeesHT Where EventAttendeesHT.AttendeeID = " & mint_AttendeeID.ToString & ")"
        ' Both DELETEs go to the server as one batch, and the SurveyAnswers delete must come first
        ' because its subquery reads SurveyResponseID from the attendee row; once that row is gone
        ' the subquery finds nothing.
        SQL += " DELETE FROM EVENTATTENDEESHT WHERE AttendeeID = " & mint_AttendeeID.ToString
        SqlCommand1.CommandText = SQL
        Try
            ' SqlConnection.Open throws if the connection is already open, so a connection left
            ' open on this shared field is closed first.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            DeleteEventAttendeeHT = "Event Attendee Holding Tank  Deleted"
        Catch ex As Exception
            ' Callers tell success from failure only by comparing the returned text with the
            ' success message.
            DeleteEventAttendeeHT = ex.Message
            Exit Function
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Updates every attendee row carrying this EventSignUpID, not a single attendee.
    ''' </summary>
    Public Sub UpdateEventAttendeeHTOrgNameForSpecifiedSignUpRecord(EventSignUpID As Integer, OrgName As String)
        Try
            Dim DS As New IG_Data("")
            ' Turns O'Brien into 'O''Brien', a complete SQL string literal ready to splice after
            ' "OrgName =".
            Dim NewOrgName As String = "'" & OrgName.Replace("'", "''") & "'"
            Dim UPsql As String = "Update EventAttendeesHT Set OrgName = " & NewOrgName & " Where EventSignUpID = " & EventSignUpID.ToString
            DS.ExecuteUpdateCommand(UPsql, Nothing, Nothing)
            DS.Dispose()
        Catch ex As Exception
            ' Unlike the other methods here, failures reach the caller as exceptions instead of a
            ' returned message.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs two statements on the shared connection: first reads the Profile row, then writes its
    ''' fields onto the attendee, returning a status text or the exception message.
    ''' </summary>
    Public Function UpdateEventAttendeeProfileID(AttendeeID As Integer, ProfileID As Integer) As String
        Try
            Dim RS As SqlDataReader
            SqlCommand1.CommandText = "Select * From Profile Where ProfileID = " & ProfileID.ToString
            SqlConnection1.Open()
            RS = SqlCommand1.ExecuteReader
            Dim Phone As String
            Dim ProfilePrefix As String
            Dim ProfileFname As String
            Dim ProfileMI As String
            Dim ProfileLname As String
            Dim ProfileSuffix As String
            Dim ProfileAddress1 As String
            Dim ProfileAddress2 As String
            Dim ProfileCity As String
            Dim ProfileState As String
            Dim ProfileZip As String
            Dim ProfileZipExt As String
            Do While RS.Read
                If UCase(RS("PhoneDefault").ToString) = "WORK" Then
                    Phone = RS("WorkPhone").ToString
                Else
                    Phone = RS("HomePhone").ToString
                End If
                ' Each local ends up as a quoted SQL literal, so it can be placed directly into
                ' the UPDATE below; if several rows came back, the last one read supplies the
                ' values.
                ProfilePrefix = "'" & Replace(RS("Prefix").ToString, "'", "''") & "'"
                ProfileFname = "'" & Replace(RS("FirstName").ToString, "'", "''") & "'"
                ProfileMI = "'" & Replace(RS("MI").ToString, "'", "''") & "'"
                ProfileLname = "'" & Replace(RS("LastName").ToString, "'", "''") & "'"
                ProfileSuffix = "'" & Replace(RS("Suffix").ToString, "'", "''") & "'"
                ProfileAddress1 = "'" & Replace(RS("Address1").ToString, "'", "''") & "'"
                ProfileAddress2 = "'" & Replace(RS("Address2").ToString, "'", "''") & "'"
                ProfileCity = "'" & Replace(RS("City").ToString, "'", "''") & "'"
                ProfileState = "'" & Replace(RS("State").ToString, "'", "''") & "'"
                ProfileZip = "'" & Replace(RS("Zip").ToString, "'", "''") & "'"
                ProfileZipExt = "'" & Replace(RS("ZipExt").ToString, "'", "''") & "'"
            Loop
            ' The reader must be closed before the same command and connection run the UPDATE,
            ' since an open reader keeps the connection busy.
            RS.Close()
            SqlConnection1.Close()
            ' ProfileID is written onto the attendee along with the copied fields, linking the
            ' holding-tank row to that profile.
            SqlCommand1.CommandText = "Update EventAttendeesHT Set ProfileID = " & ProfileID.ToString & ", Prefix = " & ProfilePrefix & ", FName = " & ProfileFname & ", MI = " & ProfileMI & ", LName = " & ProfileLname & ", Suffix = " & ProfileSuffix & ", Address1 = " & ProfileAddress1 & ", Address2 = " & ProfileAddress2 & ", City = " & ProfileCity & ", State = " & ProfileState & ", Zip = " & ProfileZip & ", ZipExt = " & ProfileZipExt & " Where AttendeeID = " & AttendeeID.ToString
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Event Attendee Profile ID Updated"
        Catch ex As Exception
            Return ex.Message
        Finally
            ' Reached on success and failure alike, so the connection is closed even when the read
            ' or update throws.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function


End Class
