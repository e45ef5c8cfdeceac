' Converts event-attendee rows from an Excel worksheet into the destination EventAttendees table,
' using the destination database only to check whether each attendee's profile exists. Callers set
' both connection strings, call InitializeConversion, then SetStatusMessage, and only then
' RunConversion. RunConversion reads the worksheet and builds one typed row per source row in a
' table held in a field. It hands the whole table to the gateway in one call, then posts a
' completion message.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports BraraLin
Imports Excel

Public Class _Conv_EventAttendees
  Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New(ByVal Container As System.ComponentModel.IContainer)
    MyClass.New()

    'Required for Windows.Forms Class Composition Designer support
    Container.Add(Me)
  End Sub

  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
    MyBase.New()

    'This call is required by the Component Designer.
    InitializeComponent()

  End Sub

  'Component overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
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
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    components = New System.ComponentModel.Container
  End Sub

#End Region


  'define objects to perform conversion
  Private mobj_ConversionGateway As Belbenix_Conversion

  'define connection objects
  Private mstr_SourceConnectionString As String = ""
  Private mstr_DestinationConnectionString As String = ""

  Private mobj_SourceConnectionObject As OleDbConnection
  Private mobj_SourceDataAdapter As OleDbDataAdapter

  Private mobj_DestConnectionObject As SqlConnection
  Private mobj_DestDataAdapter As SqlDataAdapter

  'define datatables
  Private mobj_SourceTable_EventAttendees As DataTable = New DataTable
  ''' <summary>
  ''' This typed table is a field and is never cleared, so a second RunConversion on the same
  ''' instance adds its rows to the first run's rows.
  ''' </summary>
  Private mobj_DestTable_EventAttendees As dsEventAttendees.EventAttendeesDataTable = New dsEventAttendees.EventAttendeesDataTable
  Private mobj_SourceTable_Profile As DataTable = New DataTable

  'define status message to notify user of progress
  Private mobj_Message As StatusMessage

  Public Property SourceConnectionString() As String
    Get
      Return mstr_SourceConnectionString
    End Get
    Set(ByVal Value As String)
      mstr_SourceConnectionString = Value
    End Set
  End Property

  Public Property DestinationConnectionString() As String
    Get
      Return mstr_DestinationConnectionString
    End Get
    Set(ByVal Value As String)
      mstr_DestinationConnectionString = Value
    End Set
  End Property

  ''' <summary>
  ''' Reads the connection strings when it runs, so both properties must be set first. No connection
  ''' is opened here, because DataAdapter.Fill opens a closed connection and closes it again around
  ''' each query. RunConversion fails with a null reference if this has not run.
  ''' </summary>
  Public Sub InitializeConversion()

    Try

      'initialize ole db connection
      mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
      mobj_SourceDataAdapter = New OleDbDataAdapter
      mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
      mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
      ' The timeout is in seconds, so each source query may run for up to six minutes.
      mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

      'initialize sql db connection
      mobj_DestConnectionObject = New SqlConnection(mstr_DestinationConnectionString)
      mobj_DestDataAdapter = New SqlDataAdapter
      mobj_DestDataAdapter.SelectCommand = New SqlCommand
      mobj_DestDataAdapter.SelectCommand.Connection = mobj_DestConnectionObject
      mobj_DestDataAdapter.SelectCommand.CommandTimeout = 360

      'initialize conversion framework
      mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

    Catch ex As Exception

      Throw ex

    End Try

  End Sub

  Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)

    mobj_Message = StatusMessage

  End Sub


  ''' <summary>
  ''' Needs InitializeConversion and SetStatusMessage to have run first. Any failure, including a
  ''' null adapter or status object, comes out as a new Exception whose text is the innermost
  ''' exception's ToString.
  ''' </summary>
  Public Sub RunConversion()

    Try

      ' [Sheet1$] is the OLE DB name for the worksheet "Sheet1", and the filter keeps only rows
      ' whose eventsignupid is positive.
      mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [Sheet1$] where eventsignupid > 0"
      mobj_SourceDataAdapter.Fill(mobj_SourceTable_EventAttendees)

      For Each objRow As DataRow In mobj_SourceTable_EventAttendees.Rows

          ' Implicit conversion to Integer, so a blank (DBNull) or non-numeric profileid throws
          ' and aborts the whole run.
          Dim intProfileID As Integer = objRow.Item("profileid")
          Dim strSourceOrgName As String = ""
          Dim strSourceAddress1 As String = ""
          Dim strSourceAddress2 As String = ""
          Dim strSourceCity As String = ""
          Dim strSourceState As String = ""
          Dim strSourceZip As String = ""
          Dim strSourcePhone As String = ""
          Dim strSourceEmail As String = ""


          ' The profile lookup runs against the destination database, with the integer ID
          ' concatenated into the query text.
          mobj_DestDataAdapter.SelectCommand.CommandText = "select * from profile where profileid = " & intProfileID
          ' Fill appends rows, so the shared table is cleared first; without this, an earlier
          ' attendee's profile rows would still satisfy the loop below.
          mobj_SourceTable_Profile.Clear()
          mobj_DestDataAdapter.Fill(mobj_SourceTable_Profile)

          ' The contact fields are copied from the worksheet row, and only when the profile query
          ' returned at least one row. If no profile matches, every contact field stays an empty
          ' string.
          For Each objProfileRow As DataRow In mobj_SourceTable_Profile.Rows

              strSourceOrgName = objRow.Item("orgname").ToString.Trim
              strSourceAddress1 = objRow.Item("address1").ToString.Trim
              strSourceAddress2 = objRow.Item("address2").ToString.Trim
              strSourceCity = objRow.Item("city").ToString.Trim
              strSourceState = objRow.Item("state").ToString.Trim
              strSourceZip = objRow.Item("zip").ToString.Trim
              strSourcePhone = objRow.Item("phone").ToString.Trim
              strSourceEmail = objRow.Item("email").ToString.Trim

          Next

          Dim drNew As dsEventAttendees.EventAttendeesRow
          drNew = mobj_DestTable_EventAttendees.NewEventAttendeesRow
          drNew.ProfileID = intProfileID
          drNew.EventSignUpID = objRow.Item("eventsignupid")
          drNew.EventID = objRow.Item("eventid")
          drNew.OrgName = strSourceOrgName
          drNew.Address1 = strSourceAddress1
          drNew.Address2 = strSourceAddress2
          drNew.City = strSourceCity
          drNew.State = strSourceState
          drNew.Zip = strSourceZip
          drNew.Phone = strSourcePhone
          ' Cuts the email to the typed column's declared maximum length; for example, a
          ' 60-character address with a limit of 50 keeps its first 50 characters.
          drNew.Email = Left(strSourceEmail, mobj_DestTable_EventAttendees.EmailColumn.MaxLength)
          drNew.DateChanged = objRow.Item("datechanged")
          drNew.DateCreated = objRow.Item("datecreated")

          mobj_DestTable_EventAttendees.Rows.Add(drNew)

      Next

      ' The gateway is called only when at least one worksheet row qualified.
      If mobj_DestTable_EventAttendees.Rows.Count > 0 Then
          mobj_ConversionGateway.PopulateEventAttendeesTable(mobj_DestTable_EventAttendees, False, False, Nothing)
      End If

      mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

    Catch ex As Exception

      Throw New Exception(ex.GetBaseException.ToString)

    End Try

  End Sub

End Class
