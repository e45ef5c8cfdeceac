' Builds destination EventList and EventPrice rows from an Excel worksheet, creating one event per
' distinct "new code". The setup order is the same as its siblings: set the connection strings,
' call InitializeConversion, call SetStatusMessage, then call RunConversion. RunConversion reads
' the worksheet sorted by new code and detects each change of code. For each new code it runs a
' second worksheet query that gathers all of its "current code" values. Event IDs come from an
' in-memory counter, each event gets exactly one price row, and both tables are written through
' the gateway at the end.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports BraraLin
Imports Excel

Public Class _Conv_EventList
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
  Private mobj_SourceTable_Events As DataTable = New DataTable
  Private mobj_DestTable_EventList As dsEventList.EventListDataTable = New dsEventList.EventListDataTable
  Private mobj_DestTable_EventPrice As dsEventPrice.EventPriceDataTable = New dsEventPrice.EventPriceDataTable
  Private mobj_SourceTable_Profile As DataTable = New DataTable

  ''' <summary>
  ''' Sequence counter for generated event IDs, starting from 0. It is not reset in RunConversion,
  ''' so a second run on the same instance carries on numbering from the previous run's last value.
  ''' </summary>
  Private mintEventID As Integer = 0
  Private mintEventPriceID As Integer = 0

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
  ''' Only builds the adapters and gateway, without opening anything. It must run after both
  ''' connection strings are set and before RunConversion.
  ''' </summary>
  Public Sub InitializeConversion()

    Try

      'initialize ole db connection
      mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
      mobj_SourceDataAdapter = New OleDbDataAdapter
      mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
      mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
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


  Public Sub RunConversion()

    Try

        ' Rows with a blank new code are excluded, and the sort puts rows that share a code next
        ' to each other so the group-break check below sees each code once.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [Sheet1$] where [new code] <> '' order by [new code]"
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_Events)

        Dim strOldEventCode As String = ""

        For Each objRow As DataRow In mobj_SourceTable_Events.Rows

            ' Starts a new event only when the trimmed, upper-cased code differs from the previous
            ' row's. For example, codes "A", "a ", "B" produce two events, with IDs 1 and 2.
            If strOldEventCode <> objRow.Item("new code").ToString.Trim.ToUpper Then

                mintEventID = mintEventID + 1
                Dim strCode As String = ""

                Dim objDataTable As DataTable = New DataTable
                ' Reuses the same SelectCommand, which is safe because the outer Fill has already
                ' loaded every row. OLE DB binds "?" placeholders by position, so the parameter's
                ' name does not affect matching.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct [current code] from [Sheet1$] where [new code] = ?"
                ' Clearing is needed because the command is reused for every group; otherwise
                ' parameters from earlier groups would pile up ahead of the current one.
                mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
                mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@newcode", objRow.Item("new code"))
                mobj_SourceDataAdapter.Fill(objDataTable)

                ' Joins the distinct current codes with ", " after trimming and upper-casing; for
                ' example, "ab" and "cd " become "AB, CD".
                For Each objEventCodeRow As DataRow In objDataTable.Rows

                    If strCode = "" Then
                        strCode = objEventCodeRow.Item("current code").ToString.Trim.ToUpper
                    Else
                        strCode = strCode & ", " & objEventCodeRow.Item("current code").ToString.Trim.ToUpper
                    End If

                Next


                Dim drNew As dsEventList.EventListRow
                drNew = mobj_DestTable_EventList.NewEventListRow
                drNew.EventId = mintEventID
                drNew.Version = 2
                drNew.EventName = objRow.Item("new code").ToString.Trim
                drNew.EventType = drNew.EventName
                ' The joined list of old codes is kept on the event record in ConfirmationMessage,
                ' and it is copied again into the price row's Teasermessage.
                drNew.ConfirmationMessage = strCode
                drNew.DateChanged = Date.Now
                drNew.DateCreated = Date.Now
                drNew.Closed = True
                drNew.DisableRegistration = True
                drNew.OrgEvent = True
                mobj_DestTable_EventList.Rows.Add(drNew)

                Dim drEventPrice As dsEventPrice.EventPriceRow
                drEventPrice = mobj_DestTable_EventPrice.NewEventPriceRow
                drEventPrice.EventID = drNew.EventId
                ' Each event gets a single price row whose price ID equals the event ID.
                drEventPrice.EventPriceID = drNew.EventId
                drEventPrice.Descr = drNew.EventName
                drEventPrice.AttendeesForItem = 1
                drEventPrice.Teasermessage = drNew.ConfirmationMessage
                drEventPrice.DateChanged = Date.Now
                drEventPrice.DateCreated = Date.Now
                mobj_DestTable_EventPrice.Rows.Add(drEventPrice)


                ' Updated only when a new group starts, and it holds the normalised form so the
                ' comparison above matches on the next row.
                strOldEventCode = objRow.Item("new code").ToString.Trim.ToUpper

            End If

        Next


      ' Called even when no events were built, in which case the tables passed are empty. Events
      ' are written before their price rows.
      mobj_ConversionGateway.PopulateEventListTable(mobj_DestTable_EventList, True, True, Nothing)
      mobj_ConversionGateway.PopulateEventPriceTable(mobj_DestTable_EventPrice, True, True, Nothing)
      mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

    Catch ex As Exception

      Throw New Exception(ex.GetBaseException.ToString)

    End Try

  End Sub

  ''' <summary>
  ''' Maps a fixed set of event codes to small sequential IDs by assigning mintEventID directly. A
  ''' code that is not listed leaves the field unchanged, and no value is returned.
  ''' </summary>
  Private Function GetEventID(ByVal strCode)

    Select Case strCode

      Case "05HRCON"
        mintEventID = 1

      Case "06HRCON"
        mintEventID = 2

      Case "10AHR"
        mintEventID = 3

      Case "01HRCONF"
        mintEventID = 4

      Case "02HRCONF"
        mintEventID = 5

      Case "03HRCONF"
        mintEventID = 6

      Case "04HRCONF"
        mintEventID = 7

      Case "07HRCON"
        mintEventID = 8

      Case "08HRCON"
        mintEventID = 9

      Case "96ENVLAW"
        mintEventID = 10

      Case "99HC"
        mintEventID = 11

      Case "9AHR"
        mintEventID = 12

      Case "8AHR"
        mintEventID = 13

      Case "99Y2K"
        mintEventID = 14

    End Select

  End Function

End Class
